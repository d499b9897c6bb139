Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.Web.Script.Serialization
Imports DB_GUI_SWG
Imports GUIComponents
Imports GUIController
Imports OnLine
Imports Reader

''' <summary>
''' Tests of the main window (GarraVel) with its HOME tab and its pages (GUIComponents' MainContent,
''' HTRDisc, HTRBasePage), used as a user uses them, under Xvfb: the window scans the loopback
''' network, where reader stand-ins answer, and opens them. Only the window's own timer steps the
''' communication.
''' </summary>
<Collection("DtsGUI")>
Public Class HomeTests
    Implements IClassFixture(Of HomeTests.StandIns)

    ''' <summary>Two stand-ins on one discovery port: Bay 12, idle, and Bay 13, measuring.</summary>
    Public Class StandIns
        Implements IDisposable

        ''' <summary>
        ''' Bay 12 keeps its own discovery port, and every scan in this class goes to that port,
        ''' because Run and LinkStates both use Bays.Idle.DiscoveryPort.
        ''' </summary>
        Public ReadOnly Idle As New StandInProcess("127.0.12.1", "1000001201", "Bay 12")
        ''' <summary>
        ''' Bay 13 answers on Bay 12's discovery port, so one broadcast scan reaches both readers
        ''' and the grid fills with two rows; it starts in the Measure mode.
        ''' </summary>
        Public ReadOnly Measuring As New StandInProcess("127.0.12.2", "1000001202", "Bay 13", "--mode Measure --discovery-port " & Idle.DiscoveryPort)

        ''' <summary>
        ''' xUnit builds this fixture once for the class, so both reader processes live across all
        ''' the tests and are only ended here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Idle.Dispose()
            Measuring.Dispose()
        End Sub
    End Class

    ''' <summary>The main window, scanning on the stand-ins' discovery port.</summary>
    Private Class HomeForm
        Inherits GarraVel.Program

        Public Sub New(port_ As Integer)
            ' intDiscoverPort is inherited from GarraVel.Program and is set before Show, so the
            ' first scan the window runs already targets the chosen port.
            intDiscoverPort = port_
        End Sub
    End Class

    Private ReadOnly Bays As StandIns

    ''' <summary>
    ''' xUnit passes in the shared fixture, so each test sees the same two readers and their open or
    ''' closed links.
    ''' </summary>
    Public Sub New(bays_ As StandIns)
        Bays = bays_
    End Sub

    ''' <summary>Lets the window run, its timer included, until cond_ holds; False after seconds_.</summary>
    Private Shared Function Pump(cond_ As Func(Of Boolean), Optional seconds_ As Double = 15) As Boolean
        ' The condition is tested before the deadline, so a condition that already holds returns
        ' True at once, even with a zero timeout.
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until cond_()
            If sw.Elapsed.TotalSeconds > seconds_ Then Return False
            ' DoEvents handles pending messages, including the ticks of the window's Windows Forms
            ' timer, so the window's communication only moves forward while this loop runs.
            Application.DoEvents()
            ' Polls about every 10 ms; with seconds_ = 1 the condition is checked roughly a
            ' hundred times before False is returned.
            Thread.Sleep(10)
        Loop
        Return True
    End Function

    Private Shared Function Descendants(ctl_ As Control) As IEnumerable(Of Control)
        ' Each child comes before its own descendants (depth first, pre-order); ctl_ itself is not
        ' in the result.
        Return ctl_.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    ''' <summary>Picks an entry of the network cards' box of HOME, as the user does.</summary>
    Private Shared Sub Choose(frm_ As HomeForm, item_ As RibbonItem)
        ' Single throws unless exactly one combo box under the ribbon holds item_, so the item
        ' must already be in the network cards' list.
        Dim box As ComboBox = Descendants(frm_.RbnMain).OfType(Of ComboBox).Single(Function(b) b.Items.Contains(item_))
        box.SelectedItem = item_
        ' Setting SelectedItem in code does not raise SelectionChangeCommitted, so the protected
        ' handler is called by reflection, as a user's pick would raise it.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs test_ on a new main window that shows HOME, with the loopback card chosen as the card
    ''' list would show it (Mono reports the loopback card's state as unknown), then closes it.
    ''' </summary>
    Private Sub Run(test_ As Action(Of HomeForm), Optional port_ As Integer = 0)
        ' The GUI dataset is shared; clearing it first keeps readers, groups and sensors from an
        ' earlier test out of the grid and the pages.
        DSController.DtsGUI.PurgeAllHTRData()
        ' A port_ of 0 means the fixture's port; only the Bay 14 test passes its own port.
        Dim frm As New HomeForm(If(port_ = 0, Bays.Idle.DiscoveryPort, port_))
        Try
            frm.Show()
            ' First throws if the machine has no loopback interface, which makes every test in the
            ' class fail here.
            Dim lo As NetworkInformation.NetworkInterface = NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().First(Function(n) n.NetworkInterfaceType = NetworkInformation.NetworkInterfaceType.Loopback)
            ' The card entry is built the way the ribbon's list shows one, with the interface name
            ' as text and its gateway in Tag, so Choose drives the same path as a real pick.
            Dim card As New RibbonLabel With {.Text = lo.Name, .Tag = New EthernetGateway(lo)}
            frm.RbcNetworkCards.DropDownItems.Add(card)
            Choose(frm, card)
            test_(frm)
        Finally
            ' A test may already have closed the window with its cross, so it is only closed when
            ' it is still alive.
            If Not frm.IsDisposed Then frm.Close()
            ' The stand-ins see the closed links before the next test scans.
            Pump(Function() LinkStates().All(Function(s) s = "DISCONNECTED"), 5)
        End Try
    End Sub

    ''' <summary>The link state each stand-in of the fixture gives in its answer to a scan.</summary>
    Private Function LinkStates() As String()
        Dim lst As New List(Of String)
        ' Port 0 lets the system pick a free local port; EnableBroadcast is needed to send to the
        ' loopback broadcast address below.
        Using udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0)) With {.EnableBroadcast = True}
            ' The request is the same discover command the window sends, so the readers answer
            ' exactly as they answer the window's scan.
            Dim request() As Byte = Encoding.ASCII.GetBytes(HTR02.ETHERNET_DISCOVER_COMMAND)
            udp.Send(request, request.Length, New IPEndPoint(IPAddress.Parse("127.255.255.255"), Bays.Idle.DiscoveryPort))
            ' The one-second timeout applies to each Receive, so a reader that does not answer
            ' ends the loop with a SocketException instead of blocking.
            udp.Client.ReceiveTimeout = 1000
            Try
                ' At most two answers are read, one for each of the fixture's readers; if fewer
                ' arrive, the timeout ends the loop and a shorter array is returned.
                Do While lst.Count < 2
                    Dim ipe As New IPEndPoint(IPAddress.Any, 0)
                    ' Each answer is JSON deserialized into an HTR02; only its link state, such as
                    ' CONNECTED or DISCONNECTED, is kept.
                    lst.Add(New JavaScriptSerializer().Deserialize(Of HTR02)(Encoding.UTF8.GetString(udp.Receive(ipe))).SocketClientConnectState)
                Loop
            Catch ex As SocketException
            End Try
        End Using
        Return lst.ToArray()
    End Function

    Private Shared Function Grid(frm_ As HomeForm) As DataGridView
        ' Find searches the whole control tree below the feature control, and Single throws unless
        ' exactly one grid has this name.
        Return CType(frm_.UscHtrFeatures.Controls.Find("DgvTransceivers", True).Single(), DataGridView)
    End Function

    ''' <summary>The grid's row of the reader named name_.</summary>
    Private Shared Function Row(frm_ As HomeForm, name_ As String) As DataGridViewRow
        ' The name must match exactly and be unique; for example, two rows named "Bay 12" would
        ' make Single throw.
        Return Grid(frm_).Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ColName").Value) = name_)
    End Function

    ''' <summary>Scans for readers and waits for the end of the scan.</summary>
    Private Shared Sub Scan(frm_ As HomeForm, Optional nbReaders_ As Integer = 2)
        ' The same button starts and stops a scan; the scan is over when its text is back to the
        ' begin label.
        frm_.RbbScanTransceivers.PerformClick()
        Assert.True(Pump(Function() frm_.RbbScanTransceivers.Text = Texts.SCT_PROG_LBL_BEGIN_SCAN))
        ' The default of 2 is the fixture's two readers; the Bay 14 test passes 1 because only
        ' that reader answers on its port.
        Assert.Equal(nbReaders_, Grid(frm_).Rows.Count)
    End Sub

    ''' <summary>Raises a mouse event of a control as the mouse does.</summary>
    Private Shared Sub Raise(ctl_ As Control, method_ As String, e_ As EventArgs)
        ' The protected handler is looked up on the control's runtime type, which also finds one
        ' inherited from a base control class.
        ctl_.GetType().GetMethod(method_, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl_, {e_})
    End Sub

    Private Shared Sub DoubleClick(frm_ As HomeForm, name_ As String)
        Dim dgv As DataGridView = Grid(frm_)
        Dim r As DataGridViewRow = Row(frm_, name_)
        ' The current cell is set first, so the window's selected reader is the one
        ' double-clicked, as a real first click would set it.
        dgv.CurrentCell = r.Cells("ColName")
        ' The arguments give the name column and the row, a point 5,5 inside the cell, and a left
        ' button with a click count of 2.
        Raise(dgv, "OnCellMouseDoubleClick", New DataGridViewCellMouseEventArgs(r.Cells("ColName").ColumnIndex, r.Index, 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)))
    End Sub

    ''' <summary>Scans, opens the reader named name_ and waits until its page has its sensors.</summary>
    Private Shared Function Open(frm_ As HomeForm, name_ As String, Optional nbReaders_ As Integer = 2) As HTRBasePage
        Scan(frm_, nbReaders_)
        DoubleClick(frm_, name_)
        ' The active page is read again on each call, because the double-click can replace the
        ' page while Pump runs.
        Dim page As Func(Of HTRBasePage) = Function() frm_.UscHtrFeatures.ActivePage
        ' The page is ready only once it has a reader and that reader's SAW sensors are loaded;
        ' this fails after Pump's 15 seconds.
        Assert.True(Pump(Function() page() IsNot Nothing AndAlso page().HTR IsNot Nothing AndAlso page().HTR.SAWLoaded))
        Return page()
    End Function

    <Fact>
    Public Sub ScanForCardsListsEachNetworkOnceAndTheCardChosenIsScanned()
        Run(Sub(frm)
                frm.RbbScanNetworkCards.PerformClick()
                Dim cards As List(Of RibbonItem) = frm.RbcNetworkCards.DropDownItems.ToList()
                ' The count of distinct broadcast addresses equals the count of entries only when
                ' no network is listed twice.
                Assert.Equal(cards.Count, cards.Select(Function(c) CType(c.Tag, EthernetGateway).BroadcastAddress).Distinct().Count())
                For Each card As RibbonItem In cards
                    Choose(frm, card)
                    Dim gateway As EthernetGateway = CType(card.Tag, EthernetGateway)
                    ' Assert.Same checks that picking a card hands its own gateway instance to the
                    ' online system, not a copy.
                    Assert.Same(gateway, OnlineSystem.OnlineSystemObject.EthernetGatewayObject)
                    Assert.Equal(Texts.SCT_PROG_RBLNETWORK & gateway.BroadcastAddress, frm.RblNetworkCardBroadcastAddress.Text)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub AScanListsTheReadersThatAnswerWithItsProgress()
        Run(Sub(frm)
                frm.RbbScanTransceivers.PerformClick()
                ' The button flips to its stop label at once, and the networks panel is disabled
                ' so the card cannot change during a scan.
                Assert.Equal(Texts.SCT_PROG_LBL_STOP_SCAN, frm.RbbScanTransceivers.Text)
                Assert.False(frm.RbpNetworks.Enabled)
                Assert.True(Pump(Function() Grid(frm).Rows.Count = 2))
                ' While it scans, the status bar counts the readers and shows the progress.
                Assert.Equal((Texts.SCT_PROG_MSG_SCANNING_TRANSCEIVERS & " 2 found.").ToUpper(), frm.TslInfo.Text)
                Assert.True(frm.TspMain.Visible)
                Dim progress As Integer = frm.TspMain.Value
                ' The first reading is taken while the scan runs, so this proves the progress bar
                ' keeps moving forward.
                Assert.True(Pump(Function() frm.TspMain.Value > progress))

                Assert.True(Pump(Function() frm.RbbScanTransceivers.Text = Texts.SCT_PROG_LBL_BEGIN_SCAN))
                ' The end message uses the plural here, "2 READERS FOUND.", while a scan with no
                ' result gives "0 READER FOUND.".
                Assert.Equal("2 READERS FOUND.", frm.TslInfo.Text)
                Assert.False(frm.TspMain.Visible)
                Assert.True(frm.RbpNetworks.Enabled)
                Dim r As DataGridViewRow = Row(frm, "Bay 12")
                Assert.Contains("1000001201", CStr(r.Cells("ColSN").Value))
                Assert.Contains("127.0.12.1", CStr(r.Cells("ColAdd").Value))
                Assert.Equal("Idle", CStr(r.Cells("ColMode").Value))
                Assert.Equal("Measure", CStr(Row(frm, "Bay 13").Cells("ColMode").Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub AScanStoppedAtOnceFindsNothing()
        Run(Sub(frm)
                ' Scan, then Stop before the first request goes out.
                frm.RbbScanTransceivers.PerformClick()
                ' No messages are pumped between the two clicks, so no timer tick can send a
                ' request before the scan is stopped.
                frm.RbbScanTransceivers.PerformClick()
                Assert.Equal(Texts.SCT_PROG_LBL_BEGIN_SCAN, frm.RbbScanTransceivers.Text)
                ' Pump returning False after one second shows that no row appeared while the timer
                ' kept running.
                Assert.False(Pump(Function() Grid(frm).Rows.Count > 0, 1))
                Assert.Equal("0 READER FOUND.", frm.TslInfo.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScanningWithoutACardWarnsAndDoesNotScan()
        Run(Sub(frm)
                ' Scanning first fills the grid, so the last assertion shows that the refused scan
                ' leaves the earlier result in place.
                Scan(frm)
                ' No card is chosen, as on a computer without an Ethernet card.
                OnlineSystem.OnlineSystemObject.EthernetGatewayObject = Nothing
                ' UserAtScreen captures the message boxes shown while it is in use, and Boxes
                ' lists their texts in order.
                Using boxes As New PageConfigHTRTests.UserAtScreen()
                    frm.RbbScanTransceivers.PerformClick()
                    Assert.Equal({Texts.SCT_PROG_MSG_NO_GATEWAY}, boxes.Boxes)
                End Using
                Assert.Equal(Texts.SCT_PROG_LBL_BEGIN_SCAN, frm.RbbScanTransceivers.Text)
                Assert.Equal(2, Grid(frm).Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShowOnlyAvailableHidesTheReadersThatAreInUse()
        ' Another program holds Bay 13.
        Run(Sub(frm)
                ' An outside TCP connection to the reader's port 5706 takes its link; the scan
                ' answers are polled until one reports CONNECTED, before the window scans.
                Using other As New TcpClient(Bays.Measuring.Address, 5706)
                    Assert.True(Pump(Function() LinkStates().Contains("CONNECTED"), 5))
                    Scan(frm)
                    Assert.Equal("NOT AVAILABLE", CStr(Row(frm, "Bay 13").Cells("ColLink").Value))
                    ' Checking the filter only hides the busy row, and unchecking it restores the
                    ' row without a new scan.
                    frm.RbcShowAvailableTransceivers.Checked = True
                    Assert.Equal({"Bay 12"}, Grid(frm).Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ColName").Value)))
                    frm.RbcShowAvailableTransceivers.Checked = False
                    Assert.Equal(2, Grid(frm).Rows.Count)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub AReaderThatAnotherProgramHoldsIsNotOpened()
        Run(Sub(frm)
                Using other As New TcpClient(Bays.Idle.Address, 5706)
                    Assert.True(Pump(Function() LinkStates().Contains("CONNECTED"), 5))
                    Scan(frm)
                    Using boxes As New PageConfigHTRTests.UserAtScreen()
                        DoubleClick(frm, "Bay 12")
                        Assert.Equal({Texts.MSG_HTR_SOCKET_NOT_AVAILABLE}, boxes.Boxes)
                    End Using
                    Assert.True(frm.UscHtrFeatures.DiscPageActive)
                    ' The configuration page gets no reader, because the open was refused before
                    ' any link was made.
                    Assert.Null(frm.UscHtrFeatures.UscConfigHTR.HTR)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAReaderEnablesWhatItsStateAllows()
        Run(Sub(frm)
                Scan(frm)
                ' Bay 13 measures, so only the synthesis button is enabled; Bay 12 is idle, so
                ' every button is enabled.
                Grid(frm).CurrentCell = Row(frm, "Bay 13").Cells("ColName")
                Assert.Equal({False, False, False, True, False},
                             {frm.RbpConfiguration.Enabled, frm.RbbSAWInstallation.Enabled, frm.RbpMeasurements.Enabled, frm.RbbSYNInstallation.Enabled, frm.RbbPDDInstallation.Enabled})
                Grid(frm).CurrentCell = Row(frm, "Bay 12").Cells("ColName")
                Assert.Equal({True, True, True, True, True},
                             {frm.RbpConfiguration.Enabled, frm.RbbSAWInstallation.Enabled, frm.RbpMeasurements.Enabled, frm.RbbSYNInstallation.Enabled, frm.RbbPDDInstallation.Enabled})
            End Sub)
    End Sub

    <Fact>
    Public Sub OpeningAReaderShowsItsConfigurationPage()
        Run(Sub(frm)
                Dim page As HTRBasePage = Open(frm, "Bay 12")
                Assert.IsType(Of PageConfigHTR)(page)
                Assert.True(page.Activated)
                Assert.Same(frm.RbtTransceiver, frm.RbnMain.ActiveTab)
                Assert.Equal("Bay 12", page.Controls.Find("TxtHTRName", True).Single().Text)
                Assert.Equal("HTR02-6AWS 1000001201 CONNECTED.", frm.TslInfo.Text)
                ' Its groups and SAW sensors are loaded; the page does not change its mode.
                Assert.True(page.HTR.SAWLoaded)
                ' Group 2 of the reader keyed by its main serial number must already be in the
                ' shared dataset, named as the reader gave it.
                Assert.Equal("Group 2", DSController.DtsGUI.GROUP.FindByIDSN_HTR(2, page.HTR.SNMain).Name)
                Assert.Equal("Idle", page.HTR.HTRMode)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpeningAMeasuringReaderShowsTheSynthesis()
        Run(Sub(frm)
                Dim page As HTRBasePage = Open(frm, "Bay 13")
                Assert.IsType(Of HTRSynt)(page)
                ' It lists the reader's SAW sensors.
                Assert.True(Pump(Function() CType(page.Controls.Find("DgvSAW", True).Single(), DataGridView).Rows.Count > 0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ThePagesThatNeedAModeSwitchTheReaderAndUnsavedEditsAreAskedFirst()
        Run(Sub(frm)
                ' The reader object is kept because the active page changes later and its mode is
                ' checked at the end.
                Dim htr As HTR02 = Open(frm, "Bay 12").HTR
                Assert.True(frm.UscHtrFeatures.ActivePage.Activated)
                frm.RbbSAWConfig.PerformClick()
                Assert.True(Pump(Function() TypeOf frm.UscHtrFeatures.ActivePage Is PageConfigSAW AndAlso frm.UscHtrFeatures.ActivePage.Activated))
                Dim group As DS_GUI_SWG.GROUPRow = DSController.DtsGUI.GROUP.FindByIDSN_HTR(1, htr.SNMain)
                ' The edit goes to the shared dataset row, so leaving the page with Yes must put
                ' back the reader's own "Group 1".
                group.Name = "Bay 12 busbar"

                ' No: the page stays, with the edit.
                Using boxes As New PageConfigHTRTests.UserAtScreen(DialogResult.No)
                    frm.RbbHTRConfig.PerformClick()
                    Assert.Equal({Texts.CMP_CSAW_MSG_CONFIG_NOT_SAVED}, boxes.Boxes)
                End Using
                Assert.IsType(Of PageConfigSAW)(frm.UscHtrFeatures.ActivePage)
                Assert.Equal("Bay 12 busbar", group.Name)
                ' Yes: the edit is dropped and the page left.
                Using boxes As New PageConfigHTRTests.UserAtScreen(DialogResult.Yes)
                    frm.RbbHTRConfig.PerformClick()
                End Using
                Assert.IsType(Of PageConfigHTR)(frm.UscHtrFeatures.ActivePage)
                Assert.Equal("Group 1", group.Name)

                ' SAW commissioning puts the reader in Install mode before it is ready.
                frm.RbbSAWInstallation.PerformClick()
                Assert.IsType(Of HTRInstSAW)(frm.UscHtrFeatures.ActivePage)
                Assert.True(Pump(Function() frm.UscHtrFeatures.ActivePage.Activated))
                Assert.Equal("Install", htr.HTRMode)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheWindowsTimerStepsTheScan()
        Run(Sub(frm)
                ' With the timer stopped, the scan starts but makes no progress, even though Pump
                ' keeps processing messages.
                frm.TimerGeneral.Stop()
                frm.RbbScanTransceivers.PerformClick()
                Assert.False(Pump(Function() Grid(frm).Rows.Count > 0, 1))
                ' Restarting the timer lets the same scan run to its end, which shows that the
                ' timer alone steps it.
                frm.TimerGeneral.Start()
                Assert.True(Pump(Function() frm.RbbScanTransceivers.Text = Texts.SCT_PROG_LBL_BEGIN_SCAN))
                Assert.Equal(2, Grid(frm).Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheTitleMovesTheWindowAndTheCrossClosesItAndTheReader()
        Run(Sub(frm)
                Dim title As Label = frm.LblProgramTitle
                Dim start As Point = frm.Location
                ' The drag from (300, 200) to (200, 190) on the screen.
                Cursor.Position = New Point(300, 200)
                Raise(title, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 600, 10, 0))
                Cursor.Position = New Point(200, 190)
                Raise(title, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 500, 0, 0))
                Raise(title, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 500, 0, 0))
                ' Both the screen cursor and the events' local points move by (-100, -10), so the
                ' window is expected at the start point plus that offset.
                Assert.Equal(New Point(start.X - 100, start.Y - 10), frm.Location)

                Open(frm, "Bay 12")
                ' A right click on the cross is ignored; only the left click below closes the
                ' window.
                Raise(frm.LblQuit, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                Assert.False(frm.IsDisposed)
                Raise(frm.LblQuit, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                Assert.True(frm.IsDisposed)
                ' Closing the window also closes its link, so every reader reports DISCONNECTED in
                ' its scan answer.
                Assert.True(Pump(Function() LinkStates().All(Function(s) s = "DISCONNECTED"), 5))
            End Sub)
    End Sub

    <Fact>
    Public Sub ThePagesStatusShowsInTheStatusBar()
        Run(Sub(frm)
                Dim page As PageConfigHTR = frm.UscHtrFeatures.UscConfigHTR
                ' The text is shown upper-cased, white on a red background, with the progress bar
                ' at 50.
                page.SetCommStatus("Saving", Color.Red, Nothing, 50)
                Assert.Equal({"SAVING", "White", "Red"}, {frm.TslInfo.Text, frm.TslInfo.ForeColor.Name, frm.TslInfo.BackColor.Name})
                Assert.True(frm.TspMain.Visible)
                Assert.Equal(50, frm.TspMain.Value)
                ' Without a progress value the bar is hidden, and white leaves the label white on
                ' a transparent background.
                page.SetCommStatus("Saved", Color.White, Nothing)
                Assert.Equal({"SAVED", "White", "Transparent"}, {frm.TslInfo.Text, frm.TslInfo.ForeColor.Name, frm.TslInfo.BackColor.Name})
                Assert.False(frm.TspMain.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheOpenReaderAndItsEnvironmentShowInTheReaderTab()
        Run(Sub(frm)
                Open(frm, "Bay 13")
                Assert.Equal({"HTR02-6AWS", "1000001202", "Bay 13"}, {frm.RblConnectedHTRProduct.Text, frm.RblConnectedHTRSN.Text, frm.RblConnectedHTRName.Text})
                ' The environment labels show "---" until the first values arrive from the reader.
                Assert.True(Pump(Function() Not frm.RblAmbientTemp.Text.Contains("---")))
                Assert.Matches("^Temperature: -?\d+°Celsius$", frm.RblAmbientTemp.Text)
                Assert.Matches("^Humidity: \d+%$", frm.RblHumidity.Text)
                Assert.Matches("^Dew point: -?\d+°Celsius$", frm.RblDewPoint.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub BackToHomeEndsTheSession()
        Run(Sub(frm)
                Open(frm, "Bay 12")
                ' Going back to HOME closes the session: the discovery page returns with an empty
                ' grid, and the status and reader labels are reset.
                frm.RbnMain.ActiveTab = frm.RbtHome
                Assert.True(frm.UscHtrFeatures.DiscPageActive)
                Assert.Equal(0, Grid(frm).Rows.Count)
                Assert.Equal({"READY", "None", "Temperature: ---"}, {frm.TslInfo.Text, frm.RblConnectedHTRSN.Text, frm.RblAmbientTemp.Text})
                Assert.True(Pump(Function() LinkStates().All(Function(s) s = "DISCONNECTED"), 5))
            End Sub)
    End Sub

    <Fact>
    Public Sub AReaderThatRefusesAModeOrDisconnectsBringsHomeBack()
        ' Bay 14 cannot enter the Install mode of SAW commissioning.
        Dim bay14 As New StandInProcess("127.0.12.3", "1000001203", "Bay 14", "--refuse-modes Install")
        ' Tracks whether the test still has to end the process; it is set to False once the test
        ' has ended it.
        Dim running As Boolean = True
        Try
            Run(Sub(frm)
                    Open(frm, "Bay 14", 1)
                    frm.RbbSAWInstallation.PerformClick()
                    ' When the reader refuses the Install mode, the window drops back to the
                    ' discovery page and the HOME tab.
                    Assert.True(Pump(Function() frm.UscHtrFeatures.DiscPageActive))
                    Assert.Same(frm.RbtHome, frm.RbnMain.ActiveTab)

                    ' The reader goes off while its page shows.
                    Open(frm, "Bay 14", 1)
                    ' The process is ended while the reader's page shows; the window only notices
                    ' the loss through its timer, so up to 60 seconds are allowed.
                    bay14.Dispose()
                    running = False
                    Assert.True(Pump(Function() frm.UscHtrFeatures.DiscPageActive, 60))
                    Assert.Same(frm.RbtHome, frm.RbnMain.ActiveTab)
                    Assert.Equal("None", frm.RblConnectedHTRSN.Text)
                End Sub, bay14.DiscoveryPort)
        Finally
            ' Ends the process only when the test stopped before disposing of it itself.
            If running Then bay14.Dispose()
        End Try
    End Sub

End Class
