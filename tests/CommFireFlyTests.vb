Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Web.Script.Serialization
Imports CommFireFly
Imports CommGeneric
Imports DB_GUI_SWG
Imports SAWSensor

''' <summary>
''' A FireFly made and driven as Reader makes and drives it: New FireFly(ip, port), StartDialog,
''' the publications taken from EvtReception, the answers read in the callbacks. The test steps its
''' TimerTick as the main form's timer steps SyncManager.
''' </summary>
Friend Class FireFlyLink
    Implements IDisposable

    Public ReadOnly FF As FireFly
    Public ReadOnly Pubs As New List(Of MsgHTRToGUI__Pub)
    ''' <summary>DIALOG connections notified so far: a reset of the reader makes a new one.</summary>
    Public DialogConnections As Integer

    Public Sub New(address_ As IPAddress, port_ As Integer)
        FF = New FireFly(address_, port_)
        ' Stepped by this test alone, not by another test's SyncManager.TimerTickLoop.
        Core.SyncManager.lstSync.Remove(FF)
        AddHandler FF.EvtConnected, Sub(c, e) If e.IndexComm = FireFly.SocketIndex.DIALOG Then DialogConnections += 1
        AddHandler FF.EvtReception, Sub(s, e) If e.NbTypesPub > 0 Then Pubs.AddRange(e.PubReceived(0).Cast(Of MsgHTRToGUI__Pub).Where(Function(p) p.Valid))
        FF.StartDialog()
        Assert.True(Until(Function() FF.IsConnected), "not connected")
    End Sub

    ''' <summary>Steps the FireFly until cond holds; False after the given time.</summary>
    Public Function Until(cond_ As Func(Of Boolean), Optional seconds_ As Integer = 15) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do Until cond_()
            If sw.Elapsed.TotalSeconds > seconds_ Then Return False
            FF.TimerTick()
            Thread.Sleep(5)
        Loop
        Return True
    End Function

    ''' <summary>Asks a mode and waits for PUB_HTR_MODE to confirm it, as Reader's mode handshake does.</summary>
    Public Function SetMode(mode_ As AlgoMode) As MsgHTRToGUI__Pub
        Dim n As Integer = Pubs.Count
        FF.SetAlgoMode(mode_)
        Dim pub As Func(Of MsgHTRToGUI__Pub) = Function() Pubs.Skip(n).FirstOrDefault(Function(p) p.PubType = TypePubHTR.PUB_HTR_MODE AndAlso p.PUB_HTR_MODE.AlgoMode = mode_)
        Assert.True(Until(Function() pub() IsNot Nothing), "no PUB_HTR_MODE " & mode_.ToString())
        Return pub()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        FF.StopDialog()
    End Sub

    ''' <summary>
    ''' A firmware file as FireFly.UpdateFW reads it: nbBlocks_ data blocks, then a trailer block with
    ''' the version digits at 0, the 32 bytes sent as block 0 at 128 (main) or 64 (PDD), and the
    ''' SHA-256 of the data at 192 or 96. The data begins with the version digits too: a reader sees
''' only the data and block 0, and the stand-in reads the new version there.
    ''' </summary>
    Public Shared Function FirmwareFile(main_ As Boolean, nbBlocks_ As Integer, version_ As String, Optional goodSha_ As Boolean = True) As String
        Dim size As Integer = If(main_, FireFly.BLOCK_SIZE_FW_UPDATE_MAIN, FireFly.BLOCK_SIZE_FW_UPDATE_PDD)
        Dim data(nbBlocks_ * size - 1) As Byte
        For i As Integer = 0 To data.Length - 1
            data(i) = CByte(i Mod 251)
        Next
        Dim digits As Byte() = Encoding.ASCII.GetBytes(version_.Replace(".", ""))
        digits.CopyTo(data, 0)
        Dim sha As Byte() = SHA256.Create().ComputeHash(data)
        If Not goodSha_ Then sha(0) = sha(0) Xor CByte(1)
        Dim trailer(size - 1) As Byte
        digits.CopyTo(trailer, 0)
        sha.CopyTo(trailer, If(main_, FireFly.CHKSUM_TO_SEND_START_INDEX_MAIN, FireFly.CHKSUM_TO_SEND_START_INDEX_PDD))
        sha.CopyTo(trailer, If(main_, FireFly.CHKSUM_START_INDEX_MAIN, FireFly.CHKSUM_START_INDEX_PDD))
        Dim strFile As String = Path.GetTempFileName()
        File.WriteAllBytes(strFile, data.Concat(trailer).ToArray())
        Return strFile
    End Function

