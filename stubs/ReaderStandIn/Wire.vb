' Stand-in for the reader (the measuring device the program talks to), not the device's own
' software; written from shared/gaps/protocol.md. This file holds the wire: JSON text, framing,
' the TCP sockets (DIALOG, PUBS, RESET) and the UDP discovery responder.

''' <summary>
''' JSON through JavaScriptSerializer: objects are Dictionary(Of String, Object), arrays Object().
''' </summary>
Public Module Json

    Public Function Parse(text As String) As Object
        Return New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}.DeserializeObject(text)
    End Function

    ''' <summary>
    ''' Compact JSON, ASCII only: characters past 127 are written as \uXXXX (§3.2).
    ''' </summary>
    Public Function Write(value As Object) As String
        Dim text As String = New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}.Serialize(value)
        Dim sb As New StringBuilder(text.Length)
        For Each c As Char In text
            If AscW(c) > 127 Then sb.Append("\u" & AscW(c).ToString("x4")) Else sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' An ordered object from name/value pairs: Obj("ID", 1, "Temp", 28.4).
    ''' </summary>
    Public Function Obj(ParamArray pairs As Object()) As Dictionary(Of String, Object)
        Dim d As New Dictionary(Of String, Object)
        For i As Integer = 0 To pairs.Length - 2 Step 2
            d(CStr(pairs(i))) = pairs(i + 1)
        Next
        Return d
    End Function

    Public Function AsDict(value As Object) As Dictionary(Of String, Object)
        Return TryCast(value, Dictionary(Of String, Object))
    End Function

    Public Function Item(d As Dictionary(Of String, Object), key As String) As Object
        Dim v As Object = Nothing
        If d IsNot Nothing Then d.TryGetValue(key, v)
        Return v
    End Function

    ''' <summary>
    ''' A number (or a numeric string) as Double; False for anything else.
    ''' </summary>
    Public Function Num(value As Object, ByRef result As Double) As Boolean
        If value Is Nothing OrElse TypeOf value Is Boolean OrElse TypeOf value Is Dictionary(Of String, Object) OrElse TypeOf value Is Object() Then Return False
        Return Double.TryParse(Convert.ToString(value, CultureInfo.InvariantCulture), NumberStyles.Float, CultureInfo.InvariantCulture, result)
    End Function

    ''' <summary>
    ''' A whole number in [min, max]; False for anything else.
    ''' </summary>
    Public Function Int(value As Object, min As Integer, max As Integer, ByRef result As Integer) As Boolean
        Dim d As Double
        If Not Num(value, d) OrElse d <> Math.Floor(d) OrElse d < min OrElse d > max Then Return False
        result = CInt(d)
        Return True
    End Function

    Public Function Hex(bytes As Byte(), start As Integer, count As Integer) As String
        Return BitConverter.ToString(bytes, start, count).Replace("-", "")
    End Function

    ''' <summary>
    ''' Hex text (either case) to bytes; Nothing when it is not hex.
    ''' </summary>
    Public Function Unhex(value As Object) As Byte()
        Dim text As String = TryCast(value, String)
        If text Is Nothing OrElse text.Length Mod 2 <> 0 Then Return Nothing
        Dim bytes(text.Length \ 2 - 1) As Byte
        For i As Integer = 0 To bytes.Length - 1
            If Not Byte.TryParse(text.Substring(2 * i, 2), NumberStyles.HexNumber, CultureInfo.InvariantCulture, bytes(i)) Then Return Nothing
        Next
        Return bytes
    End Function

End Module

''' <summary>
''' Cuts the byte stream of a socket into JSON objects by counting braces outside strings (§3.1).
''' </summary>
Public Class JsonFramer

    Private ReadOnly sbObject As New StringBuilder
    Private ReadOnly decUtf8 As Decoder = New UTF8Encoding(False).GetDecoder()
    Private intDepth As Integer
    Private blnInString As Boolean
    Private blnEscape As Boolean

    Public Function Feed(bytes As Byte(), count As Integer) As List(Of String)
        Dim lstObjects As New List(Of String)
        Dim chars(decUtf8.GetCharCount(bytes, 0, count) - 1) As Char
        decUtf8.GetChars(bytes, 0, count, chars, 0)
        For Each c As Char In chars
            If intDepth = 0 Then
                ' Text between objects (a newline typed by hand) is skipped.
                If c = "{"c Then
                    sbObject.Clear().Append(c)
                    intDepth = 1
                End If
                Continue For
            End If
            sbObject.Append(c)
            If blnInString Then
                If blnEscape Then
                    blnEscape = False
                ElseIf c = "\"c Then
                    blnEscape = True
                ElseIf c = """"c Then
                    blnInString = False
                End If
            ElseIf c = """"c Then
                blnInString = True
            ElseIf c = "{"c Then
                intDepth += 1
            ElseIf c = "}"c Then
                intDepth -= 1
                If intDepth = 0 Then lstObjects.Add(sbObject.ToString())
            End If
        Next
        Return lstObjects
    End Function

End Class

''' <summary>
''' One accepted TCP connection. Each object goes out in one Send, writes never interleave.
''' </summary>
Public Class Peer

    Public ReadOnly Kind As String
    Public ReadOnly Sock As Socket
    Private ReadOnly SendGate As New Object

    Public Sub New(kind_ As String, sock_ As Socket)
        Kind = kind_
        Sock = sock_
    End Sub

    Public Function Send(json As String) As Boolean
        Try
            SyncLock SendGate
                Sock.Send(Encoding.ASCII.GetBytes(json))
            End SyncLock
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub Close()
        Try
            Sock.Shutdown(SocketShutdown.Both)
        Catch
        End Try
        Sock.Close()
    End Sub

