Imports System.IO
Imports Core
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

''' <summary>
''' The program's PDF report writer: pages, titles, header lines, tables, images and page marks,
''' written through PDFsharp. Positions and sizes are in the unit given to the constructor,
''' measured from the top left corner of the page.
''' </summary>
Public Class PDFWriter
    Implements ICreatePDF

#Region "Constants"

    ''' <summary>Margin around the printed area, in points (10 mm).</summary>
    Public Const MARGIN As Double = 72.0 / 25.4 * 10
    ''' <summary>Height kept free at the bottom of each page for the footer, in points.</summary>
    Public Const FOOTER_HEIGHT As Double = 20
    ''' <summary>The one font family of PDFFontNme.FONT_ARIAL.</summary>
    Public Const FONT_FAMILY As String = "Arial"
    Public Const TITLE_SIZE As Double = 16
    Public Const TEXT_SIZE As Double = 10
    Public Const TABLE_SIZE As Double = 8
    ''' <summary>Page mark written by FooterPage: {0} the page number, {1} the number of pages.</summary>
    Public Const FMT_PAGE_MARK As String = "{0} / {1}"

#End Region

#Region "Fields"

    Private ReadOnly pdfDoc As New PdfDocument
    Private pdfPage As PdfPage = Nothing
    Private intPageIndex As Integer = -1
    Private gfx As XGraphics = Nothing
    ''' <summary>Points per unit of the caller.</summary>
    Private ReadOnly dblUnit As Double
    ''' <summary>Size of the pages added from now on, in points, portrait.</summary>
    Private dblShortSide, dblLongSide As Double
    Private enmOrientation As ICreatePDF.PDFOrientationStr
    ''' <summary>Where the next text goes, in points from the top of the page.</summary>
    Private dblCurrentY As Double = MARGIN
    ''' <summary>Last table header, drawn again at the top of the page a table goes on to.</summary>
    Private lastTitles()() As String = Nothing
    Private lastTitleWidths() As Double = Nothing

#End Region

#Region "Constructor"

    ''' <summary>
    ''' A new document, without pages, to be saved as fileName_ by EndPDF.
    ''' </summary>
    Public Sub New(fileName_ As String, Optional orientation_ As ICreatePDF.PDFOrientationStr = ICreatePDF.PDFOrientationStr.ORIENT_PORTRAIT,
                   Optional format_ As ICreatePDF.PDFFormatPgStr = ICreatePDF.PDFFormatPgStr.FORMAT_A4,
                   Optional unit_ As ICreatePDF.PDFUnitStr = ICreatePDF.PDFUnitStr.UNIT_MM)
        PDFFileName = fileName_
        enmOrientation = orientation_
        Select Case unit_
            Case ICreatePDF.PDFUnitStr.UNIT_PT : dblUnit = 1
            Case ICreatePDF.PDFUnitStr.UNIT_CM : dblUnit = 72.0 / 2.54
            Case Else : dblUnit = 72.0 / 25.4
        End Select
        ' Portrait sizes in points.
        Select Case format_
            Case ICreatePDF.PDFFormatPgStr.FORMAT_A3 : dblShortSide = 841.89 : dblLongSide = 1190.55
            Case ICreatePDF.PDFFormatPgStr.FORMAT_A5 : dblShortSide = 419.53 : dblLongSide = 595.28
            Case ICreatePDF.PDFFormatPgStr.FORMAT_LETTER : dblShortSide = 612 : dblLongSide = 792
            Case ICreatePDF.PDFFormatPgStr.FORMAT_LEGAL : dblShortSide = 612 : dblLongSide = 1008
            Case Else : dblShortSide = 595.28 : dblLongSide = 841.89
        End Select
        PDFFontResolver.Install()
    End Sub

#End Region

