Imports System.IO
Imports System.Net
Imports System.Reflection
Imports CommFireFly
Imports Core
Imports GUIComponents
Imports GUIController
Imports OnLine
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Content
Imports PdfSharp.Pdf.Content.Objects
Imports PdfSharp.Pdf.IO
Imports Reader

''' <summary>
''' READER › MEASUREMENTS (the synthesis, the SAW and PDD quick views), the measurement mode and the
''' window's lock during a firmware update, in the main window against the reader stand-in on
''' loopback: the user scans for the stand-in, picks it in HOME's list and presses the READER tab's
''' buttons; the window's own timer runs the communication.
''' </summary>
<Collection("DtsGUI")>
Public Class MeasurementTests

    ''' <summary>The main window, scanning on its stand-in's discovery port.</summary>
    Private Class Window
        Inherits GarraVel.Program
        Implements IDisposable

        Public ReadOnly StandIn As StandInProcess
        Public ReadOnly User As New PageConfigHTRTests.UserAtScreen
        Private ReadOnly syncBefore As Object()

        Public Sub New(address_ As String, serial_ As String, Optional args_ As String = "")
            StandIn = New StandInProcess(address_, serial_, "Measure " & serial_.Substring(8), args_)
            syncBefore = SyncManager.lstSync.ToArray()
            intDiscoverPort = StandIn.DiscoveryPort
            Show()
            OnlineSystem.OnlineSystemObject.EthernetGatewayObject = New EthernetGateway(
                NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().First(Function(n) n.NetworkInterfaceType = NetworkInformation.NetworkInterfaceType.Loopback))
            Pick()
        End Sub

        ''' <summary>HOME › "Scan for readers" (stopped once the reader is listed), the reader picked, then the READER tab.</summary>
        Public Sub Pick()
            RbnMain.ActiveTab = RbtHome
            RbbScanTransceivers.PerformClick()
            Dim dgv As DataGridView = UscHtrFeatures.UscHtrDiscover.DgvTransceivers
            Assert.True(Until(Function() dgv.Rows.Count = 1))
            RbbScanTransceivers.PerformClick()
            dgv.CurrentCell = dgv.Rows(0).Cells(1)
            RbnMain.ActiveTab = RbtTransceiver
        End Sub

        ''' <summary>Presses a ribbon button and waits until its page shows the reader.</summary>
        Public Function Open(Of T As HTRBasePage)(button_ As RibbonButton) As T
            button_.PerformClick()
            Dim page As T = CType(UscHtrFeatures.ActivePage, T)
            Assert.True(Until(Function() page.HTR IsNot Nothing AndAlso page.HTR.SAWLoaded), "the page did not load")
            Return page
        End Function

        Public ReadOnly Property Reader As HTR02
            Get
                Return ObjHTR
            End Get
        End Property

        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            User.Dispose()
            Close()
            MyBase.Dispose()
            ' The timer's list keeps the window's pages, its scan and the reader's links.
            GUIComponentsTests.DropPages()
            SyncManager.lstSync.Remove(DiscProt)
            For Each o In SyncManager.lstSync.Except(syncBefore).ToArray()
                SyncManager.lstSync.Remove(o)
            Next
            StandIn.Dispose()
        End Sub
    End Class

    Private Shared Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Return StandInProcess.Until(cond_, seconds_)
    End Function

    ''' <summary>A click of the user on a control: its Click event (and a link's LinkClicked).</summary>
    Private Shared Sub Click(ctl_ As Control)
        Assert.True(ctl_.Enabled, ctl_.Name & " is disabled")
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        GetType(Control).GetMethod("OnClick", flags).Invoke(ctl_, {EventArgs.Empty})
        If TypeOf ctl_ Is LinkLabel Then GetType(LinkLabel).GetMethod("OnLinkClicked", flags).Invoke(ctl_, {New LinkLabelLinkClickedEventArgs(CType(ctl_, LinkLabel).Links(0))})
    End Sub

    <Fact>
    Public Sub TheSynthesisShowsTheReadersCommissioning()
        Using w As New Window("127.0.9.180", "1000001801")
            Dim p As HTRSynt = w.Open(Of HTRSynt)(w.RbbSYNInstallation)
            Assert.True(Until(Function() p.DgvSAW.Rows.Count > 0 AndAlso p.DgvPDD.Rows.Count > 0))
            ' The stand-in's six SAW sensors in groups 1 and 2, none commissioned.
            Assert.Equal(Enumerable.Range(1, 6).Select(Function(i) "S0018010" & i), p.DgvSAW.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ColSAWSN").Value)))
            Assert.Equal({1, 1, 1, 2, 2, 2}, p.DgvSAW.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("ColSAWGroup").Value)))
            Assert.All(p.DgvSAW.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.False(CBool(r.Cells("ColSAWCom").Value)))
            ' Three channels for each of the three antenna pairs, none calibrated.
            Assert.Equal(9, p.DgvPDD.Rows.Count)
            Assert.Equal({"  100 Hz", "  300 Hz", "  900 Hz"}, p.DgvPDD.Rows.Cast(Of DataGridViewRow).Take(3).Select(Function(r) CStr(r.Cells("ColPDDFreq").FormattedValue)))
            ' The reader does not measure.
            Assert.False(p.ChkMeasurementMode.Checked)
            Assert.Equal(Texts.CMP_ICOM_CHKSTARTMEASUREMODE, p.ChkMeasurementMode.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheCommissioningReportIsSavedAsAPdfFile()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim before As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            ' A reader without PDD board: the report leaves the empty PDD grid out.
            Using w As New Window("127.0.9.181", "1000001811", "--no-pdd")
                Dim p As HTRSynt = w.Open(Of HTRSynt)(w.RbbSYNInstallation)
                Assert.True(Until(Function() p.DgvSAW.Rows.Count = 6))
                Assert.Equal(0, p.DgvPDD.Rows.Count)
                Dim pdf As String = "Comm. report HTR02-6AWS 1811.pdf"
                ' Saved; the user does not open it.
                w.User.Answers(DialogResult.No)
                Click(p.BtnEditReport)
                Assert.Equal({String.Format(Texts.CMP_ICOM_FMT_PDF_DONE, pdf, "HTR02-6AWS", "1000001811")}, w.User.Boxes)
                ' The SAW grid's 7 headers and 6 rows (5 cells filled in each) are written beside the
                ' title, the reader's lines and the footer; the 9 rows of a PDD grid would add 54.
                Using doc As PdfDocument = PdfReader.Open(Path.Combine(folder, pdf), PdfDocumentOpenMode.Import)
                    Dim texts As Integer = ContentReader.ReadContent(doc.Pages(0)).OfType(Of COperator).Count(Function(o) o.OpCode.Name = "Tj")
                    Assert.InRange(texts, 7 + 6 * 5, 60)
                End Using
                ' A file that cannot be written is reported.
                File.Delete(Path.Combine(folder, pdf))
                Directory.CreateDirectory(Path.Combine(folder, pdf))
                Click(p.BtnEditReport)
                Assert.Equal(String.Format(Texts.CMP_ICOM_FMT_PDF_FAIL, pdf, "HTR02-6AWS", "1000001811"), w.User.Boxes.Last())
            End Using
        Finally
            Environment.CurrentDirectory = before
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub TheMeasurementModeIsStartedAndStoppedOnceConfirmed()
        Using w As New Window("127.0.9.182", "1000001821")
            Dim p As HTRSynt = w.Open(Of HTRSynt)(w.RbbSYNInstallation)
            ' No: the reader stays as it is.
            w.User.Answers(DialogResult.No)
            Click(p.ChkMeasurementMode)
            Assert.False(p.ChkMeasurementMode.Checked)
            Assert.Equal({Texts.CMP_ICOM_MSG_MEASURE}, w.User.Boxes)
            ' Yes: the reader measures, the user is told, the page goes home and the ribbon keeps
            ' only what a measuring reader allows.
            w.User.Answers(DialogResult.Yes)
            Click(p.ChkMeasurementMode)
            Assert.True(Until(Function() w.UscHtrFeatures.DiscPageActive))
            Assert.Equal({Texts.CMP_ICOM_MSG_MEASURE, Texts.SCT_PROG_MSG_HTR_SWITCHED_MEASURE_MODE}, w.User.Boxes.Skip(1))
            Assert.Equal("Measure", w.Reader.HTRMode)
            Assert.Equal({False, False, False, True}, {w.RbpConfiguration.Enabled, w.RbbSAWInstallation.Enabled, w.RbpMeasurements.Enabled, w.RbbSYNInstallation.Enabled})
            ' The synthesis shows the reader measuring; stopping it gives the ribbon back.
            p = w.Open(Of HTRSynt)(w.RbbSYNInstallation)
            Assert.True(Until(Function() p.ChkMeasurementMode.Checked))
            Assert.Equal(Texts.CMP_ICOM_CHKSTOPMEASUREMODE, p.ChkMeasurementMode.Text)
            w.User.Answers(DialogResult.Yes)
            Click(p.ChkMeasurementMode)
            Assert.True(Until(Function() w.UscHtrFeatures.DiscPageActive))
            Assert.Equal({Texts.CMP_ICOM_MSG_NO_MEASURE, Texts.SCT_PROG_MSG_HTR_LEAVE_MEASURE_MODE}, w.User.Boxes.Skip(3))
            Assert.Equal("Synthetizer", w.Reader.HTRMode)
            Assert.Equal({True, True, True, True}, {w.RbpConfiguration.Enabled, w.RbbSAWInstallation.Enabled, w.RbpMeasurements.Enabled, w.RbbSYNInstallation.Enabled})
        End Using
    End Sub

    <Fact>
    Public Sub TheSAWQuickViewShowsTheLiveTemperatures()
        Using w As New Window("127.0.9.183", "1000001831")
            Dim p As HTRQuickViewSAW = w.Open(Of HTRQuickViewSAW)(w.RbbQuickViewSAW)
            Assert.True(Until(Function() p.Activated))
            Assert.Equal("AM_SENSOR_QUICK_VIEW", w.Reader.HTRMode)
            ' The six configured sensors' gauges and curves fill from the reader's measures.
            Assert.True(Until(Function() p.ChtKinetic.Series("SAW6").Points.Count >= 2))
            For id As Integer = 1 To 18
                Dim dmt As DynMeas = CType(p.Controls.Find("DmtSensor" & id, True).Single(), DynMeas)
                Assert.Equal(id <= 6, dmt.Enabled)
                Assert.Equal(id <= 6, p.ChtKinetic.Series("SAW" & id).Enabled)
                If id <= 6 Then
                    Assert.InRange(dmt.Value, 20.0, 50.0)
                    Assert.Equal("°Celsius", dmt.ParameterUnit)
                Else
                    Assert.True(Double.IsNaN(dmt.Value))
                End If
            Next
            Assert.StartsWith("LAST MEASURE RECEIVED FROM SAW SENSOR 257 S00183", w.TslInfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ASensorsColourShowsOrHidesItsCurve()
        Using w As New Window("127.0.9.184", "1000001841")
            Dim p As HTRQuickViewSAW = w.Open(Of HTRQuickViewSAW)(w.RbbQuickViewSAW)
            Assert.True(Until(Function() p.Activated))
            Dim srs = p.ChtKinetic.Series("SAW2")
            Click(p.LblColorSensor2)
            Assert.False(srs.Enabled)
            Assert.Equal(Color.Transparent, p.LblColorSensor2.BackColor)
            Click(p.LblColorSensor2)
            Assert.True(srs.Enabled)
            Assert.Equal(srs.Color, p.LblColorSensor2.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub AfterTheSAWQuickViewAMessageBoxLeavesTheWindowUsable()
        Using w As New Window("127.0.9.188", "1000001881")
            Assert.True(Until(Function() w.Open(Of HTRQuickViewSAW)(w.RbbQuickViewSAW).Activated))
            Dim p As HTRSynt = w.Open(Of HTRSynt)(w.RbbSYNInstallation)
            Assert.True(Until(Function() p.DgvSAW.Rows.Count = 6))
            w.User.Answers(DialogResult.No)
            Click(p.ChkMeasurementMode)
            Assert.Equal({Texts.CMP_ICOM_MSG_MEASURE}, w.User.Boxes)
            Assert.True(w.Enabled AndAlso w.UscHtrFeatures.Enabled AndAlso p.ChkMeasurementMode.Enabled)
            ' The box took nothing from the sensors: the synthesis still lists the six configured ones.
            Assert.Equal(6, p.DgvSAW.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub AfterTheSAWQuickViewAndHomeAReopenedReaderListsItsSAWSensors()
        Using w As New Window("127.0.9.189", "1000001891")
            Assert.True(Until(Function() w.Open(Of HTRQuickViewSAW)(w.RbbQuickViewSAW).Activated))
            w.Pick()
            Dim p As PageConfigSAW = w.Open(Of PageConfigSAW)(w.RbbSAWConfig)
            Assert.True(Until(Function() p.Activated AndAlso p.UscSAWGroups.Enabled))
            Dim g As SensorGroup = CType(p.UscSAWGroups.Controls(SensorGroups.SAW_GROUP_PREFIX & 2), SensorGroup)
            Assert.Equal({"SAW 4", "SAW 5", "SAW 6"}, g.DgvSAW.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(g.ColSAWName.Index).Value)))
        End Using
    End Sub

    ''' <summary>
    ''' READER › COMMISSIONING › PDD: the base then the reference level of probe 1, so that the
    ''' quick view shows its antenna pair.
    ''' </summary>
    Private Shared Sub CalibrateProbe1(w_ As Window)
        Dim g As HTRInstPDD = w_.Open(Of HTRInstPDD)(w_.RbbPDDInstallation)
        Assert.True(Until(Function() g.Activated AndAlso g.LklProbeAnt1BaseLvl.Enabled))
        Click(g.LklProbeAnt1BaseLvl)
        Assert.True(Until(Function() g.LklProbeAnt1RefLvl.Enabled AndAlso Not g.UseWaitCursor))
        Click(g.LklProbeAnt1RefLvl)
        Assert.True(Until(Function() g.BtnProbeAnt1.Text.EndsWith(" CALIBRATED") AndAlso Not g.UseWaitCursor))
    End Sub

    <Fact>
    Public Sub ThePDDQuickViewShowsTheLiveDischargeOfTheCalibratedPairs()
        Using w As New Window("127.0.9.185", "1000001851")
            CalibrateProbe1(w)
            Dim p As HTRQuickViewPDD = w.Open(Of HTRQuickViewPDD)(w.RbbQuickViewPDD)
            Assert.True(Until(Function() p.Activated))
            Assert.Equal("PDD", w.Reader.HTRMode)
            Assert.True(Until(Function() w.TslInfo.Text.StartsWith("PDD MEASURE RECEIVED") AndAlso p.ChtKinetic.Series(0).Points.Count >= 2))
            ' Pair 1's Ratio and EPPC gauges and curves; pairs 2 and 3 are not calibrated.
            For Each dmt In {p.DmtAnt1LFBRatio, p.DmtAnt1MFBRatio, p.DmtAnt1HFBRatio, p.DmtAnt1LFBEPPC, p.DmtAnt1MFBEPPC, p.DmtAnt1HFBEPPC}
                Assert.InRange(dmt.Value, 0.1, 100.0)
            Next
            Assert.Equal({True, True, True, True, True, True, False, False}, p.ChtKinetic.Series.Take(8).Select(Function(s) s.Enabled))
            Dim dmts As DynMeas() = p.Controls.OfType(Of DynMeas).OrderBy(Function(d) d.Name).ToArray()
            Assert.Equal(18, dmts.Length)
            Assert.All(dmts, Sub(d) Assert.Equal(d.Name.StartsWith("DmtAnt1"), d.Enabled))
            Assert.All(dmts.Where(Function(d) Not d.Name.StartsWith("DmtAnt1")), Sub(d) Assert.True(Double.IsNaN(d.Value)))
            Assert.Matches("^PDD MEASURE RECEIVED: ANTENNA PAIR 1, CHANNEL [LMH]FB\.$", w.TslInfo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AChannelsColourShowsOrHidesItsCurves()
        Using w As New Window("127.0.9.186", "1000001861")
            CalibrateProbe1(w)
            Dim p As HTRQuickViewPDD = w.Open(Of HTRQuickViewPDD)(w.RbbQuickViewPDD)
            Assert.True(Until(Function() p.Activated AndAlso p.ChtKinetic.Series(2).Enabled))
            ' MFB of pair 1: its Ratio and EPPC curves.
            Click(p.LblColorMFB1)
            Assert.Equal({False, False}, {p.ChtKinetic.Series(2).Enabled, p.ChtKinetic.Series(3).Enabled})
            Assert.Equal(Color.Transparent, p.LblColorMFB1.BackColor)
            Click(p.LblColorMFB1)
            Assert.Equal({True, True}, {p.ChtKinetic.Series(2).Enabled, p.ChtKinetic.Series(3).Enabled})
            Assert.Equal(p.ChtKinetic.Series(2).Color, p.LblColorMFB1.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub TheWindowIsLockedWhileTheFirmwareIsUpdated()
        Dim enabled As Func(Of Window, Boolean()) = Function(w) {w.RbnMain.Enabled, w.UscHtrFeatures.Enabled, w.RbtHome.Enabled, w.RbtTransceiver.Enabled, w.RbtOptions.Enabled}
        Dim good As String = PageConfigHTRTests.FirmwareFile(256, "1.4.8", FireFly.CHKSUM_START_INDEX_PDD, FireFly.CHKSUM_TO_SEND_START_INDEX_PDD)
        ' The same firmware, with the checksum sent to the reader spoilt.
        Dim bytes As Byte() = File.ReadAllBytes(good)
        bytes(4 * 256 + FireFly.CHKSUM_TO_SEND_START_INDEX_PDD) = CByte(bytes(4 * 256 + FireFly.CHKSUM_TO_SEND_START_INDEX_PDD) Xor 1)
        Dim bad As String = good & ".bad"
        File.WriteAllBytes(bad, bytes)
        Using w As New Window("127.0.9.187", "1000001871")
            For Each fw In {good, bad}
                Dim p As PageConfigHTR = w.Open(Of PageConfigHTR)(w.RbbHTRConfig)
                Assert.True(Until(Function() p.Activated))
                Dim n As Integer = w.User.Boxes.Count
                w.User.Answers(fw)
                Click(p.LklUpdatePDDFW)
                Assert.True(Until(Function() Not w.RbnMain.Enabled))
                Assert.Equal({False, False, False, False, False}, enabled(w))
                Assert.True(Until(Function() w.User.Boxes.Count > n, 30))
                Assert.Equal({True, True, True, True, True}, enabled(w))
                Assert.Equal(If(fw Is good, Texts.CMP_CHTR_MSG_UPDATE_FW_PDD_DONE, Texts.CMP_CHTR_MSG_UPDATE_FW_PDD_FAIL), w.User.Boxes.Last())
                If fw Is good Then w.Pick()
            Next
        End Using
        File.Delete(good)
        File.Delete(bad)
    End Sub

End Class

