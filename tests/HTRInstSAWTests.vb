Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting
Imports Core
Imports DB_GUI_SWG
Imports GUIComponents
Imports GUIController
Imports Reader
Imports SAWSensor

''' <summary>
''' Tests of the SAW commissioning page (GUIComponents' HTRInstSAW, WorkPtsCharts, WorkPtsMeasHist) against
''' the reader stand-in: each test opens the page on the reader as COMMISSIONING › SAW does, then
''' runs one job through the page's own controls. Each test works on its own sensor.
''' </summary>
<Collection("DtsGUI")>
Public Class HTRInstSAWTests
    Implements IClassFixture(Of StandIn16), IDisposable

    ''' <summary>The stand-in of these tests, on 127.0.9.16; it holds SAWs 1-6 and diagnoses one SAW a second.</summary>
    Public Class StandIn16
        Inherits StandInProcess

        Public Shadows Const ADDRESS As String = "127.0.9.16"
        Public Shadows Const SERIAL As String = "1000001616"
        Public Shadows Const NAME As String = "Bay 16"

        Public Sub New()
            MyBase.New(ADDRESS, SERIAL, NAME, "--period 1000")
        End Sub
    End Class

    Private ReadOnly frm As New Form With {.Width = 1366, .Height = 800}
    Private ReadOnly content As New MainContent With {.Dock = DockStyle.Fill}
    Private ReadOnly page As HTRInstSAW
    Private ReadOnly htr As HTR02
    Private ReadOnly syncBefore As Object()

    ''' <summary>
    ''' The chain which every job starts from: the reader as the scan lists it is picked in the
    ''' list of readers and READER › COMMISSIONING › SAW chosen; the main window reads the reader's
    ''' local temperature once it is connected.
    ''' </summary>
    Public Sub New(standIn_ As StandIn16)
        syncBefore = SyncManager.lstSync.ToArray()
        DSController.DtsGUI.PurgeAllHTRData()
        frm.Controls.Add(content)
        frm.Show()
        page = content.UscHtrInstallSAW
        htr = New HTR02 With {.SNMain10Chars = StandIn16.SERIAL, .SNMain = 0, .IPAddress = StandIn16.ADDRESS,
                              .SocketClientConnectState = "DISCONNECTED"}
        htr.AddToTable()
        AddHandler htr.EvtConnected, Sub(s, e) htr.GetLocalTemp()
        Dim tempRead As Boolean
        AddHandler htr.EvtLocalTempChanged, Sub(s, e) tempRead = True
        Try
            content.UscHtrDiscover.DgvTransceivers.CurrentCell = content.UscHtrDiscover.DgvTransceivers.Rows(0).Cells(1)
            Assert.True(content.ShowPage(MainContent.HTRPageIndex.INSTALL_SAW))
            Assert.Same(htr, page.HTR)
            Assert.True(Until(Function() page.Activated AndAlso htr.CurrentScanMode = SAWScanMode.INSTALL AndAlso page.DgvSensors.Rows.Count > 0 AndAlso tempRead, 30))
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        content.ShowPage(MainContent.HTRPageIndex.HOME)
        htr.CloseConnection()
        ' The program's DataSet outlives the page: the page's binding sources let go of it, so
        ' that a closed page no longer follows the rows that the next test adds.
        For Each bsc As BindingSource In {page.SAWDiag.BscDiags, page.ChtWorkPoint.BscDiag, page.ChtWorkPoint.BscCharts, page.BscSAW, page.BscPhases, page.BscAnt, page.BscSawType}
            bsc.DataSource = Nothing
        Next
        frm.Dispose()
        For Each s In SyncManager.lstSync.Except(syncBefore).ToArray()
            SyncManager.lstSync.Remove(s)
        Next
    End Sub

    Private Shared Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Return StandInProcess.Until(cond_, seconds_)
    End Function

    ''' <summary>Raises a control's event as a user's click does, through the control's On… method.</summary>
    Private Shared Sub Raise(ctl_ As Control, method_ As String, e_ As EventArgs)
        ctl_.GetType().GetMethod(method_, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e_.GetType()}, Nothing).Invoke(ctl_, {e_})
    End Sub

    Private Shared Sub ClickLink(lkl_ As LinkLabel)
        Raise(lkl_, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(lkl_.Links(0)))
    End Sub

    Private Function Row(id_ As Byte) As DS_GUI_SWG.HTR_SAWRow
        Return DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(htr.SNMain, id_)
    End Function

    ''' <summary>
    ''' The diagnostic opened as a user opens it: a double click on the sensor's row opens its diagnostic, and the
    ''' reader is focused on the sensor. The click comes just after a round of the reader's scan,
    ''' so that no publication of the scan crosses the focus.
    ''' </summary>
    Private Function OpenDiagnostic(id_ As Byte) As SAWSensor.SAWSensor
        Assert.True(Diagnostics(1, True))
        page.DgvSensors.CurrentCell = page.DgvSensors.Rows.Cast(Of DataGridViewRow).Single(Function(r) CType(r.DataBoundItem, DataRowView)("ID").Equals(id_)).Cells(page.ColName.Index)
        Raise(page.DgvSensors, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 100, 40, 0))
        Assert.Same(page.TbpDiagnostic, page.TbcInstallSAW.SelectedTab)
        Assert.True(Until(Function() htr.CurrentScanMode = SAWScanMode.SetSAWPassThrough AndAlso htr.CurrentIDSAWScanned = id_))
        Return CType(Row(id_).BindObject, SAWSensor.SAWSensor)
    End Function

    ''' <summary>Waits for n new diagnostics of the focused sensor, or of any sensor.</summary>
    Private Function Diagnostics(n_ As Integer, Optional anySensor_ As Boolean = False) As Boolean
        Dim count As Integer
        Dim h As SensorDiagnosticEvt = Sub(s, e) If anySensor_ OrElse e.SAWSensorID = htr.CurrentIDSAWScanned Then count += 1
        AddHandler htr.EvtSensorDiagnostic, h
        Try
            Return Until(Function() count >= n_)
        Finally
            RemoveHandler htr.EvtSensorDiagnostic, h
        End Try
    End Function

    ''' <summary>
    ''' Answers the boxes the page opens while a test waits: a message box gets the button named
    ''' and its text is kept; a save dialog gets FileName and Save, or Cancel when FileName is
    ''' Nothing.
    ''' </summary>
    Private Class Answers
        Implements IDisposable
        Private WithEvents Tmr As New Timer With {.Interval = 50, .Enabled = True}
        Public ReadOnly Seen As New List(Of String)
        Public Button As String = "OK"
        Public FileName As String

        Private Sub Tmr_Tick(sender As Object, e As EventArgs) Handles Tmr.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToArray()
                Dim ctls As List(Of Control) = AllControls(f)
                Dim combo As ComboBox = ctls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                Dim name As String = If(combo Is Nothing, Button, If(FileName Is Nothing, "Cancel", "Save"))
                Dim btn As Button = ctls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = name)
                If btn Is Nothing Then Continue For
                ' Mono's message box draws its text, which it keeps in a field of its own.
                Dim fld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Seen.Add(If(fld Is Nothing, f.Text, CStr(fld.GetValue(f))))
                If combo IsNot Nothing AndAlso FileName IsNot Nothing Then combo.Text = FileName
                btn.PerformClick()
            Next
        End Sub

        Private Shared Function AllControls(c_ As Control) As List(Of Control)
            Dim lst As New List(Of Control)
            For Each c As Control In c_.Controls
                lst.Add(c)
                lst.AddRange(AllControls(c))
            Next
            Return lst
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Tmr.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub OpeningThePageListsTheActiveSensorsWithTheReaderInInstallMode()
        Assert.Equal(AlgoMode.Install, htr.CurrentAlgoMode)
        Assert.Equal("Install", htr.HTRMode)
        Assert.Same(page.TbpSAW, page.TbcInstallSAW.SelectedTab)
        Assert.Equal({"SAW 1", "SAW 2", "SAW 3", "SAW 4", "SAW 5", "SAW 6"},
                     page.DgvSensors.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(page.ColName.Index).Value)).OrderBy(Function(s) s))
        ' The local temperature read from the reader shows in both boxes, in whole degrees.
        Assert.Equal(CDec(Int(htr.LocalTemp)), page.NudLocTemp.Value)
        Assert.Equal(page.NudLocTemp.Value, page.NudLocTempSensor.Value)
    End Sub

    <Fact>
    Public Sub TheLocalTemperatureIsSentAndBothBoxesFollowTheReader()
        Dim status As New List(Of String)
        AddHandler page.EvtStatusChange, Sub(s, e) status.Add(e.Text)
        page.NudLocTemp.Value = 22
        Assert.True(Until(Function() htr.LocalTemp = 22 AndAlso page.NudLocTempSensor.Value = 22, 30))

        ' At a limit the value is still sent, with a warning.
        page.NudLocTempSensor.Value = 150
        Assert.True(Until(Function() htr.LocalTemp = 150 AndAlso page.NudLocTemp.Value = 150, 30))
        Assert.Contains(Texts.CMP_ISAW_STS_CANT_INCREASE_TMP, status)
        page.NudLocTemp.Value = 21
        Assert.True(Until(Function() htr.LocalTemp = 21, 30))
    End Sub

    <Fact>
    Public Sub ADoubleClickOnASensorOpensItsDiagnosticWithNoPhaseChosen()
        Dim saw As SAWSensor.SAWSensor = OpenDiagnostic(2)
        Assert.Equal(String.Format(Texts.CMP_ISAW_LBLSAWSENSOR, saw.ProductString, saw.SN), page.LblSSensorComm.Text)
        Assert.Equal(CByte(2), page.SAWDiag.SelectedSAWID)
        ' Not commissioned: "---" is chosen and SAVE hidden; the reader holds no working point.
        Assert.Equal(8, page.CboPhase.SelectedIndex)
        Assert.False(page.BtnSaveWorkPoint.Visible)
        Assert.True(Until(Function() Not Row(2).IsPhaseOffsetNull))
        Assert.Equal(CByte(8), saw.PhaseOffset)
    End Sub

    <Fact>
    Public Sub PlayRunsADiagnosticLoopUntilItEndsAndStopFreezesTheHistory()
        OpenDiagnostic(4)
        Dim loopsDone As Integer, waited As Boolean
        AddHandler htr.EvtSAWDiagLoopDone, Sub(s, e) loopsDone += 1
        AddHandler htr.EvtIDSAWScannedChange, Sub(s, e) waited = waited OrElse Not page.BtnPerfMeas.Enabled
        page.BtnPerfMeas.PerformClick()
        Assert.Equal(SAWScanMode.SetSAWDiagnosticLoopNoStore, htr.CurrentScanMode)
        Assert.False(page.SAWDiag.Frozen)
        ' While the reader diagnoses, the button waits; the loop's diagnostic ends it.
        Assert.True(Until(Function() loopsDone = 1 AndAlso page.BtnPerfMeas.Enabled))
        Assert.True(waited)
        Assert.Equal(SAWScanMode.SetSAWPassThrough, htr.CurrentScanMode)

        ' Stopped before its end, the loop leaves the history frozen on what it showed.
        page.BtnPerfMeas.PerformClick()
        page.BtnPerfMeas.PerformClick()
        Assert.Equal(SAWScanMode.SetSAWPassThrough, htr.CurrentScanMode)
        Assert.True(page.SAWDiag.Frozen)
        Dim shown As Integer = page.SAWDiag.DgvDiags.Rows.Count
        Dim stored As Integer = DSController.DtsGUI.SAW_DIAGNOSTIC.Count
        Assert.True(Until(Function() DSController.DtsGUI.SAW_DIAGNOSTIC.Count > stored))
        Assert.Equal(shown, page.SAWDiag.DgvDiags.Rows.Count)
    End Sub

    <Fact>
    Public Sub LiveDiagnosticsDrawTheSpectraAndTheRecommendedWorkingPoint()
        Dim saw As SAWSensor.SAWSensor = OpenDiagnostic(1)
        Assert.True(Diagnostics(1))
        Dim diag As DS_GUI_SWG.SAW_DIAGNOSTICRow = page.SAWDiag.CurrentDiag
        Assert.Equal(diag.PubID, page.ChtWorkPoint.SelectedPubID)
        ' SAW 1 resonates at phase D (135°) on resonator 1; 16 points per phase on both charts.
        Assert.Equal(CShort(135), diag.Rsn0PhaseSelected)
        Assert.Equal("D" & vbCrLf & saw.DiagTemp.ToString("###.0") & htr.FormattedTempUnit, page.LblRecWorkPointVal.Text)
        For Each cht As Chart In {page.ChtWorkPoint.ChtSAWSpectrumRsn1, page.ChtWorkPoint.ChtSAWSpectrumRsn2}
            Assert.All(cht.Series, Sub(s) Assert.Equal(16, s.Points.Count))
        Next
        Dim area As ChartArea = page.ChtWorkPoint.ChtSAWSpectrumRsn1.ChartAreas(0)
        Assert.Equal(WorkPtsCharts.LARGE_LINE, page.ChtWorkPoint.ChtSAWSpectrumRsn1.Series("Phase3").BorderWidth)
        Assert.Equal(diag.Rsn0MinFreq, area.AxisX.Minimum, 0)
        Assert.Equal(diag.Rsn0MaxFreq, area.AxisX.Maximum, 0)
        Assert.InRange(area.AxisX.StripLines.Single().IntervalOffset, area.AxisX.Minimum, area.AxisX.Maximum)
        Assert.Equal(diag.Rsn0f0, area.AxisX.StripLines.Single().IntervalOffset)
    End Sub

    <Fact>
    Public Sub TheHistoryIsShownFilteredAndItsSelectedRowDrivesTheCharts()
        OpenDiagnostic(5)
        Assert.True(Diagnostics(2))
        page.ChkShowHist.Checked = True
        Assert.True(page.SAWDiag.Visible)
        Assert.Equal(384, page.ChtWorkPoint.Height)
        ' With no power the reader finds no working point.
        Try
            htr.PowerTX = -30
            Assert.True(Until(Function() page.SAWDiag.CurrentDiag IsNot Nothing AndAlso page.SAWDiag.CurrentDiag.Result = SAWDiagnosticValues.SAWDiagnosticResult.NO_POWER))
        Finally
            htr.PowerTX = -11
            Assert.True(Until(Function() htr.PowerTX = -11))
        End Try
        page.ChkOnlyFoundWorkPoints.Checked = True
        Assert.All(page.SAWDiag.DgvDiags.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("FOUND", CType(r.DataBoundItem, DataRowView)("ResultName")))
        Dim older As DataGridViewRow = page.SAWDiag.DgvDiags.Rows(page.SAWDiag.DgvDiags.Rows.Count - 1)
        page.SAWDiag.DgvDiags.CurrentCell = older.Cells(0)
        Assert.Equal(CType(older.DataBoundItem, DataRowView)("PubID"), page.ChtWorkPoint.SelectedPubID)

        ' SAW 5 resonates at H; G, H and A are within 4° of its measure, the others are hidden.
        page.ChtWorkPoint.ChkOnlyValid.Checked = True
        Dim rsn1 As Chart = page.ChtWorkPoint.ChtSAWSpectrumRsn1
        Assert.Equal({"Phase0", "Phase6", "Phase7"}, rsn1.Series.Where(Function(s) s.Enabled).Select(Function(s) s.Name).OrderBy(Function(s) s))
        page.ChtWorkPoint.ChkOnlyValid.Checked = False
        Assert.All(rsn1.Series, Sub(s) Assert.True(s.Enabled))
        ' A click on a phase's label hides its curve, a second one shows it.
        Raise(page.ChtWorkPoint.LblColorPhase3, "OnClick", EventArgs.Empty)
        Assert.False(rsn1.Series("Phase2").Enabled)
        Assert.False(page.ChtWorkPoint.ChtSAWSpectrumRsn2.Series("Phase2").Enabled)
        Raise(page.ChtWorkPoint.LblColorPhase3, "OnClick", EventArgs.Empty)
        Assert.True(rsn1.Series("Phase2").Enabled)
    End Sub

    <Fact>
    Public Sub ASensorIsCommittedAtAPhaseItFoundAndNotAtAnother()
        Dim saw As SAWSensor.SAWSensor = OpenDiagnostic(3)
        Assert.True(Diagnostics(1))
        ' SAW 3 resonates at B: its diagnostic finds A, B and C.
        Using ans As New Answers
            page.CboPhase.SelectedIndex = 8
            Assert.False(page.BtnSaveWorkPoint.Visible)
            page.CboPhase.SelectedIndex = 5
            Assert.True(page.BtnSaveWorkPoint.Visible)
            page.BtnSaveWorkPoint.PerformClick()
            Assert.True(Until(Function() ans.Seen.Count = 1))
            Assert.Equal(String.Format(Texts.CMP_ISAW_MSG_SAW_COMMIT_FAILED, String.Empty, saw.SN), ans.Seen(0))
            Assert.Same(page.TbpDiagnostic, page.TbcInstallSAW.SelectedTab)

            page.CboPhase.SelectedIndex = 2
            page.ChkUseLocalTemp.Checked = True
            page.BtnSaveWorkPoint.PerformClick()
            Assert.True(Until(Function() ans.Seen.Count = 2))
            Assert.Equal(String.Format(Texts.CMP_ISAW_MSG_SAW_COMMIT_DONE, String.Empty, saw.SN), ans.Seen(1))
        End Using
        ' Back on the list, which shows the sensor committed at C.
        Assert.Same(page.TbpSAW, page.TbcInstallSAW.SelectedTab)
        Assert.True(Until(Function() Row(3)("CommitStatus").Equals("COMMISSIONED") AndAlso htr.CurrentScanMode = SAWScanMode.INSTALL))
        Assert.Equal(CByte(2), Row(3).PhaseCommit)
        Assert.True(Row(3).ForcedPhase)
    End Sub

    <Fact>
    Public Sub TheDiagnosticLogIsSavedAsCsv()
        OpenDiagnostic(6)
        Assert.True(Diagnostics(2))
        Dim csv As String = Path.Combine(Path.GetTempPath(), "instsaw-" & Guid.NewGuid().ToString("N") & ".csv")
        Try
            ' A cancelled dialog writes nothing.
            Using ans As New Answers With {.FileName = Nothing}
                ClickLink(page.LklSaveLog)
                Assert.Single(ans.Seen)
            End Using
            Assert.False(File.Exists(csv))
            Using ans As New Answers With {.FileName = csv, .Button = "No"}
                ClickLink(page.LklSaveLog)
                Assert.Equal(2, ans.Seen.Count)
            End Using
            Dim lines As String() = File.ReadAllLines(csv)
            Dim grid As DataGridView = page.SAWDiag.DgvDiags
            Assert.Equal(New Byte() {&HEF, &HBB, &HBF}, File.ReadAllBytes(csv).Take(3))
            Assert.Equal(String.Join(";", grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText)), lines(0))
            Assert.True(lines.Length - 1 >= 2)
            Assert.Contains(";FOUND;", lines(1))
            Assert.False(page.SAWDiag.Frozen)
        Finally
            File.Delete(csv)
        End Try
    End Sub

    <Fact>
    Public Sub TheDiagnosticReportIsExportedAsPdfWithTheCharts()
        OpenDiagnostic(6)
        Assert.True(Diagnostics(1))
        ' The image holds the charts: the selected phase's curve colour shows on it.
        Dim curve As Color = page.ChtWorkPoint.ChtSAWSpectrumRsn1.Series("Phase2").Color
        Using img As Bitmap = page.ChtWorkPoint.ChtImage()
            Dim area As Rectangle = page.ChtWorkPoint.RectangleToClient(page.ChtWorkPoint.ChtSAWSpectrumRsn1.RectangleToScreen(page.ChtWorkPoint.ChtSAWSpectrumRsn1.ClientRectangle))
            Assert.Contains(Enumerable.Range(area.Left, area.Width).SelectMany(Function(x) Enumerable.Range(area.Top, area.Height).Select(Function(y) img.GetPixel(x, y).ToArgb())), Function(argb) argb = curve.ToArgb())
        End Using
        Dim pdf As String = Path.Combine(Path.GetTempPath(), "instsaw-" & Guid.NewGuid().ToString("N") & ".pdf")
        Try
            Using ans As New Answers With {.FileName = pdf, .Button = "No"}
                ClickLink(page.LklSaveGraphs)
                Assert.Equal(2, ans.Seen.Count)
            End Using
            Dim text As String = System.Text.Encoding.ASCII.GetString(File.ReadAllBytes(pdf))
            Assert.StartsWith("%PDF", text)
            Assert.Contains("/Subtype/Image", text)
        Finally
            File.Delete(pdf)
        End Try
    End Sub

    <Fact>
    Public Sub BackToTheListClearsTheFocusAndTheReaderScansEverySensor()
        OpenDiagnostic(2)
        Dim others As Integer
        ClickLink(page.LklBackSensorsList)
        Assert.Same(page.TbpSAW, page.TbcInstallSAW.SelectedTab)
        Assert.True(Until(Function() htr.CurrentScanMode = SAWScanMode.INSTALL))
        AddHandler htr.EvtSensorDiagnostic, Sub(s, e) If e.SAWSensorID <> 2 Then others += 1
        Assert.True(Until(Function() others >= 2))
        Assert.Equal(htr.Tuple.ActiveSAWFilter, page.BscSAW.Filter)
    End Sub

End Class
