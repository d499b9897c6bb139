Imports System.IO
Imports System.Net
Imports System.Threading
Imports CommFireFly
Imports Core
Imports DB_GUI_SWG
Imports Reader
Imports SAWSensor

''' <summary>
''' Tests of the reader part (Reader) against the reader stand-in on loopback: the scan, the
''' opening of a reader, its publications and requests. Timers are stepped through
''' SyncManager.TimerTickLoop, as the main form's timer steps them.
''' </summary>
<Collection("DtsGUI")>
Public Class ReaderTests
    Implements IClassFixture(Of StandIn7)

    ''' <summary>The stand-in of these tests, on 127.0.9.7.</summary>
    Public Class StandIn7
        Inherits StandInProcess

        ''' <summary>
        ''' Visual Basic names are case-insensitive, so ADDRESS, SERIAL and NAME would clash with
        ''' the Address, Serial and Name members that StandInProcess exposes (bay8.Address is used
        ''' below); Shadows hides those members inside StandIn7, and the constants also serve as
        ''' KnownReader's defaults.
        ''' </summary>
        Public Shadows Const ADDRESS As String = "127.0.9.7"
        Public Shadows Const SERIAL As String = "1000009713"
        Public Shadows Const NAME As String = "Bay 7"

        Public Sub New()
            MyBase.New(ADDRESS, SERIAL, NAME)
        End Sub
    End Class

    ''' <summary>
    ''' Read only for DiscoveryPort; every other test reaches the reader through its constants.
    ''' </summary>
    Private ReadOnly StandIn As StandIn7

    Public Sub New(standIn_ As StandIn7)
        StandIn = standIn_
    End Sub

    ''' <summary>
    ''' The tests expect True as soon as cond_ holds and False once seconds_ run out, so a condition
    ''' that never holds makes a plain wait, and Assert.False(Until(...)) checks that something did
    ''' not happen within the time.
    ''' </summary>
    Private Shared Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Return StandInProcess.Until(cond_, seconds_)
    End Function

    ''' <summary>
    ''' The stand-in as a scan makes it known: an HTR02 with its serial number and address, a row
    ''' of the HTR table.
    ''' </summary>
    Private Shared Function KnownReader(Optional address_ As String = StandIn7.ADDRESS, Optional serial_ As String = StandIn7.SERIAL) As HTR02
        ' Purging first leaves this reader as the only HTR row, which later tests rely on when
        ' they call DSController.DtsGUI.HTR.Single().
        DSController.DtsGUI.PurgeAllHTRData()
        ' The state "DISCONNECTED" lets ConnectToEthernetSocket go ahead; the test at 168 shows
        ' that "CONNECTED" makes it refuse.
        Dim htr As New HTR02 With {.SNMain10Chars = serial_, .SNMain = 0, .IPAddress = address_,
                                   .SocketClientConnectState = "DISCONNECTED"}
        htr.AddToTable()
        Return htr
    End Function

    ''' <summary>The reader opened as a page opens it: connected, its SAW configuration loaded.</summary>
    Private Shared Function OpenReader(Optional address_ As String = StandIn7.ADDRESS, Optional serial_ As String = StandIn7.SERIAL) As HTR02
        Dim htr As HTR02 = KnownReader(address_, serial_)
        Dim loaded As Boolean
        ' The handler is attached before connecting, so an EvtSAWsLoaded raised during the connect
        ' is not missed.
        AddHandler htr.EvtSAWsLoaded, Sub(s, e) loaded = True
        ' The FireFly instances already in SyncManager.lstSync are recorded so the set difference
        ' after connecting is the link this connect made; Single fails if the connect added none
        ' or more than one.
        Dim before As FireFly() = SyncManager.lstSync.OfType(Of FireFly).ToArray()
        Assert.True(htr.ConnectToEthernetSocket())
        Links(htr) = SyncManager.lstSync.OfType(Of FireFly).Except(before).Single()
        Assert.True(Until(Function() loaded), "SAWs not loaded")
        Return htr
    End Function

    ''' <summary>The FireFly each opened reader made (it joins SyncManager's list).</summary>
    Private Shared ReadOnly Links As New Dictionary(Of HTR02, FireFly)

    ''' <summary>
    ''' Closes the connection and removes the reader's FireFly from SyncManager.lstSync, so later
    ''' ticks no longer step it and later before/after snapshots stay exact; Links(htr) throws for a
    ''' reader that no test entered there.
    ''' </summary>
    Private Shared Sub CloseReader(htr As HTR02)
        htr.CloseConnection()
        SyncManager.lstSync.Remove(Links(htr))
        Links.Remove(htr)
    End Sub

    ''' <summary>
    ''' Records every percentage BeginScan reports; the getter returns the last value, or 0 before
    ''' any was set.
    ''' </summary>
    Private Class Progress
        Implements IProgressBar
        Public ReadOnly Values As New List(Of Byte)
        Public Property PercentValue As Byte Implements IProgressBar.PercentValue
            Get
                Return Values.LastOrDefault()
            End Get
            Set(value As Byte)
                Values.Add(value)
            End Set
        End Property
    End Class

    <Fact>
    Public Sub ScanOnLoopbackAddsTheReaderThatAnswers()
        ' With the table empty, a count of 1 when the reader is found shows that its row was added
        ' before EvtHTRDiscovered was raised.
        DSController.DtsGUI.PurgeAllHTRData()
        Dim disc As New DiscoverProtocol, pgb As New Progress
        Dim found, finished As Integer
        Dim countWhenFound As Integer = -1
        AddHandler disc.EvtHTRDiscovered, Sub(s, e)
                                              found += 1
                                              countWhenFound = DSController.DtsGUI.HTR.Count
                                          End Sub
        AddHandler disc.EvtDiscoverFinished, Sub(s, e) finished += 1
        Dim discovering As Boolean = True
        Try
            disc.BeginScan(IPAddress.Parse("127.255.255.255"), StandIn.DiscoveryPort, pgb, discovering)
            Assert.True(discovering)
            ' The finished event is awaited for at most 10 seconds.
            Assert.True(Until(Function() finished > 0, 10))
        Finally
            ' In Finally, so the scanner is stopped and taken off SyncManager.lstSync even when an
            ' assertion fails; otherwise later timer ticks in other tests would keep stepping it.
            disc.StopSync()
            SyncManager.lstSync.Remove(disc)
        End Try

        ' The reader answers each of the repeated requests, and is added once.
        Assert.Equal(1, found)
        Assert.Equal(1, countWhenFound)
        ' The progress must end at 100, and comparing the values with their sorted copy checks
        ' that they never went down, e.g. 0, 40, 100 passes while 0, 60, 40, 100 fails.
        Assert.Equal(CByte(100), pgb.PercentValue)
        Assert.Equal(pgb.Values.OrderBy(Function(v) v), pgb.Values)
        Dim row = DSController.DtsGUI.HTR.Single(Function(r) r.SNMain10Chars = StandIn7.SERIAL)
        Dim htr As HTR02 = CType(row.BindObject, HTR02)
        ' The test expects SNMain 9713 from the ten-character serial "1000009713" that the reader
        ' answers with, although KnownReader is not used here and nothing set it beforehand.
        Assert.Equal(9713, htr.SNMain)
        Assert.Equal(StandIn7.ADDRESS, htr.IPAddress)
        Assert.Equal(StandIn7.NAME, htr.TransceiverName)
        Assert.Equal("HTR02-6AWS", htr.ProductString)
        Assert.Equal("001", htr.ModbusAddressString)
        Assert.Equal(PDDState.Alive, htr.PDDStatusEnm)
        Assert.Equal("3.1.0", row.FWVersion)
        ' A scan only lists the reader; it does not connect to it.
        Assert.Equal("DISCONNECTED", row.SocketClientConnectState)
        Assert.False(htr.AlreadyTaken)
    End Sub

    <Fact>
    Public Sub AScanStoppedByTheUserAddsNothing()
        DSController.DtsGUI.PurgeAllHTRData()
        Dim disc As New DiscoverProtocol
        Dim events As Integer
        AddHandler disc.EvtHTRDiscovered, Sub(s, e) events += 1
        AddHandler disc.EvtDiscoverFinished, Sub(s, e) events += 1
        Try
            disc.BeginScan(IPAddress.Parse("127.255.255.255"), StandIn.DiscoveryPort, New Progress, True)
            ' One tick lets the scan get going before StopSync, so the stop happens while the scan
            ' is running.
            SyncManager.TimerTickLoop()
            disc.StopSync()
            ' A one-second wait with a condition that never holds gives late answers time to
            ' arrive; neither a discovery nor a finished event may follow the stop.
            Until(Function() False, 1)
        Finally
            SyncManager.lstSync.Remove(disc)
        End Try
        Assert.Equal(0, events)
        Assert.Equal(0, DSController.DtsGUI.HTR.Count)
    End Sub

    <Fact>
    Public Sub OpeningTheReaderLoadsItsGroupsAndSAWSensors()
        Dim htr As HTR02 = OpenReader()
        Try
            Assert.True(htr.SAWLoaded)
            ' The dialog port is expected to be 5706 once the reader is open.
            Assert.Equal(5706, htr.FireflyDialogPort)
            ' The stand-in holds groups 1-2 and SAWs 1-6, configured.
            Dim group = DSController.DtsGUI.GROUP.FindByIDSN_HTR(2, htr.SNMain)
            Assert.True(group.Configured)
            Assert.Equal("Group 2", group.Name)
            ' Group 3 has a row for this reader but is expected to be unconfigured, like SAW 7
            ' below.
            Assert.False(DSController.DtsGUI.GROUP.FindByIDSN_HTR(3, htr.SNMain).Configured)
            Dim saw = DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(htr.SNMain, 6)
            Assert.True(saw.Configured)
            Assert.Equal("SAW 6", saw.SAWName)
            Assert.IsType(Of SAWSensor.SAWSensor)(saw.BindObject)
            Assert.False(DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(htr.SNMain, 7).Configured)

            ' A live link is kept; a reader that another program holds is not opened.
            Dim before As FireFly() = SyncManager.lstSync.OfType(Of FireFly).ToArray()
            ' Connecting a reader whose link is live still returns True but must not add a second
            ' FireFly.
            Assert.True(htr.ConnectToEthernetSocket())
            Assert.Empty(SyncManager.lstSync.OfType(Of FireFly).Except(before))
            ' A fresh HTR02 already marked "CONNECTED" at the same address is refused, and no link
            ' is made for it.
            Dim taken As New HTR02 With {.IPAddress = StandIn7.ADDRESS, .SocketClientConnectState = "CONNECTED"}
            Assert.False(taken.ConnectToEthernetSocket())
            Assert.Empty(SyncManager.lstSync.OfType(Of FireFly).Except(before))
        Finally
            CloseReader(htr)
        End Try
    End Sub

    <Fact>
    Public Sub AnOpenRaisesConnectedOnceAndReadsThePDDConfigurationOnce()
        ' KnownReader rather than OpenReader, because both handlers must be attached before the
        ' first connect.
        Dim htr As HTR02 = KnownReader()
        Dim connected, pddLoaded As Integer
        ' As the PDD pages do: the PDD configuration is read on each connected event.
        AddHandler htr.EvtConnected, Sub(s, e)
                                         connected += 1
                                         ' Calling BeginLoadPDDConfig from the handler means a
                                         ' duplicated EvtConnected would also double the PDD
                                         ' loads, which the final check would catch.
                                         htr.BeginLoadPDDConfig()
                                     End Sub
        AddHandler htr.EvtPDDConfigLoaded, Sub(s, e) pddLoaded += 1
        Dim before As FireFly() = SyncManager.lstSync.OfType(Of FireFly).ToArray()
        Assert.True(htr.ConnectToEthernetSocket())
        Links(htr) = SyncManager.lstSync.OfType(Of FireFly).Except(before).Single()
        Try
            Assert.True(Until(Function() htr.SAWLoaded AndAlso pddLoaded > 0))
            ' An extra two seconds give any second connected or loaded event time to show before
            ' the counts are compared.
            Until(Function() False, 2)
            Assert.Equal({1, 1}, {connected, pddLoaded})
        Finally
            CloseReader(htr)
        End Try
    End Sub

    <Fact>
    Public Sub AReaderClosedAfterItsLinkWasLostLoadsItsSensorsWhenOpenedAgain()
        Dim bay8 As New StandInProcess("127.0.9.8", "1000009813", "Bay 8")
        Dim htr As HTR02 = OpenReader(bay8.Address, bay8.Serial)
        Dim lost As Boolean
        ' The lost-link event comes from the FireFly recorded for this reader, not from the HTR02.
        AddHandler Links(htr).EvtConnectionLost, Sub(s, e) lost = True
        ' The reader goes off, and is closed before it comes back.
        bay8.Dispose()
        Assert.True(Until(Function() lost))
        ' The reader is closed while its process is gone, then a new process comes up with the
        ' same address, serial and name.
        CloseReader(htr)
        bay8 = New StandInProcess(bay8.Address, bay8.Serial, bay8.Name)
        Try
            Dim loaded As Boolean
            AddHandler htr.EvtSAWsLoaded, Sub(s, e) loaded = True
            Dim before As FireFly() = SyncManager.lstSync.OfType(Of FireFly).ToArray()
            ' The reopened reader must load its SAWs again; a reader that skipped the load after a
            ' lost link would leave loaded False and fail the wait.
            Assert.True(htr.ConnectToEthernetSocket())
            Links(htr) = SyncManager.lstSync.OfType(Of FireFly).Except(before).Single()
            Assert.True(Until(Function() loaded), "SAWs not loaded")
            ' Closed inside Try, so Finally only has to stop the second process.
            CloseReader(htr)
        Finally
            bay8.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PublicationsConfirmTheModeAndBringEnvironmentMeasures()
        Dim htr As HTR02 = OpenReader()
        Try
            Dim modeDone As Integer, env As EnvMeasEvtArgs = Nothing
            AddHandler htr.EvtAlgoModeChangeDone, Sub(s, e) modeDone += 1
            AddHandler htr.EvtENVMeasure, Sub(s, e) env = e
            ' The ENV_MEASURES count is noted first, because other tests may already have added
            ' measures to the shared table.
            Dim nbEnv As Integer = DSController.DtsGUI.ENV_MEASURES.Count

            ' SET Mode is only asked; the reader's PUB_HTR_MODE applies it. It then measures.
            htr.CurrentAlgoMode = AlgoMode.Measure
            Assert.Equal(0, modeDone)
            Assert.True(Until(Function() modeDone = 1 AndAlso env IsNot Nothing))
            Assert.Equal("Measure", htr.HTRMode)
            Assert.True(DSController.DtsGUI.HTR.Single().IsMeasuring)
            ' The measured temperature is only required to lie between -20 and 70.
            Assert.InRange(env.Measure.Temp, -20, 70)
            Assert.True(DSController.DtsGUI.ENV_MEASURES.Count > nbEnv)
        Finally
            CloseReader(htr)
        End Try
    End Sub

    <Fact>
    Public Sub CommittingTheSAWsReportsWhatTheReaderKept()
        Dim htr As HTR02 = OpenReader()
        Try
            Dim result As SAWCommitEvtArgs = Nothing
            AddHandler htr.EvtCommitSAW, Sub(s, e) result = e
            ' SAWs 1 and 3 are commissioned with PhaseOverride id + 1, so SAW 3 gets 4, which is
            ' the PhaseCommit checked after the commit.
            For Each id As Byte In {1, 3}
                Dim row = DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(htr.SNMain, id)
                row.Commissioned = True
                row.PhaseOverride = id + 1
            Next

            htr.SetCommissionnedSAW()
            Assert.True(Until(Function() result IsNot Nothing))
            Assert.True(result.Status)
            ' SAWCommitResult takes a result kind and a SAW id: commit done for SAW 3, uncommit
            ' done for SAW 2 and no commit failure for SAW 1 are expected.
            Assert.True(result.SAWCommitResult(SAWCommitIndex.SAW_COMMIT_DONE, 3))
            Assert.True(result.SAWCommitResult(SAWCommitIndex.SAW_UNCOMMIT_DONE, 2))
            Assert.False(result.SAWCommitResult(SAWCommitIndex.SAW_COMMIT_FAIL, 1))
            Dim saw3 = DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(htr.SNMain, 3)
            Assert.Equal(CByte(4), saw3.PhaseCommit)
            Assert.Equal(SAWSensor.SAWSensor.COMMIT_STATUS(1), saw3.CommitStatus)
        Finally
            CloseReader(htr)
        End Try
    End Sub

    <Fact>
    Public Sub TransmitPowerIsSetThenReadBack()
        Dim htr As HTR02 = OpenReader()
        Try
            Dim changes As Integer
            AddHandler htr.EvtTXPowerChanged, Sub(s, e) changes += 1
            ' Each set is answered by the reader and raises EvtTXPowerChanged, so the counter
            ' tracks the replies one by one.
            htr.PowerTX = -5
            Assert.True(Until(Function() changes = 1))
            Assert.Equal(-5.0F, htr.PowerTX)
            ' A value that is not a number asks the default power.
            htr.PowerTX = Single.NaN
            Assert.True(Until(Function() changes = 2))
            Assert.Equal(Reader.Reader.DEFAULT_POWER_TX, htr.PowerTX)
            ' An explicit read raises the event a third time and must return the same default.
            htr.GetPowerTX()
            Assert.True(Until(Function() changes = 3))
            Assert.Equal(Reader.Reader.DEFAULT_POWER_TX, htr.PowerTX)
        Finally
            CloseReader(htr)
        End Try
    End Sub

    <Fact>
    Public Sub AFocusMovedFromOneSAWToAnotherThenClearedGoesBackToInstall()
        Dim htr As HTR02 = OpenReader()
        Try
            htr.InitScanForInstall()
            Assert.True(Until(Function() htr.CurrentScanMode = SAWScanMode.INSTALL))
            ' Naming a SAW moves the scan from INSTALL to SetSAWPassThrough.
            htr.CurrentIDSAWScanned = 1
            Assert.True(Until(Function() htr.CurrentScanMode = SAWScanMode.SetSAWPassThrough))
            htr.CurrentIDSAWScanned = 2
            ' Moving the focus to SAW 2 keeps pass-through; Until must time out after two seconds
            ' with the mode unchanged.
            Assert.False(Until(Function() htr.CurrentScanMode <> SAWScanMode.SetSAWPassThrough, 2))
            ' An id of 0 clears the focus, and the mode is expected to return to INSTALL.
            htr.CurrentIDSAWScanned = 0
            Assert.True(Until(Function() htr.CurrentScanMode <> SAWScanMode.SetSAWPassThrough))
            Assert.Equal(SAWScanMode.INSTALL, htr.CurrentScanMode)
        Finally
            CloseReader(htr)
        End Try
    End Sub

    <Fact>
    Public Sub EthernetSettingsReadFromTheReaderFillItsRow()
        Dim htr As HTR02 = OpenReader()
        Try
            ' The mask stays empty until the settings are requested; opening a reader does not
            ' fetch them.
            Assert.Equal("", htr.IPNetworkMask)
            htr.GetEthernetSettings()
            Assert.True(Until(Function() htr.IPNetworkMask <> ""))
            ' The answer fills both the HTR02 and its table row, and EthernetSettings holds the
            ' gateway as an IPAddress.
            Assert.Equal("255.0.0.0", DSController.DtsGUI.HTR.Single().IPNetworkMask)
            Assert.Equal("127.0.0.1", htr.IPGateway)
            Assert.Equal(IPAddress.Parse("127.0.0.1"), htr.EthernetSettings.defaultGateway)
        Finally
            CloseReader(htr)
        End Try
    End Sub

    <Fact>
    Public Sub BatteryAndSDCardValuesAreDerivedFromTheAnswers()
        Dim htr As HTR02 = OpenReader()
        Try
            Dim battery, sd As Boolean
            AddHandler htr.EvtBatteryLevelReceived, Sub(s, e) battery = True
            AddHandler htr.EvtGetSDCardParams, Sub(s, e) sd = True
            htr.GetBatteryLevel()
            htr.GetSDCardParams()
            Assert.True(Until(Function() battery AndAlso sd))
            ' 3.0 V
            Assert.Equal(CByte(87), htr.BatteryPercent)
            ' The answer of 3.0 V is expected to give 87 percent and the FULL level.
            Assert.Equal(BatteryVoltageLevel.FULL, htr.BatteryStatus)
            ' 15558144 of which 12000000 free
            Assert.Equal(CByte(22), htr.SDCard.PercentOccupied)
            ' The 22 percent above follows from (15558144 − 12000000) / 15558144 ≈ 22.87 %, so the
            ' fraction is dropped rather than rounded; with 12000000 free the status is expected
            ' to be OK.
            Assert.Equal(CommFireFly.JSonSDStatus.SDCardStatus.OK, htr.SDCard.FreeSizeStatus)
            Assert.Equal("10.200.97.13", htr.DefaultIP)
        Finally
            CloseReader(htr)
        End Try
    End Sub

    ''' <summary>A task of the reader that takes longer than it may.</summary>
    Private Class SlowTask
        Inherits BaseHTRTask
        Public Sub New(htr_ As Reader.Reader)
            MyBase.New(htr_)
        End Sub
        ''' <summary>
        ''' The test relies on its 100 ms sleep after Start exceeding this limit.
        ''' </summary>
        Public Overrides ReadOnly Property DelayMax As Integer = 50
    End Class

    <Fact>
    Public Sub ATaskOutlivingItsDelayTimesOut()
        ' The task runs on a reader that is known but never connected.
        Dim task As New SlowTask(KnownReader())
        Dim results As New List(Of HTRTaskResult)
        AddHandler task.EvtHTRTaskResult, Sub(s, e) results.Add(e.Result)
        ' Adding the task to SyncManager.lstSync is what makes TimerTickLoop step it.
        SyncManager.lstSync.Add(task)
        Try
            ' A tick before Start must give no result: a task that has not started cannot time
            ' out.
            SyncManager.TimerTickLoop()
            Assert.Empty(results)
            task.Start()
            Thread.Sleep(100)
            ' After sleeping past DelayMax, a single tick must report exactly one TIMEOUT.
            SyncManager.TimerTickLoop()
            Assert.Equal(HTRTaskResult.TIMEOUT, results.Single())
        Finally
            SyncManager.lstSync.Remove(task)
        End Try
    End Sub

End Class