End Class

''' <summary>
''' Plays the reader's three sockets on 127.0.0.1 for the tests that need no reader's answer. It
''' keeps each request sent on DIALOG and answers it with Answer (by default the bare ACK and DONE
''' of its top key), and writes Pubs on each PUBS connection.
''' </summary>
Friend Class FireFlyPeer
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly lstRequests As New List(Of String)
    Public Answer As Func(Of String, String) = Function(req) String.Format("{{""ACK"":[""{0}""]}}{{""DONE"":[""{0}""]}}", req.Substring(2, req.IndexOf(""""c, 2) - 2))
    Public Pubs As String = String.Empty
    Private ReadOnly lstListeners As New List(Of TcpListener)

    Public Sub New()
        ' Three consecutive ports free on 127.0.0.1: DIALOG, PUBS and RESET.
        Dim rnd As New Random()
        Do
            Port = rnd.Next(20000, 60000)
            Try
                For i As Integer = 0 To 2
                    lstListeners.Add(New TcpListener(IPAddress.Loopback, Port + i))
                    lstListeners(i).Start()
                Next
                Exit Do
            Catch ex As SocketException
                lstListeners.ForEach(Sub(l) l.Stop())
                lstListeners.Clear()
            End Try
        Loop
        For i As Integer = 0 To 2
            Dim l As TcpListener = lstListeners(i)
            Dim index As Integer = i
            Dim t As New Thread(Sub() Serve(l, index)) With {.IsBackground = True}
            t.Start()
        Next
    End Sub

    Public Function Sent() As String()
        SyncLock lstRequests
            Return lstRequests.ToArray()
        End SyncLock
    End Function

    Private Sub Serve(l_ As TcpListener, index_ As Integer)
        Try
            Do
                Dim s As Socket = l_.AcceptSocket()
                If index_ = FireFly.SocketIndex.PUBS Then s.Send(Encoding.ASCII.GetBytes(Pubs))
                If index_ = FireFly.SocketIndex.DIALOG Then
                    Dim t As New Thread(Sub() Dialog(s)) With {.IsBackground = True}
                    t.Start()
                End If
            Loop
        Catch ex As SocketException
        End Try
    End Sub

    ''' <summary>Cuts the stream into JSON objects by counting braces (the tests' texts hold none in strings).</summary>
    Private Sub Dialog(s_ As Socket)
        Dim buffer(65535) As Byte
        Dim sb As New StringBuilder
        Dim depth As Integer
        Try
            Do
                Dim n As Integer = s_.Receive(buffer)
                If n = 0 Then Exit Do
                For Each c As Char In Encoding.UTF8.GetString(buffer, 0, n)
                    sb.Append(c)
                    If c = "{"c Then depth += 1
                    If c = "}"c Then depth -= 1
                    If depth = 0 AndAlso c = "}"c Then
                        Dim req As String = sb.ToString()
                        sb.Clear()
                        SyncLock lstRequests
                            lstRequests.Add(req)
                        End SyncLock
                        s_.Send(Encoding.ASCII.GetBytes(Answer(req)))
                    End If
                Next
            Loop
        Catch ex As SocketException
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lstListeners.ForEach(Sub(l) l.Stop())
    End Sub

End Class

''' <summary>
''' FireFly's jobs that need no reader's answer: the request texts, a publication stored
''' in its table, the firmware file checks and the database put together from its blocks. A
''' loopback peer stands in the reader's sockets.
''' </summary>
<Collection("DtsGUI")>
Public Class CommFireFlyTests

    Private Shared Function Hex(bytes_ As IEnumerable(Of Byte)) As String
        Return BitConverter.ToString(bytes_.ToArray()).Replace("-", "")
    End Function

    <Fact>
    Public Sub EveryRequestKindIsBuiltAsTheReaderExpects()
        Using peer As New FireFlyPeer, link As New FireFlyLink(IPAddress.Loopback, peer.Port)
            Dim ff As FireFly = link.FF
            ff.GetName()
            ff.SetName("Bay 1".PadRight(30))
            ff.SetAlgoMode(AlgoMode.Config)
            ff.SaveSAW(New SetSAW With {.ID = 1, .Configured = True, .Name = "S1", .SN = "A1", .ProductID = 257, .AntPair = 1})
            ff.SaveGroup(New SAWSensorsGroup With {.Name = "Group A"})
            ff.SetPDDConfig(New List(Of JSonPDDProbe) From {New JSonPDDProbe With {.ID = 1, .Configured = True}})
            ff.SetCommissionedSAW(New List(Of JSonCommissioningSAW) From {New JSonCommissioningSAW With {.ID = 3, .PhaseCode = 2}})
            ff.SetPDDCommissioningBase(1)
            ' The database, then each firmware: every transfer starts once the one before is over;
            ' the database's and the main firmware's end with a reset and a new connection.
            Dim db As Byte() = Enumerable.Range(0, 16384).Select(Function(i) CByte(i \ 1024)).ToArray()
            Dim strDb As String = Path.GetTempFileName()
            File.WriteAllBytes(strDb, db)
            ff.UploadDB(strDb)
            Assert.True(link.Until(Function() link.DialogConnections = 2))
            Dim fw As New List(Of Byte())
            For Each main As Boolean In {False, True}
                Dim strFw As String = FireFlyLink.FirmwareFile(main, 1, "1.3.0")
                fw.Add(File.ReadAllBytes(strFw))
                Dim done As Boolean = False
                Assert.Equal(1, ff.UpdateFW(strFw, Sub(s, e) done = True, Nothing, main))
                ff.StartUpdateFW()
                Assert.True(link.Until(Function() done))
            Next

            Const RESET As String = "{""SET"":[{""HTR"":{""Reset"":true}}]}"
            Assert.Equal({
                "{""READ"":{""HTR"":{""Name"":true}}}",
                "{""SET"":[{""HTR"":{""Name"":""Bay 1                         ""}}]}",
                "{""SET"":[{""HTR"":{""Mode"":""Config""}}]}",
                "{""SET_SAW"":[{""ID"":1,""Configured"":true,""Name"":""S1"",""SN"":""A1"",""ProductID"":257,""AntPair"":1,""Resonator"":null}]}",
                "{""SET_GROUP"":[{""ID"":0,""Configured"":false,""Type"":""CUSTOM"",""AntPair"":0,""Name"":""Group A"",""Over"":null,""Dev"":null}]}",
                "{""SET_PDD_PROBE"":[{""ID"":1,""Configured"":true,""Enabled"":true,""AntPair"":1,""AlarmRatio"":null,""AlarmEPPC"":null}]}",
                "{""SET_COMMISSIONING_SAW"":[{""ID"":3,""PhaseCode"":2,""ForcedPhaseCode"":0}]}",
                "{""SET_COMMISSIONING_PDD"":[{""Base"":true,""ID"":1}]}"
            }.Concat(
                Enumerable.Range(1, 16).Select(Function(n) "{""SET_DATABASE"":[{""Data"":""" & Hex(db.Skip((n - 1) * 1024).Take(1024)) & """,""BlockID"":" & n & "}]}")
            ).Concat({
                RESET,
                "{""SET_FW_PDD"":[{""Data"":""" & Hex(fw(0).Take(256)) & """,""BlockID"":1},{""Data"":""" & Hex(fw(0).Skip(256 + 64).Take(32)) & """,""BlockID"":0}]}",
                "{""SET_FW_MAIN"":[{""Data"":""" & Hex(fw(1).Take(1024)) & """,""BlockID"":1},{""Data"":""" & Hex(fw(1).Skip(1024 + 128).Take(32)) & """,""BlockID"":0}]}",
                RESET
            }), peer.Sent())
        End Using
    End Sub

    <Fact>
    Public Sub PublicationFillsItsTable()
        Dim tbl As DS_GUI_SWG.ENV_MEASURESDataTable = DSController.DtsGUI.ENV_MEASURES
        Dim nbRows As Integer = tbl.Count
        Using peer As New FireFlyPeer With {.Pubs = "{""PUB_MEAS_ENV"":{""ID"":1,""Temp"":23.5,""Hum"":45.0,""Dew"":11.2}}"},
              link As New FireFlyLink(IPAddress.Loopback, peer.Port)
            Assert.True(link.Until(Function() link.Pubs.Count > 0))
            Dim pub As MsgHTRToGUI__Pub = link.Pubs.Single()
            Assert.Equal(TypePubHTR.PUB_MEAS_ENV, pub.PubType)
            ' As Reader.ProcessENVMeasure stores it.
            pub.PUB_MEAS_ENV.AddToTable()
            Assert.Equal(nbRows + 1, tbl.Count)
            Dim row As DS_GUI_SWG.ENV_MEASURESRow = tbl(tbl.Count - 1)
            Assert.Equal({23.5F, 45.0F, 11.2F}, {row.Temp, row.Hum, row.Dew})
        End Using
        ' A SAW measure's date is the reader's month/day/year, also on a day-first computer.
        Dim culture As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
            Assert.Equal("03/04/26 10:11:12", New PubSAWMeasure With {.Date_Time = "03/04/26 10:11:12"}.Date_Time)
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub FirmwareFileIsCheckedBeforeItIsSent()
        ' The checks need no reader: the FireFly is not started.
        Dim ff As New FireFly(IPAddress.Loopback)
        Core.SyncManager.lstSync.Remove(ff)
        Dim version As String = Nothing
        Dim checker As FireFly.VersionCheckerDlg = Function(v)
                                                      version = v
                                                      Return True
                                                  End Function
        Assert.Equal(0, ff.UpdateFW(FireFlyLink.FirmwareFile(True, 4, "3.2.0", goodSha_:=False), ptfVersionChecker_:=checker))
        Assert.Null(version)
        Assert.Equal(4, ff.UpdateFW(FireFlyLink.FirmwareFile(True, 4, "3.2.0"), ptfVersionChecker_:=checker))
        Assert.Equal("3.2.0", version)
    End Sub

    <Fact>
    Public Sub DatabaseIsPutTogetherFromItsBlocks()
        ' The peer answers each READ Database n with blocks n and n + 1; block k holds bytes k.
        Dim db As Byte() = Enumerable.Range(0, 16384).Select(Function(i) CByte(i \ 1024 + 1)).ToArray()
        Using peer As New FireFlyPeer, link As New FireFlyLink(IPAddress.Loopback, peer.Port)
            peer.Answer = Function(req)
                              Dim n As Integer = CInt(Regex.Match(req, """BlockID"":(\d+)").Groups(1).Value)
                              Return "{""ACK"":[""READ""]}{""Database"":[" & String.Join(",", {n, n + 1}.Select(Function(k) "{""BlockID"":" & k & ",""Data"":""" & Hex(db.Skip((k - 1) * 1024).Take(1024)) & """}")) & "]}"
                          End Function
            Dim strFile As String = Path.GetTempFileName()
            Dim done As Boolean
            link.FF.DownloadDB(strFile, Sub(s, e) done = True)
            Assert.True(link.Until(Function() done))
            Assert.Equal({1, 3, 5, 7, 9, 11, 13, 15}, peer.Sent().Select(Function(r) CInt(Regex.Match(r, """BlockID"":(\d+)").Groups(1).Value)))
            Assert.Equal(db, File.ReadAllBytes(strFile))
        End Using
    End Sub

End Class

''' <summary>
''' The stand-in of the FireFly tests, on a 127.0.5.x address with the reader's ports (DIALOG 5706,
''' as Reader connects), answering without delay.
''' </summary>
Public Class FireFlyStandIn
    Inherits StandInProcess

    Public Sub New()
        ' An address of its own on each run, so that two runs side by side do not share a reader.
        MyBase.New("127.0.5." & New Random().Next(1, 255), "1000005606", "FireFly stand-in", "--delay 0")
    End Sub

    ''' <summary>The reader's answer to the discovery request, as the program's scan reads it.</summary>
    Public Function Discover() As Dictionary(Of String, Object)
        Using udp As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            udp.Client.ReceiveTimeout = 5000
            udp.Send(Encoding.ASCII.GetBytes("DISC"), 4, New IPEndPoint(IPAddress.Parse(Address), DiscoveryPort))
            Return New JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(Encoding.ASCII.GetString(udp.Receive(Nothing)))
        End Using
    End Function

