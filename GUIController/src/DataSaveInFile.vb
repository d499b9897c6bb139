Imports System.ComponentModel
Imports System.IO
Imports Core
Imports DB_GUI_SWG

''' <summary>
''' The program's folders and file names, and the PDF reports it writes: the diagnostic of a SAW
''' sensor and the commissioning report of a reader (DataSaveInFile.CommitReport.vb).
''' </summary>
Partial Public Class DataSaveInFile

#Region "Folders and files"

    ''' <summary>Name offered by the main firmware update dialog.</summary>
    Public Const MAIN_ENCRYPTED_FIRMWARE_FILE_NAME As String = "Main_Firmware_Encrypted.bin"
    ''' <summary>Name offered by the PDD firmware update dialog.</summary>
    Public Const PDD_FIRMWARE_FILE_NAME As String = "PDD_Firmware.bin"
    ''' <summary>Folder of the SAW sensor files, in the program's working folder.</summary>
    Public Const SAW_SENSOR_DATA_FOLDER As String = "SAW sensors"

    ''' <summary>
    ''' The folder the SAW sensor files are imported into and loaded from; created on first use.
    ''' </summary>
    Public Shared ReadOnly Property SAW_SENSOR_DATA_DIRECTORY As String
        Get
            Dim folder As String = Path.Combine(ErrorManager.WorkingFolder, SAW_SENSOR_DATA_FOLDER)
            Directory.CreateDirectory(folder)
            Return folder
        End Get
    End Property

#End Region

#Region "Reports"

    Public Const SAW_DIAG_REPORT_TITLE As String = "SAW sensor diagnostic"
    Public Const COMMIT_REPORT_TITLE As String = "Commissioning report"

    ''' <summary>
    ''' Writes the diagnostic report of a SAW sensor as the PDF file imgPath_: a landscape page
    ''' with the sensor (product, serial number, name, antenna pair), the date, and the image of
    ''' its diagnostic charts.
    ''' </summary>
    ''' <param name="imgPath_">Path of the PDF file.</param>
    ''' <param name="imgFinal">Image of the charts.</param>
    ''' <param name="SAW_">The sensor's place in the reader.</param>
    ''' <returns>True if the file is written.</returns>
    Public Shared Function PDFImageSAWDiag(imgPath_ As String, imgFinal As Bitmap, SAW_ As DS_GUI_SWG.HTR_SAWRow) As Boolean
        Try
            Dim strProduct As String = If(SAW_.SAW_TYPERow Is Nothing, String.Empty, SAW_.SAW_TYPERow.ProductString)
            Dim headers As New List(Of String) From {String.Format(Texts.CMP_ISAW_LBLSAWSENSOR, strProduct, SAW_.SN_SAW)}
            If Not SAW_.IsSAWNameNull Then headers.Add(Texts.CMP_SAWG_COLSAWNAME & ": " & SAW_.SAWName)
            Dim rowAntPair As DataRow = CType(SAW_.Table.DataSet, DS_GUI_SWG).ANTENNAPAIR.Rows.Find(SAW_.AntPair)
            headers.Add(Texts.CMP_ICOM_COLSAWANTPAIR & ": " & If(rowAntPair Is Nothing, CStr(SAW_.AntPair), CStr(rowAntPair("AntPairName"))))
            headers.Add(Now.ToString("G"))

            Dim pdf As ICreatePDF = New PDFWriter(imgPath_, ICreatePDF.PDFOrientationStr.ORIENT_LANDSCAPE)
            pdf.PDFTitle = SAW_DIAG_REPORT_TITLE
            Return pdf.AddPage() AndAlso pdf.PDFImageCenter(imgFinal, headers.ToArray()) AndAlso pdf.FooterPage() AndAlso pdf.EndPDF()
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes a commissioning report as the PDF file strPDFFile_: the title, the reader's lines,
    ''' then the SAW sensors grid and the PDD grid, each under its label. A grid that is Nothing is
    ''' left out.
    ''' </summary>
    Friend Shared Function WriteCommitReport(strPDFFile_ As String, readerLines_() As String, dgvCommit_ As DataGridView, dgvInstall_ As DataGridView) As Boolean
        Try
            Dim pdf As New PDFWriter(strPDFFile_)
            Dim dblY As Double
            pdf.PDFTitle = COMMIT_REPORT_TITLE
            If Not (pdf.AddPage() AndAlso pdf.WriteTitle(COMMIT_REPORT_TITLE, dblY) AndAlso pdf.HeaderPage(readerLines_, dblY)) Then Return False
            If dgvCommit_ IsNot Nothing AndAlso Not WriteGrid(pdf, Texts.CMP_ICOM_LBLSAWSENSORS, dgvCommit_) Then Return False
            If dgvInstall_ IsNot Nothing AndAlso Not WriteGrid(pdf, Texts.CMP_ICOM_LBLPARTIALDISCHARGE, dgvInstall_) Then Return False
            Return pdf.FooterPage() AndAlso pdf.EndPDF()
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Writes a grid as a table under its label: the visible text columns in their display
    ''' order, as wide as on screen in proportion to the page, with their headers, then each
    ''' visible row as the grid shows it (a ticked box as "X").
    ''' </summary>
    Private Shared Function WriteGrid(pdf_ As PDFWriter, label_ As String, dgv_ As DataGridView) As Boolean
        Dim columns As List(Of DataGridViewColumn) = dgv_.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible AndAlso TypeOf c IsNot DataGridViewImageColumn).OrderBy(Function(c) c.DisplayIndex).ToList()
        Dim dblTotal As Double = columns.Sum(Function(c) c.Width)
        Dim widths() As Double = columns.Select(Function(c) c.Width * pdf_.PDFTextWidth / dblTotal).ToArray()
        Dim dblY As Double = -1

        pdf_.PDFTextOut(String.Empty)
        pdf_.PDFTextOut(label_)
        If Not pdf_.HeaderTable({columns.Select(Function(c) c.HeaderText).ToArray()}, widths, dblY) Then Return False
        For Each row As DataGridViewRow In dgv_.Rows
            If row.IsNewRow OrElse Not row.Visible Then Continue For
            If Not pdf_.FillTableLine(columns.Select(Function(c) CellText(row.Cells(c.Index))).ToArray(), widths, dblY) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' The text of a cell as the grid shows it. A combo cell shows the display text of the item
    ''' whose value it holds (Mono's FormattedValue gives the value itself).
    ''' </summary>
    Private Shared Function CellText(cell_ As DataGridViewCell) As String
        Dim combo As DataGridViewComboBoxCell = TryCast(cell_, DataGridViewComboBoxCell)
        If combo IsNot Nothing AndAlso Not String.IsNullOrEmpty(combo.DisplayMember) AndAlso Not String.IsNullOrEmpty(combo.ValueMember) Then
            For Each item As Object In combo.Items
                Dim properties As PropertyDescriptorCollection = TypeDescriptor.GetProperties(item)
                If Convert.ToString(properties(combo.ValueMember).GetValue(item)) = Convert.ToString(combo.Value) Then Return Convert.ToString(properties(combo.DisplayMember).GetValue(item))
            Next
        End If
        Dim value As Object = cell_.FormattedValue
        If TypeOf value Is Boolean Then Return If(CBool(value), "X", String.Empty)
        If TypeOf value Is CheckState Then Return If(CType(value, CheckState) = CheckState.Checked, "X", String.Empty)
        Return Convert.ToString(value)
    End Function

#End Region

End Class