#Region "Properties"

    Public Property PDFOrientation As ICreatePDF.PDFOrientationStr Implements ICreatePDF.PDFOrientation
        Get
            Return enmOrientation
        End Get
        Set(value As ICreatePDF.PDFOrientationStr)
            enmOrientation = value
        End Set
    End Property

    ''' <summary>Title of the document, also written in the footer of each page.</summary>
    Public Property PDFTitle As String = String.Empty Implements ICreatePDF.PDFTitle

    Public Property PDFFileName As String Implements ICreatePDF.PDFFileName

    Public ReadOnly Property NBPages As Integer Implements ICreatePDF.NBPages
        Get
            Return pdfDoc.PageCount
        End Get
    End Property

    ''' <summary>Height of the pages added from now on, in the document's unit.</summary>
    Public Property PDFPageHeight As Double Implements ICreatePDF.PDFPageHeight
        Get
            Return PageHeight / dblUnit
        End Get
        Set(value As Double)
            SetPageSize(PageWidth, value * dblUnit)
        End Set
    End Property

    ''' <summary>Width of the pages added from now on, in the document's unit.</summary>
    Public Property PDFPageWidth As Double Implements ICreatePDF.PDFPageWidth
        Get
            Return PageWidth / dblUnit
        End Get
        Set(value As Double)
            SetPageSize(value * dblUnit, PageHeight)
        End Set
    End Property

    ''' <summary>Width between the margins of the pages added from now on, in the document's unit.</summary>
    Public ReadOnly Property PDFTextWidth As Double
        Get
            Return (PageWidth - 2 * MARGIN) / dblUnit
        End Get
    End Property

    Private ReadOnly Property PageWidth As Double
        Get
            Return If(enmOrientation = ICreatePDF.PDFOrientationStr.ORIENT_LANDSCAPE, dblLongSide, dblShortSide)
        End Get
    End Property

    Private ReadOnly Property PageHeight As Double
        Get
            Return If(enmOrientation = ICreatePDF.PDFOrientationStr.ORIENT_LANDSCAPE, dblShortSide, dblLongSide)
        End Get
    End Property

    ''' <summary>Lowest place for text on the current page, above the footer, in points.</summary>
    Private ReadOnly Property BottomY As Double
        Get
            Return pdfPage.Height.Point - MARGIN - FOOTER_HEIGHT
        End Get
    End Property

    Private ReadOnly Property PrintableWidth As Double
        Get
            Return pdfPage.Width.Point - 2 * MARGIN
        End Get
    End Property

#End Region

#Region "Pages"

    Public Function AddPage() As Boolean Implements ICreatePDF.AddPage
        Try
            If gfx IsNot Nothing Then gfx.Dispose()
            pdfPage = pdfDoc.AddPage()
            intPageIndex = pdfDoc.PageCount - 1
            pdfPage.Width = XUnit.FromPoint(PageWidth)
            pdfPage.Height = XUnit.FromPoint(PageHeight)
            gfx = XGraphics.FromPdfPage(pdfPage)
            dblCurrentY = MARGIN
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes a page mark at the bottom right of the current page. strMarker_ is a format: {0} is
    ''' the number of the page, {1} is nbPages_.
    ''' </summary>
    Public Sub MarkPage(strMarker_ As String, nbPages_ As Integer) Implements ICreatePDF.MarkPage
        Try
            Dim strMark As String = String.Format(strMarker_, intPageIndex + 1, nbPages_)
            gfx.DrawString(strMark, NewFont(TABLE_SIZE), XBrushes.Black, New XRect(MARGIN, pdfPage.Height.Point - MARGIN - TABLE_SIZE * 1.5, PrintableWidth, TABLE_SIZE * 1.5), XStringFormats.CenterRight)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the footer of every page: a line, the title of the document and the page mark.
    ''' </summary>
    Public Function FooterPage() As Boolean Implements ICreatePDF.FooterPage
        Try
            For i As Integer = 0 To pdfDoc.PageCount - 1
                GoToPage(i)
                Dim dblY As Double = pdfPage.Height.Point - MARGIN - TABLE_SIZE * 1.5
                gfx.DrawLine(XPens.Gray, MARGIN, dblY, pdfPage.Width.Point - MARGIN, dblY)
                gfx.DrawString(PDFTitle, NewFont(TABLE_SIZE), XBrushes.Black, New XRect(MARGIN, dblY, PrintableWidth, TABLE_SIZE * 1.5), XStringFormats.CenterLeft)
                MarkPage(FMT_PAGE_MARK, NBPages)
            Next
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Saves the document as PDFFileName and closes it.
    ''' </summary>
    Public Function EndPDF() As Boolean Implements ICreatePDF.EndPDF
        Try
            If gfx IsNot Nothing Then gfx.Dispose()
            gfx = Nothing
            pdfDoc.Info.Title = PDFTitle
            pdfDoc.Save(PDFFileName)
            pdfDoc.Close()
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

#End Region

#Region "Text"

    ''' <summary>
    ''' Writes a title centred at the current place of the page; endHeight_ gets the place under it.
    ''' </summary>
    Public Function WriteTitle(pageTitle_ As String, ByRef endHeight_ As Double) As Boolean Implements ICreatePDF.WriteTitle
        Try
            If pdfPage Is Nothing Then AddPage()
            Dim font As XFont = NewFont(TITLE_SIZE, True)
            Dim dblHeight As Double = font.GetHeight() * 1.5
            gfx.DrawString(pageTitle_, font, XBrushes.Black, New XRect(MARGIN, dblCurrentY, PrintableWidth, dblHeight), XStringFormats.Center)
            dblCurrentY += dblHeight
            endHeight_ = dblCurrentY / dblUnit
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes header lines, one under the other, at the current place of the page; endHeight_ gets
    ''' the place under them.
    ''' </summary>
    Public Function HeaderPage(strTab_() As String, Optional ByRef endHeight_ As Double = Nothing) As Boolean Implements ICreatePDF.HeaderPage
        Try
            If pdfPage Is Nothing Then AddPage()
            For Each strLine As String In strTab_
                PDFTextOut(strLine)
            Next
            dblCurrentY += NewFont(TEXT_SIZE).GetHeight()
            endHeight_ = dblCurrentY / dblUnit
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes a line of text at (X, Y); a zero X is the left margin and a zero Y the current place,
    ''' on a new page when the page is full. The next text goes under it.
    ''' </summary>
    Public Sub PDFTextOut(ByRef sText As String, Optional ByRef X As Double = Nothing, Optional ByRef Y As Double = Nothing) Implements ICreatePDF.PDFTextOut
        Try
            If pdfPage Is Nothing Then AddPage()
            Dim font As XFont = NewFont(TEXT_SIZE)
            Dim dblX As Double = If(X = 0, MARGIN, X * dblUnit)
            Dim dblY As Double = If(Y = 0, dblCurrentY, Y * dblUnit)
            Dim dblHeight As Double = font.GetHeight() * 1.2
            If Y = 0 AndAlso dblY + dblHeight > BottomY Then
                AddPage()
                dblY = dblCurrentY
            End If
            gfx.DrawString(If(sText, String.Empty), font, XBrushes.Black, New XRect(dblX, dblY, pdfPage.Width.Point - MARGIN - dblX, dblHeight), XStringFormats.CenterLeft)
            dblCurrentY = dblY + dblHeight
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