End Class

''' <summary>
''' The reader's sockets: TCP listeners for DIALOG, PUBS and RESET, and the UDP discovery port.
''' DIALOG requests go to the reader; PUBS carries publications; RESET is accepted and kept open.
''' </summary>
Public Class Links

    Public Const DIALOG As String = "DIALOG"
    Public Const PUBS As String = "PUBS"
    Public Const RESET As String = "RESET"

    Private ReadOnly objReader As StandInReader
    Private ReadOnly objOpt As Options
    Private ReadOnly Gate As New Object
    Private ReadOnly lstListeners As New List(Of TcpListener)
    Private ReadOnly lstPeers As New List(Of Peer)
    ''' <summary> Publications waiting for a PUBS connection (mode changes, procedure progress).
    Private ReadOnly lstWaiting As New List(Of String)
    Private ipListen As IPAddress

    Public Sub New(reader_ As StandInReader, opt_ As Options)
        objReader = reader_
        objOpt = opt_
    End Sub

    ''' <summary> The address the TCP sockets listen on (0.0.0.0 for every address).
    Public ReadOnly Property ListenAddress As IPAddress
        Get
            Return ipListen
        End Get
    End Property

    Public Sub Start()
        Listen(objOpt.Address)
        Dim udp As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        ' Several stand-ins share the discovery port; Linux hands a broadcast to each of them.
        udp.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        udp.Bind(New IPEndPoint(IPAddress.Any, objOpt.DiscoveryPort))
        Run(Sub() DiscoveryLoop(udp))
    End Sub

    Private Sub Listen(address As IPAddress)
        Dim lstNew As New List(Of TcpListener)
        Try
            For Each kp In {Tuple.Create(DIALOG, objOpt.DialogPort), Tuple.Create(PUBS, objOpt.PubsPort), Tuple.Create(RESET, objOpt.ResetPort)}
                Dim l As New TcpListener(address, kp.Item2)
                l.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
                l.Start()
                lstNew.Add(l)
                Dim kind As String = kp.Item1
                Run(Sub() AcceptLoop(l, kind))
            Next
        Catch
            For Each l In lstNew
                l.Stop()
            Next
            Throw
        End Try
        SyncLock Gate
            lstListeners.AddRange(lstNew)
            ipListen = address
        End SyncLock
    End Sub

    ''' <summary>
    ''' Moves the TCP sockets to another address (after a reset that applied new Ethernet
    ''' settings). Listening on every address, or an address this machine does not have, stays.
    ''' </summary>
    Public Sub MoveTo(address As IPAddress)
        Dim lstOld As List(Of TcpListener)
        SyncLock Gate
            If ipListen.Equals(IPAddress.Any) OrElse ipListen.Equals(address) Then Return
            lstOld = New List(Of TcpListener)(lstListeners)
            lstListeners.Clear()
        End SyncLock
        Dim ipOld As IPAddress = ipListen
        For Each l In lstOld
            l.Stop()
        Next
        Try
            Listen(address)
            Program.Log("main", "now listening on " & address.ToString())
        Catch ex As SocketException
            Program.Log("main", "cannot listen on " & address.ToString() & " (" & ex.Message & "), staying on " & ipOld.ToString())
            Listen(ipOld)
        End Try
    End Sub

    Private Shared Sub Run(work As ThreadStart)
        Dim t As New Thread(work) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub AcceptLoop(listener As TcpListener, kind As String)
        Do
            Dim s As Socket
            Try
                s = listener.AcceptSocket()
            Catch
                Return ' listener stopped
            End Try
            Dim p As New Peer(kind, s)
            Dim lstFlush As New List(Of String)
            SyncLock Gate
                lstPeers.Add(p)
                If kind = PUBS Then
                    lstFlush.AddRange(lstWaiting)
                    lstWaiting.Clear()
                End If
            End SyncLock
            Program.Log(kind, "connected from " & s.RemoteEndPoint.ToString() & " on port " & CType(s.LocalEndPoint, IPEndPoint).Port)
            For Each json In lstFlush
                p.Send(json)
                Program.Log(kind, "-> " & json)
            Next
            Run(Sub() ReadLoop(p))
        Loop
    End Sub

    Private Sub ReadLoop(p As Peer)
        Dim buffer(8191) As Byte
        Dim framer As New JsonFramer
        Try
            Do
                Dim n As Integer = p.Sock.Receive(buffer)
                If n <= 0 Then Exit Do
                For Each text As String In framer.Feed(buffer, n)
                    If p.Kind = DIALOG Then
                        objReader.Handle(p, text)
                    Else
                        Program.Log(p.Kind, "<- (not read on this socket) " & text)
                    End If
                Next
            Loop
        Catch
        End Try
        Dim blnKnown As Boolean
        SyncLock Gate
            blnKnown = lstPeers.Remove(p)
        End SyncLock
        p.Close()
        If blnKnown Then Program.Log(p.Kind, "disconnected")
    End Sub

    ''' <summary> True while a client holds a DIALOG connection.
    Public ReadOnly Property DialogConnected As Boolean
        Get
            SyncLock Gate
                Return lstPeers.Any(Function(p) p.Kind = DIALOG)
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Sends a publication on every PUBS connection. With keep, it waits for the next PUBS
    ''' connection when there is none.
    ''' </summary>
    Public Sub Publish(json As String, Optional keep As Boolean = False)
        Dim lstTo As List(Of Peer)
        SyncLock Gate
            lstTo = lstPeers.Where(Function(p) p.Kind = PUBS).ToList()
            If lstTo.Count = 0 AndAlso keep Then lstWaiting.Add(json)
        End SyncLock
        For Each p In lstTo
            p.Send(json)
        Next
        Program.Log(PUBS, If(lstTo.Count = 0, If(keep, "(kept until PUBS connects) ", "(no PUBS connection) "), "-> ") & json, Not keep)
    End Sub

    ''' <summary> Closes every connection and drops waiting publications; listening goes on.
    Public Sub CloseAll()
        Dim lstAll As List(Of Peer)
        SyncLock Gate
            lstAll = New List(Of Peer)(lstPeers)
            lstPeers.Clear()
            lstWaiting.Clear()
        End SyncLock
        For Each p In lstAll
            p.Close()
            Program.Log(p.Kind, "closed by the reader")
        Next
    End Sub

    ''' <summary>
    ''' Answers each datagram "DISC" with the reader's description, sent back to its source.
    ''' </summary>
    Private Sub DiscoveryLoop(udp As Socket)
        Dim buffer(4095) As Byte
        Do
            Dim epFrom As EndPoint = New IPEndPoint(IPAddress.Any, 0)
            Dim n As Integer
            Try
                n = udp.ReceiveFrom(buffer, epFrom)
            Catch ex As SocketException
                Continue Do
            End Try
            Dim text As String = Encoding.ASCII.GetString(buffer, 0, n).Trim(ChrW(0), " "c, ChrW(13), ChrW(10))
            Program.Log("DISC", "<- """ & text & """ from " & epFrom.ToString())
            If text <> "DISC" Then Continue Do
            Dim json As String = objReader.DiscoveryAnswer(LocalAddressFor(CType(epFrom, IPEndPoint)))
            Try
                If ipListen.Equals(IPAddress.Any) Then
                    udp.SendTo(Encoding.ASCII.GetBytes(json), epFrom)
                Else
                    ' From the reader's own address, so that the answer's source is the reader.
                    Using s As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
                        s.Bind(New IPEndPoint(ipListen, 0))
                        s.SendTo(Encoding.ASCII.GetBytes(json), epFrom)
                    End Using
                End If
                Program.Log("DISC", "-> " & json)
            Catch ex As SocketException
                Program.Log("DISC", "cannot answer: " & ex.Message)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' The address a client at remote reaches this reader on: the listening address, or when
    ''' listening on every address, the local address the route to remote leaves from.
    ''' </summary>
    Public Function LocalAddressFor(remote As IPEndPoint) As IPAddress
        If Not ipListen.Equals(IPAddress.Any) Then Return ipListen
        Try
            Using s As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
                s.Connect(remote)
                Return CType(s.LocalEndPoint, IPEndPoint).Address
            End Using
        Catch
            Return IPAddress.Loopback
        End Try
    End Function

End Class
