Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports CommGeneric
Imports Core
Imports DB_GUI_SWG
Imports GUIController
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Advanced
Imports PdfSharp.Pdf.IO

''' <summary>
''' Tests of MiscellaneousFunctions and DataSaveInFile: the start-up of the DataSet, the reader
''' page's RS485 combos, the SAW sensor folder and the PDF reports.
''' </summary>
<Collection("DtsGUI")>
Public Class GUIControllerReportsTests

    ''' <summary>Opens a PDF file written by a report, after checking its header.</summary>
    Private Shared Function OpenPdf(file_ As String) As PdfDocument
        Assert.Equal("%PDF", System.Text.Encoding.ASCII.GetString(File.ReadAllBytes(file_), 0, 4))
        Return PdfReader.Open(file_, PdfDocumentOpenMode.Import)
    End Function

    Private Shared Function TempPdf() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".pdf")
    End Function

    ''' <summary>
    ''' The main form's start prepares the DataSet: a reference row changed since is given back
    ''' its reference value, and the reference tables are filled.
    ''' </summary>
    <Fact>
    Public Sub InitDataSetFillsTheReferenceTables()
        Dim rowAntPair As DataRow = DSController.DtsGUI.ANTENNAPAIR.Rows.Find(CByte(1))
        rowAntPair("AntPairName") = "changed"

        MiscellaneousFunctions.InitDataSet()

        Assert.Equal("Antennas 1-2", CStr(rowAntPair("AntPairName")))
        Assert.Equal(2, DSController.DtsGUI.GROUP_PARAM_TYPE.Count)
        Assert.NotEmpty(DSController.DtsGUI.HTR_TYPE)
        Assert.NotEmpty(DSController.DtsGUI.PDD_CHANNEL)
        Assert.Equal(9, DSController.DtsGUI.PHASES.Count)
    End Sub

    ''' <summary>
    ''' The reader page selects the reader's RS485 values in the combos (Byte address and stop
    ''' bits, baud rate as stored without "B", parity with its first letter upper case), and its
    ''' handlers parse the selected items back into the enums.
    ''' </summary>
    <Fact>
    Public Sub RS485CombosHoldTheValuesThePageSelectsAndParsesBack()
        Using cboAddress As New ComboBox, cboBaudRate As New ComboBox, cboParity As New ComboBox, cboStopBits As New ComboBox
            MiscellaneousFunctions.FillCboModbusAddress(cboAddress)
            MiscellaneousFunctions.FillCboBaudRate(cboBaudRate)
            MiscellaneousFunctions.FillCboParity(cboParity)
            MiscellaneousFunctions.FillCboStopBit(cboStopBits)

            Assert.Equal(247, cboAddress.Items.Count)
            cboAddress.SelectedItem = CByte(12)
            Assert.Equal(CByte(12), Byte.Parse(cboAddress.SelectedItem.ToString()))

            cboBaudRate.SelectedItem = BaudRate.B19200.ToString().Replace("B", String.Empty)
            Dim enmBaudRate As BaudRate
            Assert.True([Enum].TryParse("B" & cboBaudRate.SelectedItem.ToString(), enmBaudRate))
            Assert.Equal(BaudRate.B19200, enmBaudRate)

            Dim strParity As String = Parity.EVEN.ToString()
            Tools.FormatStringWithUpperCaseFirstLetter(strParity, String.Empty, String.Empty)
            cboParity.SelectedItem = strParity
            Dim enmParity As Parity
            Assert.True([Enum].TryParse(cboParity.SelectedItem.ToString().ToUpper, enmParity))
            Assert.Equal(Parity.EVEN, enmParity)

            cboStopBits.SelectedItem = CByte(StopBits.B2)
            Dim enmStopBits As StopBits
            Assert.True([Enum].TryParse("B" & cboStopBits.SelectedItem.ToString(), enmStopBits))
            Assert.Equal(StopBits.B2, enmStopBits)
        End Using
    End Sub

    ''' <summary>
    ''' Importing a sensor copies its file into the SAW sensor folder, which is there when asked
    ''' for, even if it was removed.
    ''' </summary>
    <Fact>
    Public Sub SAWSensorFolderIsCreatedForTheImport()
        Dim folder As String = Path.Combine(ErrorManager.WorkingFolder, DataSaveInFile.SAW_SENSOR_DATA_FOLDER)
        If Directory.Exists(folder) AndAlso Not Directory.EnumerateFileSystemEntries(folder).Any() Then Directory.Delete(folder)
        Dim source As String = Path.GetTempFileName()
        Dim target As String = Path.Combine(DataSaveInFile.SAW_SENSOR_DATA_DIRECTORY, Path.GetFileName(source))
        Try
            File.Copy(source, target, True)
            Assert.True(File.Exists(target))
        Finally
            File.Delete(source)
            File.Delete(target)
        End Try
    End Sub

    ''' <summary>
    ''' The diagnostic report of a SAW sensor is a one-page landscape PDF holding the chart image.
    ''' </summary>
    <Fact>
    Public Sub DiagnosticReportIsALandscapePageWithTheChart()
        DSController.DtsGUI.HTR_SAW.DefaultInit(880011)
        Dim row As DS_GUI_SWG.HTR_SAWRow = DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(880011, 1)
        row.ProductID = 257
        row.SN_SAW = "A1"
        Dim pdfFile As String = TempPdf()
        Try
            Using bmp As New Bitmap(800, 400)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.DrawLine(Pens.Blue, 0, 400, 800, 0)
                End Using
                Assert.True(DataSaveInFile.PDFImageSAWDiag(pdfFile, bmp, row))
            End Using
            Using doc As PdfDocument = OpenPdf(pdfFile)
                Assert.Equal(1, doc.PageCount)
                Assert.True(doc.Pages(0).Width.Point > doc.Pages(0).Height.Point)
                Dim xObjects As PdfDictionary = doc.Pages(0).Resources.Elements.GetDictionary("/XObject")
                Assert.Contains(xObjects.Elements.Values.Select(Function(v) CType(CType(v, PdfReference).Value, PdfDictionary)), Function(d) d.Elements.GetName("/Subtype") = "/Image")
            End Using
        Finally
            File.Delete(pdfFile)
        End Try
    End Sub

    ''' <summary>
    ''' The commissioning report writes the reader's lines and the grids given; a long grid goes on
    ''' to a second page, and a grid given as Nothing is left out.
    ''' </summary>
    <Fact>
    Public Sub CommitReportWritesTheGridsOverAsManyPagesAsNeeded()
        Dim pdfFile As String = TempPdf()
        Try
            Using dgvSAW As New DataGridView, dgvPDD As New DataGridView
                dgvSAW.Columns.Add(New DataGridViewImageColumn)
                dgvSAW.Columns.Add("ColSAWSN", "Serial number")
                dgvSAW.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "Commissioned"})
                For i As Integer = 1 To 3
                    dgvSAW.Rows.Add(Nothing, "SN" & i, i Mod 2 = 0)
                Next
                Assert.True(DataSaveInFile.WriteCommitReport(pdfFile, {"P 0000000042"}, dgvSAW, Nothing))
                Using doc As PdfDocument = OpenPdf(pdfFile)
                    Assert.Equal(1, doc.PageCount)
                End Using

                dgvPDD.Columns.Add("ColPDDFreq", "Frequency")
                For i As Integer = 1 To 60
                    dgvPDD.Rows.Add(CStr(i))
                Next
                Assert.True(DataSaveInFile.WriteCommitReport(pdfFile, {"P 0000000042"}, dgvSAW, dgvPDD))
                Using doc As PdfDocument = OpenPdf(pdfFile)
                    Assert.Equal(2, doc.PageCount)
                End Using
            End Using
        Finally
            File.Delete(pdfFile)
        End Try
    End Sub

End Class
