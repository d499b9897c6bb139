Imports System.Reflection
Imports Core
Imports DB_GUI_SWG
Imports GUIComponents
Imports Reader

''' <summary>
''' The PDD commissioning page (READER › COMMISSIONING › PDD) as the main window's content holds
''' it, against the reader stand-in on loopback: each test starts its own stand-in, so that no test
''' sees the probes another one commissioned.
''' </summary>
<Collection("DtsGUI")>
Public Class HTRInstPDDTests

    Private Const SERIAL As String = "1000001717"

    ''' <summary>
    ''' The main window's content on a form, with the stand-in picked in the list of readers and
    ''' READER › COMMISSIONING › PDD chosen, as a user opens the page.
    ''' </summary>
    Private Class Window
        Implements IDisposable

        Public ReadOnly StandIn As StandInProcess
        Public ReadOnly Content As New MainContent With {.Dock = DockStyle.Fill}
        Public ReadOnly Page As HTRInstPDD
        ''' <summary>Text and progress of each status the page shows.</summary>
        Public ReadOnly Statuses As New List(Of Tuple(Of String, Byte))
        Private ReadOnly frm As New Form With {.Width = 1366, .Height = 800}
        Private ReadOnly syncBefore As Object()

        Public Sub New(address_ As String, Optional args_ As String = "")
            StandIn = New StandInProcess(address_, SERIAL, "PDD seventeen", args_)
            syncBefore = SyncManager.lstSync.ToArray()
            DSController.DtsGUI.PurgeAllHTRData()
            frm.Controls.Add(Content)
            frm.Show()
            AddHandler Content.EvtStatusChange, Sub(s, e) Statuses.Add(Tuple.Create(e.Text, e.ProgressValue))
            ' The reader as the scan lists it, then its row picked.
            Call New HTR02 With {.SNMain10Chars = SERIAL, .SNMain = 0, .IPAddress = address_,
                                 .SocketClientConnectState = "DISCONNECTED"}.AddToTable()
            Dim dgv As DataGridView = Content.UscHtrDiscover.DgvTransceivers
            dgv.CurrentCell = dgv.Rows(0).Cells(1)
            Assert.True(Content.ShowPage(MainContent.HTRPageIndex.INSTALL_PDD))
            Page = Content.UscHtrInstallPDD
            Assert.True(Until(Function() Page.Activated AndAlso DSController.DtsGUI.PDD_INSTALL.Count = 9), "page not loaded")
            ' The reader announces the link once per channel, and each announcement loads the page.
            Until(Function() False, 1)
        End Sub

        ''' <summary>A click on a link, which a user can make only when it is enabled.</summary>
        Public Shared Sub Click(lkl_ As LinkLabel)
            Assert.True(lkl_.Enabled, lkl_.Name & " is disabled")
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).
                Invoke(lkl_, {New LinkLabelLinkClickedEventArgs(lkl_.Links(0))})
        End Sub

        ''' <summary>Steps the timers until the procedure started last ends on the page.</summary>
        Public Function UntilDone() As Boolean
            Return Until(Function() Not Page.UseWaitCursor AndAlso Statuses.Last().Item1.Contains("completed"), 10) AndAlso
                   Until(Function() DSController.DtsGUI.PDD_INSTALL.Count = 9, 5)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Content.ShowPage(MainContent.HTRPageIndex.HOME)
            frm.Dispose()
            For Each s In SyncManager.lstSync.Except(syncBefore).ToArray()
                SyncManager.lstSync.Remove(s)
            Next
            StandIn.Dispose()
        End Sub
    End Class

    Private Shared Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Return StandInProcess.Until(cond_, seconds_)
    End Function

    <Fact>
    Public Sub OpeningThePageShowsEachProbeAndItsChannels()
        Using w As New Window("127.0.9.170")
            Dim p As HTRInstPDD = w.Page
            ' The stand-in has probe 1 configured and never commissioned, probes 2 and 3 off.
            Assert.Equal("PROBE ANTENNA 1 NOT CALIBRATED", p.BtnProbeAnt1.Text)
            Assert.Equal(GUIComponents.My.Settings.FormForeColor, p.BtnProbeAnt1.ForeColor)
            Assert.True(p.LklProbeAnt1BaseLvl.Enabled)
            Assert.False(p.LklProbeAnt1RefLvl.Enabled)
            Assert.Equal("PROBE ANTENNA 2 DISABLED", p.BtnProbeAnt2.Text)
            Assert.False(p.BtnProbeAnt2.Enabled)
            Assert.False(p.LklProbeAnt2BaseLvl.Enabled)
            Assert.Equal({"100", "300", "900", "0", "0"},
                         {p.TxtProbeAnt1LFBRFFreq.Text, p.TxtProbeAnt1MFBRFFreq.Text, p.TxtProbeAnt1HFBRFFreq.Text,
                          p.TxtProbeAnt1LFBBaseLvl.Text, p.TxtProbeAnt1HFBRefLvl.Text})
            Assert.Equal("PERFORM BASE LEVEL PROCEDURE", p.LklProbeAnt3BaseLvl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheBaseLevelLinkStartsTheProcedureOnTheReader()
        Using w As New Window("127.0.9.171")
            Dim p As HTRInstPDD = w.Page
            Window.Click(p.LklProbeAnt1BaseLvl)
            Assert.True(p.UseWaitCursor)
            Assert.False(p.LklProbeAnt1RefLvl.Enabled)
            Assert.Equal("Base level procedure in progress on probe antenna 1...", w.Statuses.Last().Item1)
            ' The reader takes the request and publishes the progress of probe 1's base level.
            Assert.True(Until(Function() w.Statuses.Any(Function(s) s.Item2 = 50)))
        End Using
    End Sub

    <Fact>
    Public Sub TheReferenceLevelFollowsTheBaseLevelAndCalibratesTheProbe()
        Using w As New Window("127.0.9.172")
            Dim p As HTRInstPDD = w.Page
            Window.Click(p.LklProbeAnt1BaseLvl)
            Assert.True(w.UntilDone())
            ' Only now that the reader holds a base level can the reference level be run.
            Window.Click(p.LklProbeAnt1RefLvl)
            Assert.True(p.UseWaitCursor)
            Assert.Equal("Reference level procedure in progress on probe antenna 1...", w.Statuses.Last().Item1)
            Assert.True(w.UntilDone())
            Assert.Equal("Reference level procedure completed on probe antenna 1.", w.Statuses.Last().Item1)
            Assert.Equal("PROBE ANTENNA 1 CALIBRATED", p.BtnProbeAnt1.Text)
            Assert.Equal(GUIComponents.My.Settings.SelectCol, p.BtnProbeAnt1.ForeColor)
            Assert.True(p.BtnProbeAnt1.Checked)
            ' Each channel keeps its own row through the reloads.
            Dim row = DSController.DtsGUI.PDD_INSTALL.Single(Function(r) r.ID = 1 AndAlso r.ChannelID = 0)
            Assert.Equal({"100", "300", "900"}, {p.TxtProbeAnt1LFBRFFreq.Text, p.TxtProbeAnt1MFBRFFreq.Text, p.TxtProbeAnt1HFBRFFreq.Text})
            Assert.True(row.RefLevel > 0)
            Assert.Equal(row.RefLevel, CDbl(p.TxtProbeAnt1LFBRefLvl.Text), 2)
        End Using
    End Sub

    <Fact>
    Public Sub TheProgressIsFollowedToTheEndWhetherTheProbeIsFoundOrNot()
        ' Success: progress 0 to 90, then the end; the page reloads what the reader measured.
        Using w As New Window("127.0.9.173")
            Dim p As HTRInstPDD = w.Page
            Window.Click(w.Page.LklProbeAnt1BaseLvl)
            Assert.True(w.UntilDone())
            Dim progress = w.Statuses.Where(Function(s) s.Item1.Contains("in progress")).Select(Function(s) s.Item2).Where(Function(v) v < 255).ToList()
            Assert.Equal(Enumerable.Range(0, 10).Select(Function(i) CByte(i * 10)), progress)
            Assert.Equal(Tuple.Create("Base level procedure completed on probe antenna 1.", CByte(255)), w.Statuses.Last())
            Dim row = DSController.DtsGUI.PDD_INSTALL.Single(Function(r) r.ID = 1 AndAlso r.ChannelID = 2)
            Assert.True(row.BaseLevel > 0)
            Assert.Equal(row.BaseLevel, CDbl(p.TxtProbeAnt1HFBBaseLvl.Text), 2)
            Assert.True(p.LklProbeAnt1RefLvl.Enabled)
        End Using
        ' Failure: the probe's antenna gives no signal; the procedure ends without a level, and the
        ' reloaded data leave the probe as it was.
        Using w As New Window("127.0.9.174", "--pdd-silent 1")
            Dim p As HTRInstPDD = w.Page
            Window.Click(p.LklProbeAnt1BaseLvl)
            Assert.True(w.UntilDone())
            Assert.False(p.UseWaitCursor)
            Assert.Equal("PROBE ANTENNA 1 NOT CALIBRATED", p.BtnProbeAnt1.Text)
            Assert.Equal("0", p.TxtProbeAnt1HFBBaseLvl.Text)
            Assert.False(p.LklProbeAnt1RefLvl.Enabled)
        End Using
    End Sub

End Class
