Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Security.Cryptography
Imports System.Text
Imports CommFireFly
Imports Core
Imports DB_GUI_SWG
Imports GUIComponents
Imports GUIController
Imports Reader

''' <summary>
''' The reader configuration page (READER › CONFIGURATION › Reader), one test per job, against the
''' reader stand-in on 127.0.9.13. The reader is found by a scan and the page opens it as the main
''' window does (InitHTR); the user clicks the page's controls and answers its message boxes and
''' file dialogs. What reached the reader is seen as the user sees it: by a new scan, or on the page.
''' </summary>
<Collection("DtsGUI")>
Public Class PageConfigHTRTests
    Implements IClassFixture(Of PageConfigHTRTests.StandIn13), IDisposable

    ''' <summary>The stand-in of these tests, on 127.0.9.13.</summary>
    Public Class StandIn13
        Inherits StandInProcess

        Public Shadows Const ADDRESS As String = "127.0.9.13"
        Public Shadows Const SERIAL As String = "1000001313"

        Public Sub New()
            MyBase.New(ADDRESS, SERIAL, "Bay 13")
        End Sub
    End Class

    ''' <summary>The page, with what the test reaches of it.</summary>
    Public Class ConfigPage
        Inherits PageConfigHTR

        Public Function Open(htr_ As HTR02) As Boolean
            Return InitHTR(htr_)
        End Function

        Public Function Ctl(name_ As String) As Control
            Return Controls.Find(name_, True).Single()
        End Function

        ''' <summary>A click of the user on a link: its Click and LinkClicked events.</summary>
        Public Sub Click(name_ As String)
            Dim lkl As LinkLabel = CType(Ctl(name_), LinkLabel)
            Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            GetType(Control).GetMethod("OnClick", flags).Invoke(lkl, {EventArgs.Empty})
            GetType(LinkLabel).GetMethod("OnLinkClicked", flags).Invoke(lkl, {New LinkLabelLinkClickedEventArgs(lkl.Links(0))})
        End Sub

        ''' <summary>The user types text_ in a box, then presses key_ there.</summary>
        Public Sub Type(name_ As String, text_ As String, key_ As Keys)
            Ctl(name_).Text = text_
            GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(name_), {New KeyEventArgs(key_)})
        End Sub
    End Class

    ''' <summary>
    ''' The user at the screen: answers each message box and file dialog as it opens, from the
    ''' answers given in turn (a DialogResult for a box, a file name to type in a file dialog; a box
    ''' left without an answer gets OK), and keeps the text of each box.
    ''' </summary>
    Friend Class UserAtScreen
        Implements IDisposable

        Public ReadOnly Boxes As New List(Of String)
        Private ReadOnly queAnswers As New Queue(Of Object)
        Private WithEvents tmr As New Timer With {.Interval = 50, .Enabled = True}

        Public Sub New(ParamArray answers_ As Object())
            Answers(answers_)
        End Sub

        Public Sub Answers(ParamArray answers_ As Object())
            Array.ForEach(answers_, AddressOf queAnswers.Enqueue)
        End Sub

        Private Shared Function All(ctl_ As Control) As IEnumerable(Of Control)
            Return ctl_.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
        End Function

        Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
            For Each frm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                Dim answer As Object = If(queAnswers.Count > 0, queAnswers.Dequeue(), DialogResult.OK)
                ' Mono's message box keeps its text there; a file dialog has none.
                Dim fld As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If fld IsNot Nothing Then
                    Boxes.Add(CStr(fld.GetValue(frm)))
                    frm.DialogResult = CType(answer, DialogResult)
                Else
                    All(frm).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = CStr(answer)
                    All(frm).OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            tmr.Dispose()
        End Sub
    End Class

    Private ReadOnly StandIn As StandIn13
    Private ReadOnly frm As New Form With {.Width = 1300, .Height = 760}
    Private ReadOnly page As New ConfigPage With {.Dock = DockStyle.Fill}
    Private ReadOnly user As New UserAtScreen
    Private ReadOnly lstLinks As FireFly() = SyncManager.lstSync.OfType(Of FireFly).ToArray()
    Private intHome As Integer

    Public Sub New(standIn_ As StandIn13)
        StandIn = standIn_
        frm.Controls.Add(page)
        frm.Show()
        AddHandler page.EvtComeBack, Sub(s, e) intHome += 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        page.CloseHTR()
        SyncManager.lstSync.Remove(page)
        For Each ff In SyncManager.lstSync.OfType(Of FireFly).Except(lstLinks).ToList()
            SyncManager.lstSync.Remove(ff)
        Next
        user.Dispose()
        frm.Dispose()
    End Sub

    Private Shared Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Return StandInProcess.Until(cond_, seconds_)
    End Function

    ''' <summary>HOME › "Scan for readers": the stand-in as the scan lists it.</summary>
    Private Function Scan() As HTR02
        DSController.DtsGUI.PurgeAllHTRData()
        Dim disc As New DiscoverProtocol
        Dim finished As Boolean
        AddHandler disc.EvtDiscoverFinished, Sub(s, e) finished = True
        Try
            disc.BeginScan(IPAddress.Parse("127.255.255.255"), StandIn.DiscoveryPort, Nothing, True)
            Assert.True(Until(Function() finished, 10))
        Finally
            disc.StopSync()
            SyncManager.lstSync.Remove(disc)
        End Try
        Return CType(DSController.DtsGUI.HTR.Single(Function(r) r.SNMain10Chars = StandIn13.SERIAL).BindObject, HTR02)
    End Function

    ''' <summary>READER › CONFIGURATION › Reader: the reader found by a scan, opened by the page.</summary>
    Private Function Open(Optional pddStatus_ As String = Nothing) As HTR02
        ' The user comes back HOME first, which closes the page.
        page.CloseHTR()
        Dim htr As HTR02 = Scan()
        If pddStatus_ IsNot Nothing Then htr.PDDStatus = pddStatus_
        Assert.True(page.Open(htr))
        Assert.True(Until(Function() page.Activated AndAlso page.LblBatteryStatistics.Text.Contains("V /")), "the page did not load")
        Return htr
    End Function

    <Fact>
    Public Sub ThePageShowsTheReaderAsTheScanFoundIt()
        Dim htr As HTR02 = Open()
        Dim row = DSController.DtsGUI.HTR.Single()
        Assert.Equal("HTR02-6AWS " & StandIn13.SERIAL, page.LblHTRProductAndSN.Text)
        Assert.Equal("Main firmware v" & row.FWVersion, page.LblMainBoardFW.Text)
        Assert.Equal("PDD firmware v" & row.FWVersionPDD, page.LblPDDBoardFW.Text)
        Assert.Equal(row.TransceiverName, page.Ctl("TxtHTRName").Text)
        Assert.Equal({row.ModbusNetworkAddress.ToString(), row.ModbusNetworkBaudrate, StrConv(row.ModbusNetworkParity, VbStrConv.ProperCase), row.StopBit.ToString()},
                     {page.CboRS485AddressHTR.Text, page.CboRS485BaudRateHTR.Text, page.CboRS485ParityHTR.Text, page.CboRS485StopBitsHTR.Text})
        Assert.Equal({htr.IPAddress, "255.0.0.0", "127.0.0.1"}, {page.TxtIPAddressHTR.Text, page.TxtIPSubnetMaskHTR.Text, page.TxtIPDefaultGatewayHTR.Text})
        Assert.True(page.Ctl("LklUpdatePDDFW").Visible)
        ' A reader without PDD board.
        Open("None")
        Assert.Equal("No partial discharge detection", page.LblPDDBoardFW.Text)
        Assert.False(page.Ctl("LklUpdatePDDFW").Visible)
        Assert.Empty(user.Boxes)
    End Sub

    <Fact>
    Public Sub TheNameIsSentOnEnter()
        Dim htr As HTR02 = Open()
        page.Type("TxtHTRName", "Bay 13 renamed", Keys.D)
        Assert.False(Until(Function() htr.TransceiverName = "Bay 13 renamed", 1))
        page.Type("TxtHTRName", "Bay 13 renamed", Keys.Enter)
        Assert.True(Until(Function() htr.TransceiverName = "Bay 13 renamed"))
        ' A name longer than 30 characters is cut.
        page.Type("TxtHTRName", "Bay 13, cubicle 4, left-hand side", Keys.Enter)
        Assert.True(Until(Function() htr.TransceiverName.StartsWith("Bay 13, c")))
        page.CloseHTR()
        Assert.Equal("Bay 13, cubicle 4, left-hand s", Scan().TransceiverName)
    End Sub

    <Fact>
    Public Sub AReaderClockOnAnotherDayIsOfferedToBeSet()
        Dim htr As HTR02 = Open()
        ' The clock shown ticks from the reader's time.
        Assert.True(Until(Function() page.LblCurDateTimeValue.Text.StartsWith(Now.ToString("MM'/'dd'/'yy"))))
        Assert.Empty(user.Boxes)
        ' The reader is put a day back; opened again, it offers to set it to now: No, then Yes.
        CType(page.Ctl("DateTimeToSet"), DateTimePicker).Value = Now.AddDays(-1)
        Until(Function() False, 1)
        Dim yesterday As String = Now.AddDays(-1).ToString("MM'/'dd'/'yy")
        user.Answers(DialogResult.No)
        Open()
        Assert.True(Until(Function() user.Boxes.Count = 1 AndAlso page.LblCurDateTimeValue.Text.StartsWith(yesterday)))
        Assert.Contains(yesterday, user.Boxes(0))
        user.Answers(DialogResult.Yes)
        htr = Open()
        Assert.True(Until(Function() user.Boxes.Count = 2 AndAlso page.LblCurDateTimeValue.Text.StartsWith(Now.ToString("MM'/'dd'/'yy"))))
        ' The reader's clock, read again, is on today: no more offer.
        Dim read As Boolean
        AddHandler htr.EvtDateReceived, Sub(o, e) read = True
        htr.GetDate()
        Assert.True(Until(Function() read))
        Assert.Equal(Today, htr.UTCDateTime.Date)
        Assert.Equal(2, user.Boxes.Count)
    End Sub

    <Fact>
    Public Sub TheDateTimePickedIsSent()
        Dim htr As HTR02 = Open()
        Dim dte As Date = Today.AddSeconds(5)
        CType(page.Ctl("DateTimeToSet"), DateTimePicker).Value = dte
        Assert.True(Until(Function() page.LblCurDateTimeValue.Text.StartsWith(dte.ToString("MM'/'dd'/'yy HH':'mm"))))
        htr.UTCDateTime = Nothing
        htr.GetDate()
        Assert.True(Until(Function() htr.UTCDateTime <> Nothing))
        Assert.InRange(htr.UTCDateTime, dte, dte.AddSeconds(30))
        Assert.Empty(user.Boxes)
        htr.SetDate(Now)
    End Sub

    <Fact>
    Public Sub TheTemperatureUnitIsSwitchedOnceConfirmed()
        Dim htr As HTR02 = Open()
        Assert.True(page.Ctl("RbtCelsius").Enabled)
        Assert.True(CType(page.Ctl("RbtCelsius"), RadioButton).Checked)
        ' No puts the unit back; Yes sends it, and the reader then speaks in that unit.
        user.Answers(DialogResult.No)
        CType(page.Ctl("RbtFahrenheit"), RadioButton).PerformClick()
        Assert.Single(user.Boxes)
        Assert.True(CType(page.Ctl("RbtCelsius"), RadioButton).Checked)
        user.Answers(DialogResult.Yes)
        CType(page.Ctl("RbtFahrenheit"), RadioButton).PerformClick()
        Assert.Equal(2, user.Boxes.Count)
        Assert.True(Until(Function() htr.TempUnitEnm = TemperatureUnitManager.TypeTempUnit.Fahrenheit))
        page.CloseHTR()
        Assert.Equal(TemperatureUnitManager.TypeTempUnit.Fahrenheit, Scan().TempUnitEnm)
        htr = Open()
        Assert.True(CType(page.Ctl("RbtFahrenheit"), RadioButton).Checked)
        user.Answers(DialogResult.Yes)
        CType(page.Ctl("RbtCelsius"), RadioButton).PerformClick()
        Assert.True(Until(Function() htr.TempUnitEnm = TemperatureUnitManager.TypeTempUnit.Celsius))
    End Sub

    <Fact>
    Public Sub TheSDCardUsageIsShown()
        Open()
        Assert.True(Until(Function() page.LblSDCardStatistics.Text.Contains("free")))
        Assert.Equal("µSD card: 11 GB free of 15 GB", page.LblSDCardStatistics.Text.Trim())
        Assert.Equal(CByte(22), page.PrbSDCardSizeHTR.PercentValue)
    End Sub

    <Fact>
    Public Sub TheBatteryHealthIsShown()
        Open()
        Assert.Equal("Battery OK: 3.0 V / 3.2 V", page.LblBatteryStatistics.Text.Trim())
        Assert.Equal(CByte(87), page.PrbBatteryHealth.PercentValue)
    End Sub

    <Fact>
    Public Sub AModbusAddressIsSentThenTheReaderResets()
        Dim htr As HTR02 = Open()
        Dim address As Byte = CByte(htr.ModbusNetworkAddress Mod 200 + 1)
        page.CboRS485AddressHTR.SelectedItem = address
        Assert.True(Until(Function() intHome = 1))
        Assert.Equal({String.Format(Texts.CMP_CHTR_MSG_RS485_CHANGED, "HTR02-6AWS", StandIn13.SERIAL)}, user.Boxes)
        Assert.Equal(address, Scan().ModbusNetworkAddress)
    End Sub

    <Fact>
    Public Sub RS485LineSettingsAreSentThenTheReaderResets()
        Open()
        page.CboRS485BaudRateHTR.SelectedItem = If(page.CboRS485BaudRateHTR.Text = "9600", "38400", "9600")
        Dim baud As String = page.CboRS485BaudRateHTR.Text
        Assert.True(Until(Function() intHome = 1))
        Open()
        Assert.Equal(baud, page.CboRS485BaudRateHTR.Text)
        page.CboRS485ParityHTR.SelectedItem = If(page.CboRS485ParityHTR.Text = "Even", "Odd", "Even")
        Dim parity As String = page.CboRS485ParityHTR.Text.ToUpper()
        Assert.True(Until(Function() intHome = 2))
        Scan()
        Dim row = DSController.DtsGUI.HTR.Single()
        Assert.Equal({baud, parity}, {row.ModbusNetworkBaudrate, row.ModbusNetworkParity})
        Assert.Equal(2, user.Boxes.Count)
    End Sub

    <Fact>
    Public Sub EthernetSettingsAreCheckedThenSent()
        Dim htr As HTR02 = Open()
        Dim address As String = htr.IPAddress
        ' Text that is no address, a gateway outside the subnet, a bad mask: refused, fields reloaded.
        For Each bad In {({"abc", "255.0.0.0", "127.0.0.1"}), ({address, "255.0.0.0", "10.0.0.1"}), ({address, "255.255.255.1", "127.0.0.1"})}
            page.IPAddress = bad(0) : page.IPNetworkMask = bad(1) : page.IPGateway = bad(2)
            page.Click("LklApplyEthernet")
            Assert.Equal({address, "255.0.0.0", "127.0.0.1"}, {page.IPAddress, page.IPNetworkMask, page.IPGateway})
        Next
        Assert.Equal(3, user.Boxes.Count)
        Assert.Contains(Texts.CMP_CHTR_MSG_IP_INVALID_CONFIG, user.Boxes(1))
        Assert.False(Until(Function() intHome > 0, 1))
        ' Good settings are sent; the reader resets on its new address.
        Dim moved As String = If(address = "127.0.9.113", "127.0.9.13", "127.0.9.113")
        page.IPAddress = moved
        page.Click("LklApplyEthernet")
        Assert.True(Until(Function() intHome = 1))
        Assert.Equal(String.Format(Texts.CMP_CHTR_MSG_IP_CHANGED, "HTR02-6AWS", StandIn13.SERIAL), user.Boxes.Last())
        Assert.Equal(moved, Scan().IPAddress)
    End Sub

    <Fact>
    Public Sub DefaultEthernetSettingsFillTheFields()
        Open()
        page.Click("LklDefaultEthernetSettings")
        Assert.Equal({"10.200.13.13", "255.255.0.0", "10.200.0.1"}, {page.IPAddress, page.IPNetworkMask, page.IPGateway})
        Assert.False(Until(Function() intHome > 0 OrElse user.Boxes.Count > 0, 1))
    End Sub

    ''' <summary>
    ''' A firmware file as the reader takes it: 4 blocks of size_ bytes that begin with the version's
    ''' digits, then a last block with the digits, and the SHA-256 of the data at shaAt_ (checked by
    ''' the page) and at sentAt_ (sent as block 0, checked by the reader).
    ''' </summary>
    Friend Shared Function FirmwareFile(size_ As Integer, version_ As String, shaAt_ As Integer, sentAt_ As Integer) As String
        Dim data(4 * size_ - 1) As Byte, trailer(size_ - 1) As Byte
        Encoding.ASCII.GetBytes(version_.Replace(".", "")).CopyTo(data, 0)
        Encoding.ASCII.GetBytes(version_.Replace(".", "")).CopyTo(trailer, 0)
        Dim sha As Byte() = SHA256.Create().ComputeHash(data)
        sha.CopyTo(trailer, shaAt_)
        sha.CopyTo(trailer, sentAt_)
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "fw_" & version_ & ".bin")
        File.WriteAllBytes(strFile, data.Concat(trailer).ToArray())
        Return strFile
    End Function

    <Fact>
    Public Sub TheMainFirmwareIsUpdatedWithOrWithoutTheDatabase()
        Dim strFile As String = FirmwareFile(1024, "3.7.1", FireFly.CHKSUM_START_INDEX_MAIN, FireFly.CHKSUM_TO_SEND_START_INDEX_MAIN)
        ' A corrupt file is refused.
        Dim bytes As Byte() = File.ReadAllBytes(strFile)
        bytes(5) = CByte(bytes(5) Xor 1)
        File.WriteAllBytes(strFile & ".bad", bytes)
        Open()
        user.Answers(strFile & ".bad", DialogResult.No)
        page.Click("LklUpdateMainFW")
        Assert.Equal({Texts.CMP_CHTR_MSG_SAVE_DB, Texts.CMP_CHTR_MSG_CANNOT_UPDATE}, user.Boxes)
        ' Without saving the database, then with.
        user.Answers(strFile, DialogResult.No)
        page.Click("LklUpdateMainFW")
        Assert.True(Until(Function() intHome = 1, 60))
        Assert.Equal(Texts.CMP_CHTR_MSG_UPDATE_FW_MAIN_DONE, user.Boxes.Last())
        Assert.Equal("3.7.1", Scan().FWVersion)
        strFile = FirmwareFile(1024, "3.7.2", FireFly.CHKSUM_START_INDEX_MAIN, FireFly.CHKSUM_TO_SEND_START_INDEX_MAIN)
        Open()
        user.Answers(strFile, DialogResult.Yes)
        page.Click("LklUpdateMainFW")
        Assert.True(Until(Function() intHome = 2, 60))
        Assert.Equal(Texts.CMP_CHTR_MSG_UPDATE_FW_MAIN_DONE & " Database has been restored.", user.Boxes.Last())
        Assert.Equal("3.7.2", Scan().FWVersion)
    End Sub

    <Fact>
    Public Sub ThePDDFirmwareIsUpdated()
        Dim strFile As String = FirmwareFile(256, "1.4.2", FireFly.CHKSUM_START_INDEX_PDD, FireFly.CHKSUM_TO_SEND_START_INDEX_PDD)
        ' A reader without PDD board has none to update.
        Open("None")
        page.Click("LklUpdatePDDFW")
        Assert.Equal({Texts.CMP_CHTR_FMT_MSG_NO_PDD_TO_UPDATE}, user.Boxes)
        Open()
        user.Answers(strFile)
        page.Click("LklUpdatePDDFW")
        Assert.True(Until(Function() intHome = 1, 60))
        Assert.Equal(Texts.CMP_CHTR_MSG_UPDATE_FW_PDD_DONE, user.Boxes.Last())
        Assert.Equal("1.4.2", Scan().FWVersionPDD)
    End Sub

    ''' <summary>DOWNLOAD DATABASE to strFile_, as the user does it; the page stays open.</summary>
    Private Function Download(strFile_ As String) As Byte()
        Dim n As Integer = user.Boxes.Count
        user.Answers(strFile_)
        page.Click("LklDownloadDB")
        Assert.True(Until(Function() user.Boxes.Count > n))
        Assert.Equal(Texts.CMP_CHTR_MSG_DB_DOWNLOADED, user.Boxes.Last())
        Return File.ReadAllBytes(strFile_)
    End Function

    <Fact>
    Public Sub TheDatabaseIsDownloadedToAFile()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "DB_" & StandIn13.SERIAL & "_c14.bin")
        File.Delete(strFile)
        Open()
        Assert.Equal(16384, Download(strFile).Length)
    End Sub

    <Fact>
    Public Sub ADatabaseFileIsUploaded()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "DB_" & StandIn13.SERIAL & "_c15.bin")
        Open()
        Dim db As Byte() = Download(strFile)
        db(16000) = CByte(db(16000) Xor &HFF)
        File.WriteAllBytes(strFile, db)
        user.Answers(strFile)
        page.Click("LklUploadDB")
        ' Uploaded, then the reader resets and the page comes home.
        Assert.True(Until(Function() intHome = 1, 30))
        Assert.Equal(Texts.CMP_CHTR_MSG_DB_UPLOADED, user.Boxes.Last())
        Open()
        Assert.Equal(db, Download(strFile & ".back"))
    End Sub

    <Fact>
    Public Sub TheReaderIsResetOnceConfirmed()
        Open()
        user.Answers(DialogResult.No)
        page.Click("LklReset")
        Assert.False(Until(Function() intHome > 0, 1))
        user.Answers(DialogResult.Yes)
        page.Click("LklReset")
        Assert.True(Until(Function() intHome = 1))
        Assert.Equal({Texts.CMP_CHTR_FMT_MSG_CONFIRM_RESET, Texts.CMP_CHTR_FMT_MSG_CONFIRM_RESET}, user.Boxes)
    End Sub

    <Fact>
    Public Sub TheReaderDatabaseIsErasedOnceConfirmed()
        Dim htr As HTR02 = Open()
        user.Answers(DialogResult.No)
        page.Click("LklEraseDB")
        Assert.False(Until(Function() intHome > 0, 1))
        Assert.True(DSController.DtsGUI.HTR_SAW.FindBySN_HTRID(htr.SNMain, 1).Configured)
        user.Answers(DialogResult.Yes)
        page.Click("LklEraseDB")
        Assert.True(Until(Function() intHome = 1))
        ' Opened again, the reader holds no SAW.
        htr = Open()
        Assert.Empty(DSController.DtsGUI.HTR_SAW.Where(Function(r) r.SN_HTR = htr.SNMain AndAlso r.Configured))
    End Sub

End Class
