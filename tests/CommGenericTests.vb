Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports CommGeneric

''' <summary>
''' CommGeneric's jobs on a loopback TCP link: the test plays the reader (a listener on 127.0.0.1)
''' and steps SynchroComm's timer as the main form's timer does.
''' </summary>
Public Class CommGenericTests

#Region "A JSON dialog built on JsonProtocol, as a protocol of the program defines one"
    ''' <summary>A request. Its top-level key names it in the answers ACK/NACK/DONE/FAIL.</summary>
    Public Class Request
        Inherits MsgToSend
        Public Sub New(json_ As String, Optional priority_ As Protocol.MsgPriority = Protocol.MsgPriority.LOW)
            MyBase.New(json_)
            Priority = priority_
        End Sub
        ''' <summary>
        ''' Reads the top-level key as the text between the opening {" and the next quote: for
        ''' {"SET":{"Name":"Bay 1"}} that is Substring(2, 5 - 2), giving "SET". A message with no
        ''' quote after index 2 makes IndexOf return -1 and Substring throw.
        ''' </summary>
        Public Shared Function Named(lst_ As List(Of String), msg_ As MsgToSend, remove_ As Boolean) As Boolean
            Dim key As String = msg_.Msg.Substring(2, msg_.Msg.IndexOf(""""c, 2) - 2)
            ' A missing list (the key absent from the parsed answer) counts as not found, the same
            ' as a list that lacks the key.
            If lst_ Is Nothing OrElse Not lst_.Contains(key) Then Return False
            ' Remove takes out one occurrence, so a key listed twice can match two requests of the
            ' same name, one per call.
            If remove_ Then lst_.Remove(key)
            Return True
        End Function
    End Class

    Public Class Response
        Inherits MsgResponse
        Public Property ACK As List(Of String)
        Public Property NACK As List(Of String)
        ''' <summary>
        ''' Matching is by key alone, so any queued request whose key is listed is matched, not one
        ''' particular instance.
        ''' </summary>
        Public Overrides Function IsAckFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean
            Return Request.Named(ACK, msgRequest_, booRemoveWhenFound_)
        End Function
        Public Overrides Function IsNackFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean
            Return Request.Named(NACK, msgRequest_, booRemoveWhenFound_)
        End Function
        ''' <summary>
        ''' An answer is invalid only when its NACK list holds the literal "INVALID"; a plain NACK
        ''' of a key is not.
        ''' </summary>
        Public Overrides ReadOnly Property Invalid As Boolean
            Get
                Return NACK IsNot Nothing AndAlso NACK.Contains("INVALID")
            End Get
        End Property
    End Class

    Public Class Result
        Inherits MsgResult
        Public Property DONE As List(Of String)
        Public Property FAIL As List(Of String)
        Public Overrides Function IsDoneFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean
            Return Request.Named(DONE, msgRequest_, booRemoveWhenFound_)
        End Function
        Public Overrides Function IsFailFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean
            Return Request.Named(FAIL, msgRequest_, booRemoveWhenFound_)
        End Function
    End Class

    Public Class Pub
        Inherits MsgPub
        Public Overrides Sub TracePub()
        End Sub
        ''' <summary>
        ''' Every publication reports valid, so none is dropped for failing a validity check.
        ''' </summary>
        Public Overrides ReadOnly Property Valid As Boolean = True
    End Class

    Public Class JsonDialog
        Inherits JsonProtocol
        Public Sub New()
            ' Types the base protocol builds for answers, results and publications; their property
            ' names ACK, NACK, DONE and FAIL are the keys read from the reader's objects.
            TypeMsgResponse = GetType(Response)
            TypeMsgResult = GetType(Result)
            TypesMsgPub = {GetType(Pub)}
        End Sub
        Protected Overrides Function ASNTryCreateResponse(ByRef strResponse_ As String, ByRef msgResponse_ As MsgResponse) As Boolean
            ' Only texts opening with {"ACK or {"NACK reach the base parser as answers, so DONE,
            ' FAIL and PUB objects are never taken for answers.
            Return (strResponse_.StartsWith("{""ACK") OrElse strResponse_.StartsWith("{""NACK")) AndAlso MyBase.ASNTryCreateResponse(strResponse_, msgResponse_)
        End Function
        Protected Overrides Function IsDataResult(strResult_ As String) As ResultType
            ' DONE and FAIL objects are simple results; every other object, answers included, is
            ' not a result.
            Return If(strResult_.StartsWith("{""DONE") OrElse strResult_.StartsWith("{""FAIL"), ResultType.SIMPLE_RESULT, ResultType.NOT_RESULT)
        End Function
        Protected Overrides Function ASNTryCreatePub(ByRef strPub_ As String, iType_ As Integer, ByRef msgPub_ As MsgPub) As Boolean
            ' Only objects whose key begins with PUB, such as {"PUB_HTR_MODE":...}, can become
            ' publications.
            Return strPub_.StartsWith("{""PUB") AndAlso MyBase.ASNTryCreatePub(strPub_, iType_, msgPub_)
        End Function
    End Class

    ''' <summary>Six publication types, of which the last alone takes a publication.</summary>
    Public Class SixPubDialog
        Inherits JsonDialog
        Public Sub New()
            ' Runs after the base constructor, replacing its single publication type with six, at
            ' indices 0 to 5.
            TypesMsgPub = Enumerable.Repeat(GetType(Pub), 6).ToArray()
        End Sub
        Protected Overrides Function ASNTryCreatePub(ByRef strPub_ As String, iType_ As Integer, ByRef msgPub_ As MsgPub) As Boolean
            ' Refuses every index but 5, so a publication can only be taken as the sixth type.
            Return iType_ = 5 AndAlso MyBase.ASNTryCreatePub(strPub_, iType_, msgPub_)
        End Function
    End Class

    ''' <summary>
    ''' Overrides ToString() as the program's SynchroComm does, which compiles only while
    ''' SynchroComm.ToString(Integer) is an overload.
    ''' </summary>
    Public Class NamedSync
        Inherits SynchroComm
        Public Sub New(comm_ As AdvancedComm)
            MyBase.New(comm_)
        End Sub
        Public Overrides Function ToString() As String
            Return "reader"
        End Function
    End Class
#End Region

    ''' <summary>The reader's end of one link, and the program's SynchroComm connected to it.</summary>
    Private Class Link
        Implements IDisposable
        ''' <summary>
        ''' Port 0 lets the system choose a free port; the constructor reads the chosen one from
        ''' LocalEndpoint after Start.
        ''' </summary>
        Public ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Server As Socket
        Public ReadOnly Sync As NamedSync
        ''' <summary>
        ''' Connection notices in arrival order: the constructor waits for the first, and
        ''' LostConnectionIsReported checks the second.
        ''' </summary>
        Public ReadOnly Events As New List(Of String)
        Public ReadOnly Receptions As New List(Of ReceptionEvtArgs)

        Public Sub New(ParamArray queued_() As MsgToSend)
            Me.New(New JsonDialog, queued_)
        End Sub

        Public Sub New(protocol_ As Protocol, ParamArray queued_() As MsgToSend)
            Listener.Start()
            Sync = New NamedSync(New AdvancedSocket() With {.Port = CType(Listener.LocalEndpoint, IPEndPoint).Port, .IPAddress = IPAddress.Loopback, .Protocol = protocol_})
            ' Stepped here by hand rather than by SyncManager, whose list the other tests share.
            Core.SyncManager.lstSync.Remove(Sync)
            AddHandler Sync.EvtConnected, Sub(c, e) Events.Add(e.Notif)
            AddHandler Sync.EvtConnectionLost, Sub(c, e) Events.Add(e.Notif)
            AddHandler Sync.EvtReception, Sub(s, e) Receptions.Add(e)
            ' Queued before StartDialog, so every request is already waiting when the link comes
            ' up; the priority test relies on this.
            For Each msg As MsgToSend In queued_
                Sync.SendMessage(msg)
            Next
            Sync.StartDialog()
            ' The accept is given 5 s, so a link that never connects fails the test instead of
            ' hanging it.
            Dim accept = Listener.AcceptSocketAsync()
            Assert.True(accept.Wait(5000))
            Server = accept.Result
            ' The connection notice is raised only while the timer is stepped, hence Pump rather
            ' than a plain wait.
            Assert.True(Pump(Function() Events.Count > 0))
        End Sub

        ''' <summary>Step the timer until done_ or 5 s.</summary>
        Public Function Pump(done_ As Func(Of Boolean)) As Boolean
            Dim sw As Stopwatch = Stopwatch.StartNew
            ' done_ is checked before each tick, so a condition that already holds returns at once
            ' without stepping.
            Do Until done_() OrElse sw.ElapsedMilliseconds > 5000
                Sync.TimerTick()
                Thread.Sleep(20)
            Loop
            ' Checked again after the loop, so a timeout still reports whether the condition held
            ' at the last moment.
            Return done_()
        End Function

        ''' <summary>Step the timer for ms_ and return what the reader received meanwhile.</summary>
        Public Function Read(ms_ As Integer) As String
            Dim text As New StringBuilder, buf(8191) As Byte
            Dim sw As Stopwatch = Stopwatch.StartNew
            ' Ticks for the whole time even after data arrives, so a later resend is collected
            ' too; an idle link gives "".
            Do While sw.ElapsedMilliseconds < ms_
                Sync.TimerTick()
                Thread.Sleep(20)
                ' Receives only when bytes are waiting, so the tick loop never blocks; each step
                ' reads at most 8192 bytes.
                If Server.Available > 0 Then text.Append(Encoding.UTF8.GetString(buf, 0, Server.Receive(buf)))
            Loop
            Return text.ToString
        End Function

        Public Sub Write(text_ As String)
            Server.Send(Encoding.UTF8.GetBytes(text_))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sync.StopSync()
            Server.Close()
            Listener.Stop()
        End Sub
    End Class

    <Fact>
    Public Sub RequestIsSentAloneAndEndedByItsSplitAnswers()
        Dim done As Integer
        Dim first As New Request("{""SET"":{""Name"":""Bay 1""}}") With {.CallbackDone = Sub(s, e) done += 1}
        Dim second As New Request("{""READ"":{""Mode"":true}}")
        Using link As New Link(first, second)
            ' The notice ends with the port the listener chose, so only its start is compared.
            Assert.StartsWith("CONNECTED WITH THE READER 127.0.0.1:", link.Events(0))
            ' One object with nothing around it, and the second request waits for its answer.
            Assert.Equal(first.Msg, link.Read(600))
            ' The answer is cut inside the DONE key with a pause between the parts, so the partial
            ' object must be held until its end arrives.
            link.Write("{""ACK"":[""SET""]}{""DO")
            Thread.Sleep(500)
            link.Write("NE"":[""SET""]}")
            ' The second request goes out only once DONE has ended the first.
            Assert.Equal(second.Msg, link.Read(1000))
            ' The split answer ran CallbackDone once, not twice.
            Assert.Equal(1, done)
            Assert.Contains(first, link.Receptions.SelectMany(Function(r) r.MsgExecDone))
        End Using
    End Sub

    <Fact>
    Public Sub HigherPriorityIsSentFirst()
        Dim low As New Request("{""READ"":{""Mode"":true}}")
        ' Queued after the low request, yet HIGH puts it on the wire first.
        Dim high As New Request("{""SET"":{""Reset"":true}}", Protocol.MsgPriority.HIGH)
        Using link As New Link(low, high)
            ' Only one message arrives within 600 ms, because the next waits for an answer to this
            ' one.
            Assert.Equal(high.Msg, link.Read(600))
        End Using
    End Sub

    <Fact>
    Public Sub PublicationIsDeliveredOnce()
        Using link As New Link()
            link.Write("{""PUB_HTR_MODE"":{""Mode"":""Idle""}}")
            Assert.True(link.Pump(Function() link.Receptions.Count > 0))
            Assert.Equal(1, link.Receptions(0)(0))
            Assert.IsType(Of Pub)(link.Receptions(0).PubReceived(0)(0))
            ' Ticks 300 ms more to show that the same publication is not raised a second time.
            link.Read(300)
            Assert.Single(link.Receptions)
        End Using
    End Sub

    <Fact>
    Public Sub APublicationOfTheSixthTypeIsDeliveredOnce()
        Using link As New Link(New SixPubDialog)
            For n As Integer = 1 To 2
                link.Write("{""PUB_HTR_MODE"":{""Mode"":""Idle""}}")
                ' Waits for exactly n receptions; a duplicate would push the count past n and the
                ' wait would time out.
                Assert.True(link.Pump(Function() link.Receptions.Count = n))
                Assert.Single(link.Receptions(n - 1).PubReceived(5))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NackedRequestIsSentOnceMoreThenGivenUp()
        Dim req As New Request("{""SET"":{""Mode"":""Idle""}}")
        Using link As New Link(req)
            Assert.Equal(req.Msg, link.Read(600))
            link.Write("{""NACK"":[""SET""]}")
            ' After one NACK the identical text is sent again.
            Assert.Equal(req.Msg, link.Read(800))
            link.Write("{""NACK"":[""SET""]}")
            ' After the second NACK the request is reported in MsgSendFail, and the empty Read
            ' below shows nothing more is sent.
            Assert.True(link.Pump(Function() link.Receptions.Any(Function(r) r.MsgSendFail.Contains(req))))
            Assert.Equal("", link.Read(500))
        End Using
    End Sub

    <Fact>
    Public Sub UnansweredRequestIsSentOnceMoreThenFails()
        Dim failed As Integer
        ' With no answer within 300 ms the request is resent once, then failed.
        Dim req As New Request("{""READ"":{""Mode"":true}}") With {.DelayMaxResponse = 300, .CallbackFail = Sub(s, e) Interlocked.Increment(failed)}
        Using link As New Link(req)
            ' Both sends land inside 1.5 s, so the reader sees the text twice back to back.
            Assert.Equal(req.Msg & req.Msg, link.Read(1500))
            Assert.True(link.Pump(Function() failed > 0))
            ' Two sends, but CallbackFail ran only once.
            Assert.Equal(1, failed)
        End Using
    End Sub

    <Fact>
    Public Sub LostConnectionIsReported()
        Using link As New Link()
            ' Closing both the accepted socket and the listener leaves the program nothing to talk
            ' to or reconnect to.
            link.Server.Close()
            link.Listener.Stop()
            Assert.True(link.Pump(Function() link.Events.Count > 1))
            Assert.StartsWith("DISCONNECTED FROM THE READER 127.0.0.1:", link.Events(1))
            ' IsConnected turns False together with the DISCONNECTED notice.
            Assert.False(link.Sync.IsConnected)
        End Using
    End Sub

End Class