#End Region

#Region "Tables"

    ''' <summary>
    ''' Writes the header rows of a table, one row per array of titles, at startHeight_ (-1: at the
    ''' current place); startHeight_ gets the place under them. A table that goes on to another
    ''' page gets this header again there.
    ''' </summary>
    Public Function HeaderTable(matTitles_()() As String, colWidth_() As Double, Optional ByRef startHeight_ As Double = -1) As Boolean Implements ICreatePDF.HeaderTable
        Try
            If pdfPage Is Nothing Then AddPage()
            lastTitles = matTitles_
            lastTitleWidths = colWidth_
            If startHeight_ >= 0 Then dblCurrentY = startHeight_ * dblUnit
            For Each titles As String() In matTitles_
                If dblCurrentY + RowHeight() > BottomY Then AddPage()
                DrawRow(titles, colWidth_, True)
            Next
            startHeight_ = dblCurrentY / dblUnit
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes one row of a table at startHeight_, on a new page (under the table header) when the
    ''' page is full; startHeight_ gets the place under the row.
    ''' </summary>
    Public Function FillTableLine(lineContent_() As String, colWidth_() As Double, ByRef startHeight_ As Double) As Boolean Implements ICreatePDF.FillTableLine
        Try
            If pdfPage Is Nothing Then AddPage()
            dblCurrentY = startHeight_ * dblUnit
            If dblCurrentY + RowHeight() > BottomY Then
                AddPage()
                If lastTitles IsNot Nothing Then
                    For Each titles As String() In lastTitles
                        DrawRow(titles, lastTitleWidths, True)
                    Next
                End If
            End If
            DrawRow(lineContent_, colWidth_, False)
            startHeight_ = dblCurrentY / dblUnit
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    Private Function RowHeight() As Double
        Return NewFont(TABLE_SIZE).GetHeight() * 1.6
    End Function

    ''' <summary>
    ''' Draws a row of framed cells from the left margin at the current place; a text longer than
    ''' its cell is cut at the cell's edge.
    ''' </summary>
    Private Sub DrawRow(cells_() As String, colWidth_() As Double, header_ As Boolean)
        Dim font As XFont = NewFont(TABLE_SIZE, header_)
        Dim dblHeight As Double = RowHeight()
        Dim dblX As Double = MARGIN
        For i As Integer = 0 To colWidth_.Length - 1
            Dim rect As New XRect(dblX, dblCurrentY, colWidth_(i) * dblUnit, dblHeight)
            If header_ Then gfx.DrawRectangle(XBrushes.LightGray, rect)
            gfx.DrawRectangle(XPens.Black, rect)
            If cells_ IsNot Nothing AndAlso i < cells_.Length AndAlso Not String.IsNullOrEmpty(cells_(i)) Then
                Dim state As XGraphicsState = gfx.Save()
                gfx.IntersectClip(rect)
                rect.Inflate(-2, 0)
                gfx.DrawString(cells_(i), font, XBrushes.Black, rect, If(header_, XStringFormats.Center, XStringFormats.CenterLeft))
                gfx.Restore(state)
            End If
            dblX += colWidth_(i) * dblUnit
        Next
        dblCurrentY += dblHeight
    End Sub

#End Region

#Region "Images"

    ''' <summary>
    ''' Writes the header lines, then the bitmap as large as it fits in the rest of the page, centred.
    ''' </summary>
    Public Function PDFImageCenter(ByRef bmp_ As Bitmap, Optional pageHeaders_() As String = Nothing) As Boolean Implements ICreatePDF.PDFImageCenter
        Try
            If pdfPage Is Nothing Then AddPage()
            If pageHeaders_ IsNot Nothing Then HeaderPage(pageHeaders_)
            Dim dblAreaHeight As Double = BottomY - dblCurrentY
            Dim dblScale As Double = Math.Min(PrintableWidth / bmp_.Width, dblAreaHeight / bmp_.Height)
            Dim dblWidth As Double = bmp_.Width * dblScale
            Dim dblHeight As Double = bmp_.Height * dblScale
            Dim img As Image = bmp_
            PDFImage(img, (MARGIN + (PrintableWidth - dblWidth) / 2) / dblUnit, (dblCurrentY + (dblAreaHeight - dblHeight) / 2) / dblUnit, dblWidth / dblUnit, dblHeight / dblUnit)
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Draws the image file at (x_, y_); see the Image overload.
    ''' </summary>
    Public Sub PDFImage(ByRef imgFile_ As String, ByRef x_ As Double, ByRef y_ As Double, Optional ByRef width_ As Double = Nothing, Optional ByRef height_ As Double = Nothing, Optional ByRef URLLink_ As String = Nothing) Implements ICreatePDF.PDFImage
        Try
            Using img As Image = Image.FromFile(imgFile_)
                PDFImage(img, x_, y_, width_, height_, URLLink_)
            End Using
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the image at (x_, y_) with the size given; a zero width or height follows from the
    ''' other and the image's proportions, both zero give the image's own size. With a URL, a click
    ''' on the image opens it. The next text goes under the image.
    ''' </summary>
    Public Sub PDFImage(ByRef img_ As Image, ByRef x_ As Double, ByRef y_ As Double, Optional ByRef width_ As Double = Nothing, Optional ByRef height_ As Double = Nothing, Optional ByRef URLLink_ As String = Nothing) Implements ICreatePDF.PDFImage
        Try
            If pdfPage Is Nothing Then AddPage()
            Using stream As New MemoryStream
                img_.Save(stream, Imaging.ImageFormat.Png)
                stream.Position = 0
                Using ximg As XImage = XImage.FromStream(stream)
                    Dim dblWidth As Double = width_ * dblUnit
                    Dim dblHeight As Double = height_ * dblUnit
                    If dblWidth = 0 AndAlso dblHeight = 0 Then
                        dblWidth = ximg.PointWidth
                        dblHeight = ximg.PointHeight
                    ElseIf dblWidth = 0 Then
                        dblWidth = dblHeight * ximg.PointWidth / ximg.PointHeight
                    ElseIf dblHeight = 0 Then
                        dblHeight = dblWidth * ximg.PointHeight / ximg.PointWidth
                    End If
                    Dim rect As New XRect(x_ * dblUnit, y_ * dblUnit, dblWidth, dblHeight)
                    gfx.DrawImage(ximg, rect)
                    If Not String.IsNullOrEmpty(URLLink_) Then
                        ' Link areas are given in PDF space, whose origin is the bottom left corner.
                        Dim dblPageHeight As Double = pdfPage.Height.Point
                        pdfPage.AddWebLink(New PdfRectangle(New XPoint(rect.Left, dblPageHeight - rect.Bottom), New XPoint(rect.Right, dblPageHeight - rect.Top)), URLLink_)
                    End If
                    dblCurrentY = rect.Bottom
                End Using
            End Using
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

#End Region

#Region "Helpers"

    Private Sub SetPageSize(width_ As Double, height_ As Double)
        If enmOrientation = ICreatePDF.PDFOrientationStr.ORIENT_LANDSCAPE Then
            dblShortSide = height_ : dblLongSide = width_
        Else
            dblShortSide = width_ : dblLongSide = height_
        End If
    End Sub

    ''' <summary>Makes the page of index index_ the current page, to draw more on it.</summary>
    Private Sub GoToPage(index_ As Integer)
        If index_ = intPageIndex AndAlso gfx IsNot Nothing Then Exit Sub
        If gfx IsNot Nothing Then gfx.Dispose()
        intPageIndex = index_
        pdfPage = pdfDoc.Pages(index_)
        gfx = XGraphics.FromPdfPage(pdfPage, XGraphicsPdfPageOptions.Append)
    End Sub

    Private Shared Function NewFont(size_ As Double, Optional bold_ As Boolean = False) As XFont
        Return New XFont(FONT_FAMILY, size_, If(bold_, XFontStyleEx.Bold, XFontStyleEx.Regular))
    End Function

#End Region

End Class

''' <summary>
''' Gives PDFsharp the font files of PDFWriter's font: Arial where Windows has it, else the DejaVu
''' Sans that Linux systems carry (Debian package fonts-dejavu-core).
''' </summary>
Friend Class PDFFontResolver
    Implements IFontResolver

    ''' <summary>Regular and bold font files looked for, in this order.</summary>
    Private Shared ReadOnly FONT_FILES()() As String = {
        New String() {"arial.ttf", "arialbd.ttf"},
        New String() {"DejaVuSans.ttf", "DejaVuSans-Bold.ttf"}}

    Private Shared ReadOnly objLock As New Object

    ''' <summary>Sets this resolver for PDFsharp, once, before the first font is made.</summary>
    Friend Shared Sub Install()
        SyncLock objLock
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New PDFFontResolver
        End SyncLock
    End Sub

    Public Function ResolveTypeface(familyName As String, isBold As Boolean, isItalic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
        Return New FontResolverInfo(If(isBold, "1", "0"))
    End Function

    ''' <summary>Reads the font file of face "0" (regular) or "1" (bold).</summary>
    Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
        Dim index As Integer = CInt(faceName)
        Dim folders As String() = {Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "/usr/share/fonts", "/usr/local/share/fonts"}
        For Each files As String() In FONT_FILES
            For Each folder As String In folders
                If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Continue For
                Dim found As String = Directory.EnumerateFiles(folder, files(index), SearchOption.AllDirectories).FirstOrDefault()
                If found IsNot Nothing Then Return File.ReadAllBytes(found)
            Next
        Next
        Throw New FileNotFoundException("No font file found for the PDF reports: " & String.Join(", ", FONT_FILES.Select(Function(f) f(index))))
    End Function

End Class
