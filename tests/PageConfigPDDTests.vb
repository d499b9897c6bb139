Imports System.Net
Imports System.Reflection
Imports Core
Imports DB_GUI_SWG
Imports GUIComponents
Imports Reader

''' <summary>
''' The PDD configuration page (READER › CONFIGURATION › PDD), one test per job, as the main window
''' joins it: the readers found by a scan, one picked and opened in the readers' list, then the PDD
''' button clicked. Two stand-ins: one with a PDD board (127.0.9.15), one without (127.0.9.151).
''' What reached the reader is seen as the user sees it: by leaving the page and coming back.
''' </summary>
<Collection("DtsGUI")>
Public Class PageConfigPDDTests
    Implements IClassFixture(Of PageConfigPDDTests.StandIns), IDisposable

    ''' <summary>The stand-ins of these tests.</summary>
    Public Class StandIns
        Implements IDisposable

        Public Const SERIAL As String = "1000001515"
        Public Const SERIAL_NO_PDD As String = "1000015151"
        Public ReadOnly WithPDD As New StandInProcess("127.0.9.15", SERIAL, "Bay 15")
        Public ReadOnly WithoutPDD As New StandInProcess("127.0.9.151", SERIAL_NO_PDD, "Bay 15 no PDD", "--no-pdd")

        Public Sub Dispose() Implements IDisposable.Dispose
            WithPDD.Dispose()
            WithoutPDD.Dispose()
        End Sub
    End Class

    Private ReadOnly StandIn As StandIns
    Private ReadOnly frm As New GarraVel.Program()
    Private ReadOnly user As New PageConfigHTRTests.UserAtScreen
    Private ReadOnly lstSyncs As Object() = SyncManager.lstSync.ToArray()
    Private htr As HTR02
    Private intLoaded As Integer

    Public Sub New(standIn_ As StandIns)
        StandIn = standIn_
        frm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Close()
        frm.Dispose()
        For Each obj In SyncManager.lstSync.Except(lstSyncs).ToList()
            SyncManager.lstSync.Remove(obj)
        Next
        user.Dispose()
    End Sub

    Private ReadOnly Property Page As PageConfigPDD
        Get
            Return frm.UscHtrFeatures.UscConfigPDD
        End Get
    End Property

    Private Shared Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Return StandInProcess.Until(cond_, seconds_)
    End Function

    ''' <summary>HOME › "Scan for readers" finds both stand-ins; their rows are listed.</summary>
    Private Sub Scan()
        DSController.DtsGUI.PurgeAllHTRData()
        For Each si In {StandIn.WithPDD, StandIn.WithoutPDD}
            Dim disc As New DiscoverProtocol
            disc.BeginScan(IPAddress.Parse("127.255.255.255"), si.DiscoveryPort, Nothing, True)
            Assert.True(Until(Function() DSController.DtsGUI.HTR.Any(Function(r) r.SNMain10Chars = si.Serial), 5))
            disc.StopSync()
            SyncManager.lstSync.Remove(disc)
        Next
    End Sub

    ''' <summary>The user clicks the reader's row in the list (twice to open it).</summary>
    Private Sub ClickRow(serial_ As String, Optional double_ As Boolean = False)
        Dim dgv As DataGridView = frm.UscHtrFeatures.UscHtrDiscover.DgvTransceivers
        Dim row As DataGridViewRow = dgv.Rows.Cast(Of DataGridViewRow).Single(
            Function(r) CType(CType(r.DataBoundItem, DataRowView).Row, DS_GUI_SWG.HTRRow).SNMain10Chars = serial_)
        dgv.CurrentCell = row.Cells(1)
        If double_ Then
            GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(
                dgv, {New DataGridViewCellMouseEventArgs(1, row.Index, 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))})
        End If
    End Sub

    ''' <summary>The reader with a PDD board opened from the list, then READER › CONFIGURATION › PDD.</summary>
    Private Sub OpenPDDPage()
        Scan()
        ClickRow(StandIns.SERIAL, True)
        htr = CType(frm.UscHtrFeatures.HTR, HTR02)
        Assert.True(Until(Function() htr.SAWLoaded AndAlso frm.UscHtrFeatures.UscConfigHTR.Activated), "the reader did not open")
        AddHandler htr.EvtPDDConfigLoaded, Sub(s, e) intLoaded += 1
        ComeBack()
    End Sub

    ''' <summary>The user goes to READER › CONFIGURATION › Reader, then back to PDD: the page loads again.</summary>
    Private Sub ComeBack()
        If Page.Visible Then frm.RbbHTRConfig.PerformClick()
        Dim n As Integer = intLoaded
        frm.RbbPDDConfig.PerformClick()
        Assert.True(Until(Function() intLoaded > n AndAlso Page.Visible), "the PDD configuration did not load")
    End Sub

    ''' <summary>A click of the user on a check box.</summary>
    Private Shared Sub Click(chk_ As CheckBox)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(chk_, {EventArgs.Empty})
    End Sub

    ''' <summary>The user types text_ in a cell of an alarm grid, then moves to another cell.</summary>
    Private Shared Sub TypeIn(dgv_ As DataGridView, row_ As Integer, col_ As Integer, text_ As String)
        dgv_.CurrentCell = dgv_(col_, row_)
        dgv_.BeginEdit(True)
        dgv_.EditingControl.Text = text_
        dgv_.CurrentCell = dgv_((col_ Mod 3) + 1, row_)
    End Sub

    ''' <summary>The text of each cell of an alarm grid (Ratio row, then EPPC row), as shown.</summary>
    Private Shared Function Cells(dgv_ As DataGridView) As String()
        Return dgv_.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) CStr(c.FormattedValue))).ToArray()
    End Function

    <Fact>
    Public Sub ThePageShowsTheProbesFrequencyAndFilterOfTheReader()
        ' The PDD buttons are off for the reader without a PDD board, on for the other.
        Scan()
        ClickRow(StandIns.SERIAL_NO_PDD)
        Assert.Equal({False, False, False}, {frm.RbbPDDConfig.Enabled, frm.RbbPDDInstallation.Enabled, frm.RbbQuickViewPDD.Enabled})
        ClickRow(StandIns.SERIAL)
        Assert.Equal({True, True, True}, {frm.RbbPDDConfig.Enabled, frm.RbbPDDInstallation.Enabled, frm.RbbQuickViewPDD.Enabled})

        OpenPDDPage()
        ' The stand-in starts with probe 1 on, the others off, 50 Hz, no filtering.
        Assert.Equal({"PROBE ANTENNA 1A && 1B ON", "PROBE ANTENNA 2A && 2B OFF", "PROBE ANTENNA 3A && 3B OFF"},
                     {Page.ChbProbeAnt1.Text, Page.ChbProbeAnt2.Text, Page.ChbProbeAnt3.Text})
        Assert.Equal({True, False, False}, {Page.ChbProbeAnt1.Checked, Page.ChbProbeAnt2.Checked, Page.ChbProbeAnt3.Checked})
        For Each dgv In {Page.DgvAnt1Alarms, Page.DgvAnt2Alarms, Page.DgvAnt3Alarms}
            Assert.Equal({"3.0", "10.0", "0", "15.0", "25.0", "0"}, Cells(dgv))
        Next
        Assert.Equal({True, False, False}, {Page.Rdb50Hz.Checked, Page.Rdb60Hz.Checked, Page.ChkFiltering.Checked})
        Assert.False(DSController.DtsGUI.ConfigPDDModified())
        Assert.Empty(user.Boxes)
    End Sub

    <Fact>
    Public Sub AProbeIsSwitchedOnAndOff()
        OpenPDDPage()
        Dim probe2 As DS_GUI_SWG.PDD_PROBERow = DSController.DtsGUI.PDD_PROBE.Single(Function(r) r.ID = 2)
        Click(Page.ChbProbeAnt2)
        Assert.Equal({True, True}, {probe2.Configured, Page.DgvAnt2Alarms.Enabled})
        Assert.Equal("PROBE ANTENNA 2A && 2B ON", Page.ChbProbeAnt2.Text)
        Click(Page.ChbProbeAnt2)
        Assert.Equal({False, False}, {probe2.Configured, Page.DgvAnt2Alarms.Enabled})
        Assert.Equal("PROBE ANTENNA 2A && 2B OFF", Page.ChbProbeAnt2.Text)
    End Sub

    <Fact>
    Public Sub AlarmThresholdsAreEditedInTheGrid()
        OpenPDDPage()
        TypeIn(Page.DgvAnt1Alarms, 0, 1, "4.5")
        TypeIn(Page.DgvAnt1Alarms, 1, 3, "-5")
        ' Text that is not a number leaves the value as it was.
        TypeIn(Page.DgvAnt1Alarms, 1, 2, "abc")
        Assert.Equal({"4.5", "10.0", "0", "15.0", "25.0", "-5"}, Cells(Page.DgvAnt1Alarms))
        Dim probe1 As DS_GUI_SWG.PDD_PROBERow = DSController.DtsGUI.PDD_PROBE.Single(Function(r) r.ID = 1)
        Assert.Equal(4.5, DSController.DtsGUI.GROUP_PARAM.FindByID(probe1.AlarmRatio).Warn)
        Assert.Equal(-5, DSController.DtsGUI.GROUP_PARAM.FindByID(probe1.AlarmEPPC).Dur)
        Assert.True(DSController.DtsGUI.ConfigPDDModified())
    End Sub

    <Fact>
    Public Sub TheMainsFrequencyIsSentAtOnce()
        OpenPDDPage()
        Page.Rdb60Hz.PerformClick()
        ' A second change before the reader has confirmed the first is not sent.
        Page.Rdb50Hz.PerformClick()
        ComeBack()
        Assert.True(Page.Rdb60Hz.Checked)
        Page.Rdb50Hz.PerformClick()
        ComeBack()
        Assert.True(Page.Rdb50Hz.Checked)
    End Sub

    <Fact>
    Public Sub FilteringIsSentAtEachToggle()
        OpenPDDPage()
        Click(Page.ChkFiltering)
        ComeBack()
        Assert.True(Page.ChkFiltering.Checked)
        ' Off, then on again a second later, once the reader has taken the first: both are sent.
        Click(Page.ChkFiltering)
        Until(Function() False, 1)
        Click(Page.ChkFiltering)
        Until(Function() False, 1)
        ComeBack()
        Assert.True(Page.ChkFiltering.Checked)
        ' Filtering goes off again for the other tests.
        Click(Page.ChkFiltering)
        Until(Function() False, 1)
    End Sub

    <Fact>
    Public Sub SaveSendsEveryProbeToTheReader()
        OpenPDDPage()
        Click(Page.ChbProbeAnt3)
        ' The relay box ("R.") of its Ratio alarm ticked.
        Page.DgvAnt3Alarms.CurrentCell = Page.DgvAnt3Alarms(0, 0)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Page.DgvAnt3Alarms, {New DataGridViewCellEventArgs(0, 0)})
        TypeIn(Page.DgvAnt3Alarms, 0, 1, "6")
        TypeIn(Page.DgvAnt3Alarms, 1, 3, "-5")
        Page.BtnSave.PerformClick()
        Assert.True(Until(Function() frm.TslInfo.Text = GUIController.Texts.CMP_CPDD_STS_CONFIG_SAVED.ToUpper()), frm.TslInfo.Text)
        Assert.False(DSController.DtsGUI.ConfigPDDModified())
        ' Back on the page, the reader's copy: probe 3 on, its new warning level; a duration
        ' below 1 was sent as 0, with its alarm off.
        ComeBack()
        Assert.Equal({True, True, False}, {Page.ChbProbeAnt1.Checked, Page.ChbProbeAnt3.Checked, Page.ChbProbeAnt2.Checked})
        Assert.Equal({"6.0", "10.0", "0", "15.0", "25.0", "0"}, Cells(Page.DgvAnt3Alarms))
        Dim probe3 As DS_GUI_SWG.PDD_PROBERow = DSController.DtsGUI.PDD_PROBE.Single(Function(r) r.ID = 3)
        Assert.False(DSController.DtsGUI.GROUP_PARAM.FindByID(probe3.AlarmEPPC).Enabled)
        Assert.Equal({True, False}, {CBool(Page.DgvAnt3Alarms(0, 0).Value), CBool(Page.DgvAnt3Alarms(0, 1).Value)})
        Assert.Empty(user.Boxes)
        ' The stand-in keeps its configuration: probe 3 goes off again for the other tests.
        Click(Page.ChbProbeAnt3)
        Page.BtnSave.PerformClick()
        Assert.True(Until(Function() Not DSController.DtsGUI.ConfigPDDModified()))
    End Sub

    <Fact>
    Public Sub EditsAreDiscardedOnCancelOrOnLeaving()
        OpenPDDPage()
        For i As Integer = 1 To 2
            Click(Page.ChbProbeAnt2)
            TypeIn(Page.DgvAnt2Alarms, 0, 1, "7")
            Page.BtnCancel.PerformClick()
            Assert.False(Page.ChbProbeAnt2.Checked)
            Assert.Equal({"3.0", "10.0", "0", "15.0", "25.0", "0"}, Cells(Page.DgvAnt2Alarms))
            Assert.False(DSController.DtsGUI.ConfigPDDModified())
        Next

        ' Leaving with edits asks: No stays on the page with them, Yes leaves without them.
        Click(Page.ChbProbeAnt2)
        TypeIn(Page.DgvAnt2Alarms, 0, 1, "7")
        user.Answers(DialogResult.No)
        frm.RbbHTRConfig.PerformClick()
        Assert.Equal({GUIController.Texts.CMP_CPDD_MSG_CONFIG_NOT_SAVED}, user.Boxes)
        Assert.True(Page.Visible)
        Assert.True(Page.ChbProbeAnt2.Checked)
        user.Answers(DialogResult.Yes)
        frm.RbbHTRConfig.PerformClick()
        Assert.Equal(2, user.Boxes.Count)
        Assert.True(frm.UscHtrFeatures.UscConfigHTR.Visible)
        Assert.False(DSController.DtsGUI.PDD_PROBE.Single(Function(r) r.ID = 2).Configured)
    End Sub

End Class