End Class

''' <summary>
''' FireFly's request and answer jobs against the reader stand-in: the name, a mode, a
''' firmware update and the database's round trip. In the DtsGUI collection as the reader tests
''' are, for those find their FireFly in SyncManager's list, which every FireFly joins when made.
''' </summary>
<Collection("DtsGUI")>
Public Class CommFireFlyStandInTests
    Implements IClassFixture(Of FireFlyStandIn)

    Private ReadOnly reader As FireFlyStandIn

    Public Sub New(reader_ As FireFlyStandIn)
        reader = reader_
    End Sub

    ''' <summary>GetName, its answer read as Reader reads answers (FireFlyTools.GetResultRead).</summary>
    Private Shared Function ReadName(link_ As FireFlyLink) As String
        Dim strName As String = Nothing
        link_.FF.GetName(Sub(s, e) strName = FireFlyTools.GetResultRead(s).Name)
        Assert.True(link_.Until(Function() strName IsNot Nothing))
        Return strName
    End Function

    <Fact>
    Public Sub NameIsSetThenReadBack()
        Using link As New FireFlyLink(IPAddress.Parse(reader.Address), 5706)
            Assert.Equal(CStr(reader.Discover()("TransceiverName")), ReadName(link))
            Dim done As Boolean
            ' Reader.SetName pads the name to 30 characters.
            link.FF.SetName("Bay 1".PadRight(30), Sub(s, e) done = True)
            Assert.True(link.Until(Function() done))
            Assert.Equal("Bay 1", ReadName(link))
        End Using
    End Sub

    <Fact>
    Public Sub ModeIsConfirmedByPubHtrMode()
        Using link As New FireFlyLink(IPAddress.Parse(reader.Address), 5706)
            Assert.Equal("Config", link.SetMode(AlgoMode.Config).PUB_HTR_MODE.Mode)
        End Using
    End Sub

    <Fact>
    Public Sub FirmwareUpdateEndsInTheNewVersion()
        Using link As New FireFlyLink(IPAddress.Parse(reader.Address), 5706)
            Dim done, failed As Boolean
            Assert.Equal(3, link.FF.UpdateFW(FireFlyLink.FirmwareFile(True, 3, "4.5.6"), Sub(s, e) done = True, Sub(s, e) failed = True, True, Function(v) True, False))
            ' As Reader.UpdateFW: the update starts once the reader is in UPDATE mode.
            link.SetMode(AlgoMode.UPDATE)
            link.FF.StartUpdateFW()
            Assert.True(link.Until(Function() done OrElse failed, 30))
            Assert.False(failed)
            Assert.Equal("4.5.6", CStr(reader.Discover()("FWVersion")))
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseIsDownloadedThenUploaded()
        Using link As New FireFlyLink(IPAddress.Parse(reader.Address), 5706)
            Dim strFile As String = Path.GetTempFileName()
            Dim downloaded, uploaded As Boolean
            link.FF.DownloadDB(strFile, Sub(s, e) downloaded = True)
            Assert.True(link.Until(Function() downloaded, 30))
            Dim db As Byte() = File.ReadAllBytes(strFile)
            Assert.Equal(16384, db.Length)
            Assert.Equal(5706, CInt(BitConverter.ToUInt16(db, 3661)))
            ' Read as the configuration record: the reader's name and ports, and its 4001 bytes back.
            Dim rec As NativeDataModel.NativesStructures.Sys_config_database_t = NativeDataModel.NativesStructures.FromBytes(db)
            Assert.Equal(reader.Name, rec.tranceiver_name)
            Assert.Equal({CUShort(reader.DiscoveryPort), 5707US, 5706US}, {rec.firefly_discover_port, rec.firefly_publish_port, rec.firefly_dialog_port})
            Assert.Equal(db.Take(4001), NativeDataModel.NativesStructures.GetBytes(rec))
            ' An image changed, uploaded in SuperDebug mode as Reader.UploadDB does, comes back.
            db(100) = CByte(db(100) Xor &HFF)
            File.WriteAllBytes(strFile, db)
            link.SetMode(AlgoMode.SuperDebug)
            link.FF.UploadDB(strFile, Sub(s, e) uploaded = True)
            ' After the upload the reader is reset and the link made again.
            Assert.True(link.Until(Function() uploaded AndAlso link.DialogConnections = 2 AndAlso link.FF.IsConnected, 30))
            downloaded = False
            link.FF.DownloadDB(strFile, Sub(s, e) downloaded = True)
            Assert.True(link.Until(Function() downloaded, 30))
            Assert.Equal(db, File.ReadAllBytes(strFile))
            ' A download whose file cannot be written fails, and a firmware update may follow.
            Dim failed As Boolean
            downloaded = False
            link.FF.DownloadDB(Path.Combine(strFile, "db.bin"), Sub(s, e) downloaded = True, Sub(s, e) failed = True)
            Assert.True(link.Until(Function() downloaded OrElse failed, 30))
            Assert.False(downloaded)
            Assert.Equal(3, link.FF.UpdateFW(FireFlyLink.FirmwareFile(True, 3, "4.5.6"), Nothing, Nothing, True, Function(v) True, False))
        End Using
    End Sub

End Class
