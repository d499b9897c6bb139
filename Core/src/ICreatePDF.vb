' Declares the contract for a PDF builder: page setup through orientation, format, unit, layout
' and zoom enums, then calls that add pages, images, headers, table rows, a footer and finish the
' document with EndPDF. Table and title calls pass vertical positions ByRef, so an implementation
' can return where drawing stopped and the caller can feed it to the next call.
Imports System.Drawing

Public Interface ICreatePDF

    Enum PDFOrientationStr As Integer
        ORIENT_LANDSCAPE = 0
        ORIENT_PORTRAIT = 1
    End Enum

    Enum PDFFormatPgStr As Integer
        FORMAT_A4 = 0
        FORMAT_A3 = 1
        FORMAT_A5 = 2
        FORMAT_LETTER = 3
        FORMAT_LEGAL = 4
    End Enum

    Enum PDFUnitStr As Integer
        UNIT_PT = 0
        UNIT_MM = 1
        UNIT_CM = 2
    End Enum

    Enum PDFFontNme As Integer
        FONT_ARIAL = 0
    End Enum

    Enum PDFDrawMd As Integer
        DRAW_NORMAL = 0
        DRAW_DRAW = 1
        DRAW_DRAWBORDER = 2
    End Enum

    Enum PDFAlignValue As Integer
        ALIGN_CENTER = 0
        ALIGN_LEFT = 1
        ALIGN_RIGHT = 2
        ALIGN_FJUSTIFY = 3
    End Enum

    ''' <summary>
    ''' Border values are bit flags that can be combined with Or, e.g. BORDER_TOP Or BORDER_LEFT = 2
    ''' Or 8 = 10; BORDER_ALL (&amp;HF = 15) sets all four.
    ''' </summary>
    Enum PDFBorderValue As Integer
        BORDER_NONE = 0
        BORDER_BOTTOM = 1
        BORDER_TOP = 2
        BORDER_RIGHT = 4
        BORDER_LEFT = 8
        BORDER_ALL = &HF
    End Enum

    Enum PDFLayoutMd As Integer
        LAYOUT_SINGLE = 0
        LAYOUT_CONTINOUS = 1
        LAYOUT_TWO = 2
        LAYOUT_DEFAULT = 3
    End Enum

    Enum PDFZoomMd As Integer
        ZOOM_FULLPAGE = 0
        ZOOM_FULLWIDTH = 1
        ZOOM_REAL = 2
        ZOOM_DEFAULT = 3
    End Enum

    Enum PDFStyleLgn As Integer
        pPDF_SOLID = 0
        pPDF_DASH = 1
        pPDF_DASHDOT = 2
        pPDF_DASHDOTDOT = 3
    End Enum

    Property PDFOrientation() As PDFOrientationStr
    Property PDFTitle() As String
    Property PDFFileName() As String
    ReadOnly Property NBPages() As Integer
    Property PDFPageHeight() As Double
    Property PDFPageWidth() As Double
    ''' <summary>
    ''' Takes a Bitmap plus optional header lines and reports success as a Boolean.
    ''' </summary>
    Function PDFImageCenter(ByRef bmp_ As Bitmap, Optional pageHeaders_() As String = Nothing) As Boolean
    ''' <summary>
    ''' One overload takes an image file path and the other an Image object; an omitted width or
    ''' height arrives as 0, because Nothing for a Double is 0.
    ''' </summary>
    Sub PDFImage(ByRef imgFile_ As String, ByRef x_ As Double, ByRef y_ As Double, Optional ByRef width_ As Double = Nothing, Optional ByRef height_ As Double = Nothing, Optional ByRef URLLink_ As String = Nothing)
    Sub PDFImage(ByRef img_ As Image, ByRef x_ As Double, ByRef y_ As Double, Optional ByRef width_ As Double = Nothing, Optional ByRef height_ As Double = Nothing, Optional ByRef URLLink_ As String = Nothing)
    Function AddPage() As Boolean
    Sub MarkPage(strMarker_ As String, nbPages_ As Integer)
    Function HeaderPage(strTab_() As String, Optional ByRef endHeight_ As Double = Nothing) As Boolean
    ''' <summary>
    ''' Each inner array of matTitles_ holds one title row; startHeight_ defaults to -1 rather than
    ''' 0 when the caller gives no position.
    ''' </summary>
    Function HeaderTable(matTitles_()() As String, colWidth_() As Double, Optional ByRef startHeight_ As Double = -1) As Boolean
    ''' <summary>
    ''' startHeight_ is required and ByRef, so the caller's position can be updated after each row.
    ''' </summary>
    Function FillTableLine(lineContent_() As String, colWidth_() As Double, ByRef startHeight_ As Double) As Boolean
    Function FooterPage() As Boolean
    Function EndPDF() As Boolean
    Function WriteTitle(pageTitle_ As String, ByRef endHeight_ As Double) As Boolean
    Sub PDFTextOut(ByRef sText As String, Optional ByRef X As Double = Nothing, Optional ByRef Y As Double = Nothing)

End Interface
