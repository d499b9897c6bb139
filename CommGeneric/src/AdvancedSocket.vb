Imports System.Net
Imports System.Net.Sockets
Imports System.ComponentModel
Imports System.Text
Imports Core
Public Class AdvancedSocket
    Inherits AdvancedComm

    ''' <summary>
    ''' StopDialog waits once before closing, then up to this many more times: at most 120 + 5 ×
    ''' 120 = 720 ms.
    ''' </summary>
    Public Const NB_MAX_KILLING_ATTEMPTS As Byte = 5
    ''' <summary>
    ''' Milliseconds for Thread.Sleep in ASNWait.
    ''' </summary>
    Public Const SOCKET_TEMPO As Byte = 120
    '''' <summary>
    '''' Délai (en µs) avant que Poll() retourne false, c-à-d avant que le serveur ne soit injoignable.
    '''' </summary>
    Public Const SOCKET_TEMPO_FOR_POLL As Integer = 50000
    '''' <summary>
    '''' Attente minimum (en ms) entre l'envoi d'une requête et la lecture de la réponse.
    '''' </summary>
    Public Const SOCKET_TEMPO_REQUEST_TO_RESPONSE As Byte = 20
    ''' <summary>
    ''' Délai (en ms) entre deux tests de la collection des dernières réponses reçues.
    ''' </summary>
    Public Const BUFFER_LST_TEMPO As Byte = 10
    Public Const DEFAULT_BUFFER_SIZE As Integer = 8192

    Protected sckClient As Socket
    Protected serverIPv4Address As IPEndPoint
    Protected intBufferSize As Integer = DEFAULT_BUFFER_SIZE
    Protected intPort As Integer

    Public Sub New()
        MyBase.New()
        EncodingUsed = Encoding.UTF8
        ' Set Port before IPAddress. The endpoint takes Port when it is first created,
        ' and later Port changes are copied to it.
        Port = 0
        BufferSize = DEFAULT_BUFFER_SIZE
    End Sub

    Public Sub New(address_ As IPAddress)
        Me.new()
        Me.IPAddress = address_
    End Sub

    Public Overrides Function ToString() As String
        If Not Me.serverIPv4Address Is Nothing Then Return serverIPv4Address.ToString & " " & Me.Direction.ToString
        Return String.Empty
    End Function

    Overrides Function Equals(obj_ As Object) As Boolean
        ' Equality compares ToString, so it depends on the endpoint and Direction only.
        Return Not obj_ Is Nothing AndAlso TypeOf obj_ Is AdvancedSocket AndAlso Me.ToString = obj_.ToString
    End Function

    Protected overrides Sub ASNWait()
        System.Threading.Thread.Sleep(SOCKET_TEMPO)
    End Sub

    Protected overrides Sub ASNWaitBetweenSendings()
        System.Threading.Thread.Sleep(SOCKET_TEMPO_REQUEST_TO_RESPONSE)
    End Sub

    Protected overrides Function ASNSendMessage(strMsg_ As String) As Boolean
        Try
            sckClient.Send(EncodingUsed.GetBytes(strMsg_))
            Return True
        Catch ex As SocketException
            ProcessSocketError(ex)
        Catch ex As Exception
            ProcessError(ex)
        End Try
        Return False
    End Function

    Protected overrides Function ASNReception() As Boolean
        Dim intNbBytes As Integer
        Dim booSuccess As Boolean = False
        ' Once closure is requested, nothing more is read.
        If Me.booClosureRequested Then Return False
        Try
            ' Receive is called only when bytes are waiting, so it does not block the
            ' communication thread.
            If sckClient.Available = 0 Then Exit Function
        Catch ex As SocketException
            ProcessSocketError(ex)
            Exit Function
        Catch ex As Exception
            ProcessError(ex)
            Exit Function
        End Try
        ' Collector for the arrived datamessage
        Dim bytTabReception(BufferSize - 1) As Byte
        Try
            ' Data reception
            intNbBytes = sckClient.Receive(bytTabReception)
            'stockage des octets reçus dans table
            If intNbBytes > 0 Then booSuccess = ASNProcessBytes(bytTabReception, intNbBytes)
        Catch ex As SocketException
            ProcessSocketError(ex)
        Catch ex As Exception
            ProcessError(ex)
        End Try
        Return booSuccess
    End Function

    Protected overrides Function ASNConnect() As Boolean
        Dim connectionStatus As CommConnectionStatus
        Try
            ' While this flag is set, SynchroComm.TimerTick skips this communicator.
            booTryingToConnect = True
            connectionStatus = enmConnectionStatus
            If IsConnected Then
                ' A connection that still answers is kept, and its status stays unchanged.
                If TestConnection() Then
                    booTryingToConnect = False
                    Return True
                End If
                InternalCloseComm()
                ' On failure this status is restored below, so TimerTick reports the loss of
                ' the previous connection.
                connectionStatus = CommConnectionStatus.NOTIFY_DISCONNECTION
            End If
            'instanciation du socket
            CreateSocket()
            'connexion
            sckClient.Connect(serverIPv4Address)
            ' -1 means no receive timeout.
            sckClient.ReceiveTimeout = -1
            ' Direction is a set of flags, and a buffer size is applied only for the
            ' directions in use.
            If (Direction And CommDirection.SENDING) = CommDirection.SENDING Then sckClient.SendBufferSize = BufferSize
            If (Direction And CommDirection.RECEIVING) = CommDirection.RECEIVING Then sckClient.ReceiveBufferSize = BufferSize
            If TestConnection() Then
                ' TimerTick turns this into CONNECTED and raises EvtConnected.
                enmConnectionStatus = CommConnectionStatus.NOTIFY_CONNECTION
                booTryingToConnect = False
                Return True
            End If
        Catch ex As SocketException
            ProcessSocketError(ex)
        Catch ex As Exception
            ProcessError(ex)
        End Try
        enmConnectionStatus = connectionStatus
        ' The socket is released so that the next attempt creates a new one in CreateSocket.
        InternalCloseComm()
        booTryingToConnect = False
        Return False
    End Function

    ''' <summary>
    ''' Process entierely a set of bytes received.
    ''' </summary>
    ''' <param name="bytTabReception_">The set of bytes received.</param>
    ''' <param name="nbBytes_">The number of bytes received (0 to nbBytes - 1).</param>
    ''' <returns>True if something has been recognized.</returns>
    Overloads Overrides Function ASNProcessBytes(ByVal bytTabReception_() As Byte, ByVal nbBytes_ As Integer) As Boolean
        ' Set whenever bytes arrive, even when the protocol recognizes nothing.
        booReceived = True
        Try
            Dim response As String = EncodingUsed.GetString(bytTabReception_, 0, nbBytes_)
            response = Left(response, nbBytes_)
            ' Returns False when no protocol is attached.
            Return Not objProt Is Nothing AndAlso objProt.ASNProcessReceivedMsg(response)
        Catch ex As Exception
            ProcessError(ex)
        End Try
        Return False
    End Function

    Public Overrides Function Ready() As Boolean
        ' A socket with no server address can never start a dialog.
        Return MyBase.Ready AndAlso Not Me.serverIPv4Address Is Nothing
    End Function

    Protected Overrides Sub InternalCloseComm()
        Try
            If Not sckClient Is Nothing Then
                sckClient.Close()
                ' Setting the field to Nothing lets CreateSocket build a new socket on the
                ' next connection.
                sckClient = Nothing
            End If
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    Overrides Sub StopDialog()
        Dim intTest As Integer = 0
        ' The flag makes ASNReception stop reading. The wait before closing gives the
        ' communication thread time to see it.
        Me.booClosureRequested = True
        ASNWait()
        Me.InternalCloseComm()
        Try
            If Me.thrComm Is Nothing Then Exit Sub
            Do While Me.thrComm.IsAlive AndAlso intTest < NB_MAX_KILLING_ATTEMPTS
                ASNWait()
                intTest += 1
            Loop
            ' The thread reference is dropped even when the thread is still alive after the
            ' attempts.
            Me.thrComm = Nothing
            Me.objProt.Purge()
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    Protected Function TestConnection() As Boolean
        Try
            ' If Poll() is True and no data is available, the connection is lost
            Return Not sckClient.Poll(SOCKET_TEMPO_FOR_POLL, SelectMode.SelectRead) OrElse sckClient.Available <> 0
        Catch ex As SocketException
            ProcessSocketError(ex)
        Catch ex As Exception
            ProcessError(ex)
        End Try
        Return False
    End Function

    Protected Overridable Sub CreateSocket()
        If sckClient Is Nothing Then sckClient = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    End Sub

    Protected Sub ProcessSocketError(ByVal socEx_ As SocketException)
        ProcessError(socEx_, "Socket error")
    End Sub

    ''' <summary>
    ''' Get or set the encoding used by the socket.
    ''' </summary>
    <Description("Get or set the encoding used by the socket.")>
    Public Property EncodingUsed As Encoding

    ''' <summary>
    ''' Get or set the IP address of the server.
    ''' </summary>
    <Description("Get or set the IP address of the server.")>
    Public Overloads Property IPAddress As IPAddress
        Get
            If Me.serverIPv4Address Is Nothing Then Return Nothing
            Return Me.serverIPv4Address.Address
        End Get
        Set(value As IPAddress)
            If Not Me.serverIPv4Address Is Nothing Then
                Me.serverIPv4Address.Address = value
            Else
                ' The endpoint keeps the Port current at this moment; setting an address later
                ' changes only the address.
                Me.serverIPv4Address = New System.Net.IPEndPoint(value, Port)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Get or set the port of communication.
    ''' </summary>
    <Description("Get or set the port of communication.")>
    Public Property Port As Integer
        Get
            Return intPort
        End Get
        Set(value As Integer)
            intPort = value
            If Not Me.serverIPv4Address Is Nothing Then Me.serverIPv4Address.Port = value
        End Set
    End Property
    ''' <summary>
    ''' Get or set the size of the socket's buffers (for sending and receiving).
    ''' </summary>
    <Description("Get or set the size of the socket's buffers (for sending and receiving).")>
    Public Property BufferSize As Integer
End Class
