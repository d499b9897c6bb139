Imports System.ComponentModel
Imports Core
Public Class SynchroComm
    Implements ISync
    Implements IDataReceiver

    Public Const MSG_CONNECTED As String = "CONNECTED WITH THE READER "
    Public Const MSG_DISCONNECTED As String = "DISCONNECTED FROM THE READER "

    Public Const NB_MAX_RECONNECT As Integer = 100

    ''' <summary>
    ''' The list of communication ports.
    ''' </summary>
    Protected lstAdvComm As New List(Of AdvancedComm)
    ''' <summary>
    ''' Index of the communicator which is going to connect if SequentialConnection = True.
    ''' </summary>
    Protected intSequentialConnectingIndex As Integer = -1
    Private dicNbReconnect As New Dictionary(Of Integer, Integer)


    ''' <summary>
    ''' Event raised when a new message has been received.
    ''' </summary>
    Public Event EvtReception As ReceptionEvt Implements IDataReceiver.EvtReception

    ''' <summary>
    ''' Raise EvtReception.
    ''' </summary>
    ''' <param name="e">Arguments of EvtReception.</param>
    Protected Overridable Sub OnReception(e As ReceptionEvtArgs) Implements IDataReceiver.OnReception
        ' Any exception thrown by an EvtReception handler ends here and goes to ProcessError,
        ' so the close or answer step below is then skipped.
        Try
            RaiseEvent EvtReception(Me, e)
            ' Handlers decide the outcome by setting e: CommToClose stops every communicator,
            ' not only the one that received; otherwise a non-null Answer is queued back on
            ' e.IndexComm.
            If e.CommToClose Then
                StopSync()
            ElseIf Not e.Answer Is Nothing Then
                SendMessage(e.Answer, e.IndexComm)
            End If
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Event raised when the connection has been established.
    ''' </summary>
    Public Event EvtConnected As CommConnectionEvt Implements IDataReceiver.EvtConnected
    ''' <summary>
    ''' Raise EvtConnected.
    ''' </summary>
    ''' <param name="iComm_">Index of the communicator.</param>
    Protected Overridable Sub OnConnected(iComm_ As Integer) Implements IDataReceiver.OnConnected
        RaiseEvent EvtConnected(Me.Comm(iComm_), CreateConnectionEvtArgs(iComm_, True))
    End Sub

    ''' <summary>
    ''' Event raised when the connection has been lost, not the first time.
    ''' </summary>
    Public Event EvtConnectionLost As CommConnectionEvt Implements IDataReceiver.EvtConnectionLost
    ''' <summary>
    ''' Raise EvtConnectionLost.
    ''' </summary>
    ''' <param name="iComm_">Index of the communicator.</param>
    Protected Overridable Sub OnConnectionLost(iComm_ As Integer) Implements IDataReceiver.OnConnectionLost
        RaiseEvent EvtConnectionLost(Me.Comm(iComm_), CreateConnectionEvtArgs(iComm_, False))
    End Sub
    ''' <summary>
    ''' Event raised when the connection has been definitely lost.
    ''' </summary>
    Public Event EvtDisconnected As CommConnectionEvt Implements IDataReceiver.EvtDisconnected

    ''' <summary>
    ''' Raise EvtDisconnected.
    ''' </summary>
    ''' <param name="iComm_">Index of the communicator.</param>
    Protected Overridable Sub OnDisconnected(iComm_ As Integer) Implements IDataReceiver.OnDisconnected
        RaiseEvent EvtDisconnected(Me.Comm(iComm_), CreateConnectionEvtArgs(iComm_, False))
    End Sub

    ''' <summary>
    ''' Create an instance of CommEvtArgs as connection event argument.
    ''' </summary>
    ''' <param name="iComm_">Index of the communicator.</param>
    ''' <param name="connected_">Value indicating if the ConnectionEvtArgs is related to a connection event.</param>
    ''' <returns>The ConnectionEvtArgs.</returns>
    Protected Overridable Function CreateConnectionEvtArgs(iComm_ As Integer, connected_ As Boolean) As CommEvtArgs
        Dim ce As CommEvtArgs
        ' IIf returns Object, hence the ToString. Example: "CONNECTED WITH THE READER "
        ' followed by the communicator's text, such as its endpoint and direction.
        ce = New CommEvtArgs With {.IndexComm = iComm_, .Notif = IIf(connected_, MSG_CONNECTED, MSG_DISCONNECTED).ToString & ToString(iComm_)}
        Return ce
    End Function

    ''' <summary>
    ''' Get a string which represents the AdvancedComm associated with index = iComm_.
    ''' </summary>
    ''' <param name="iComm_">The index of the AdvancedComm.</param>
    ''' <returns>A string which represents the AdvancedComm.</returns>
    Public Overridable Overloads Function ToString(iComm_ As Integer) As String
        ' An out-of-range index throws in the list indexer; the error is reported and an empty
        ' string is returned.
        Try
            Return lstAdvComm(iComm_).ToString
        Catch ex As Exception
            ProcessError(ex)
        End Try
        Return String.Empty
    End Function

    Public Sub New(ParamArray tabComm_() As AdvancedComm)
        ' The instance is registered with SyncManager before any communicator is added,
        ' including when none is passed.
        SyncManager.lstSync.Add(Me)
        AddComm(tabComm_)
    End Sub

    ''' <summary>
    ''' Add commPort to the list of ports to sync.
    ''' </summary>
    ''' <param name="tabComm_">The commPort.</param>
    Public Overridable Sub AddComm(ParamArray tabComm_() As AdvancedComm)
        Try
            If tabComm_ Is Nothing OrElse tabComm_.Length = 0 Then Exit Sub
            For Each comm As AdvancedComm In tabComm_
                ' Null communicators, communicators without a Protocol and duplicates are
                ' skipped. Contains uses Equals, so two AdvancedSocket objects with the same
                ' endpoint and direction text count as one.
                If Not comm Is Nothing AndAlso Not comm.Protocol Is Nothing AndAlso Not lstAdvComm.Contains(comm) Then lstAdvComm.Add(comm)
            Next
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Indicate if all the communicator used by the sync_object are ready to launch a dialog.
    ''' </summary>
    ''' <returns>True if all the communicator used by the sync_object are ready to launch a dialog.</returns>
    Protected Friend Overridable Function Ready() As Boolean
        Dim commItem As AdvancedComm = Nothing
        Try
            ' An empty list is never ready, so StartDialog does nothing until a communicator
            ' is added.
            If lstAdvComm.Count = 0 Then Return False
            For Each commItem In lstAdvComm
                If Not commItem.Ready Then Return False
            Next
            Return True
        Catch ex As Exception
            ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Handle the communication tick (test, reception, send, etc...)
    ''' </summary>
    Public Overridable Sub TimerTick()
        Try
            Dim eCommItem As AdvancedComm
            Dim evt As ReceptionEvtArgs
            For i As Integer = 0 To Me.lstAdvComm.Count - 1
                eCommItem = lstAdvComm(i)
                ' A communicator inside ASNConnect is left alone on this tick, so its status
                ' is read only after the attempt has set it.
                If eCommItem.TryingToConnect Then Continue For
                Select Case eCommItem.ConnectionStatus
                    Case AdvancedComm.CommConnectionStatus.NOTIFY_CONNECTION
                        '1rst connection after a disconnection
                        dicNbReconnect(i) = 0
                        ' In sequential mode the next communicator starts only when the one
                        ' just started connects for the first time. Reconnections of an
                        ' already connected communicator do not advance the chain.
                        If SequentialConnection AndAlso intSequentialConnectingIndex = i AndAlso Not eCommItem.AlreadyConnected Then StepSequentialConnection()
                        ' The status is set to CONNECTED before the event is raised, so the
                        ' notification happens only once per connection.
                        eCommItem.ConnectionStatus = AdvancedComm.CommConnectionStatus.CONNECTED
                        OnConnected(i)
                    Case AdvancedComm.CommConnectionStatus.NOTIFY_DISCONNECTION
                        ' The failure count is kept per communicator. Only the first
                        ' failure of a streak raises EvtConnectionLost. After 100
                        ' NOTIFY_DISCONNECTION ticks without a connection, EvtDisconnected is
                        ' raised and the count starts again.
                        Dim nbReconnect As Integer = 0
                        dicNbReconnect.TryGetValue(i, nbReconnect)
                        If nbReconnect = 0 Then OnConnectionLost(i)
                        eCommItem.ConnectionStatus = AdvancedComm.CommConnectionStatus.CONNECTING
                        nbReconnect += 1
                        If nbReconnect >= NB_MAX_RECONNECT Then
                            nbReconnect = 0
                            OnDisconnected(i)
                        End If
                        dicNbReconnect(i) = nbReconnect
                    ' CONNECTING keeps the failure count; every other status except the two
                    ' above resets it.
                    Case AdvancedComm.CommConnectionStatus.CONNECTING
                    Case Else
                        dicNbReconnect(i) = 0
                End Select

                ' While a communicator is in a dialog, no notification is polled on this tick.
                If eCommItem.Operation = AdvancedComm.CommOperation.DIALOG Then Continue For
                ' Operation is NOTIFY only while the notification is built and dispatched,
                ' then it returns to WAIT.
                eCommItem.Operation = AdvancedComm.CommOperation.NOTIFY
                evt = eCommItem.Protocol.SYNCreateFillNotif()
                If Not evt Is Nothing Then
                    evt.IndexComm = i
                    OnReception(evt)
                End If
                eCommItem.Operation = AdvancedComm.CommOperation.WAIT
            Next
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Launch the dialog.
    ''' </summary>
    Public Overridable Sub StartDialog()
        Dim eCommItem As AdvancedComm = Nothing
        Try
            If Not Ready() Then Exit Sub
            ' In sequential mode only the first communicator is started here; TimerTick starts
            ' the others one by one.
            If SequentialConnection Then
                intSequentialConnectingIndex = -1
                StepSequentialConnection()
            Else
                For Each eCommItem In lstAdvComm
                    ' The Boolean result of each StartDialog is not used.
                    If eCommItem.StartDialog Then
                    End If
                Next
            End If
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    Protected Sub StepSequentialConnection()
        Try
            intSequentialConnectingIndex += 1
            ' Past the last communicator nothing starts, and the index stays at Count.
            If intSequentialConnectingIndex < lstAdvComm.Count Then Comm(intSequentialConnectingIndex).StartDialog()
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stop the dialog.
    ''' </summary>
    Public Overridable Sub StopSync()
        Dim eCommItem As AdvancedComm = Nothing
        Try
            For Each eCommItem In lstAdvComm
                eCommItem.StopDialog()
            Next
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Stop the dialog of every communicator, as StopSync does.
    ''' </summary>
    Public Overridable Sub StopDialog()
        StopSync()
    End Sub

    Public Overridable Sub SendMessage(strMsg_ As String, Optional iComm_ As Integer = 0)
        Try
            ' An invalid index makes Comm return Nothing. The resulting exception goes to
            ' ProcessError and the message is not queued.
            Comm(iComm_).Protocol.SYNEnQueueMsgToSend(strMsg_)
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    Public Overridable Sub SendMessage(msg_ As MsgToSend, Optional iComm_ As Integer = 0) Implements ISync.SendMessage
        Try
            Comm(iComm_).Protocol.SYNEnQueueMsgToSend(msg_)
        Catch ex As Exception
            ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Get the AdvancedComm at the index n°index_.
    ''' </summary>
    ''' <param name="index_">The index of the AdvancedComm to get.</param>
    ''' <returns>The AdvancedComm.</returns>
    <Description("Get the AdvancedComm at the index n°index_.")>
    Default Public Overridable ReadOnly Property Comm(ByVal index_ As Integer) As AdvancedComm Implements ISync.Comm
        Get
            Try
                ' Returns Nothing for any index outside 0 to Count - 1 instead of throwing.
                If index_ >= 0 AndAlso index_ < lstAdvComm.Count Then Return lstAdvComm(index_)
            Catch ex As Exception
                ProcessError(ex)
            End Try
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Get or set a value indicating if the connections must be processed one by one.
    ''' </summary>
    <Description("Get or set a value indicating if the connections must be processed one by one.")>
    Public Overridable Property SequentialConnection As Boolean = False Implements IDataReceiver.SequentialConnection

    ''' <summary>
    ''' Get a value indicating if all communicators are connected.
    ''' </summary>
    <Description("Get a value indicating if all communicators are connected.")>
    Public Overloads ReadOnly Property IsConnected As Boolean Implements IDataReceiver.IsConnected
        Get
            Dim commItem As AdvancedComm = Nothing
            Try
                ' An empty list reports True, unlike Ready, which reports False.
                For Each commItem In lstAdvComm
                    If Not commItem.IsConnected Then Return False
                Next
                Return True
            Catch ex As Exception
                ProcessError(ex)
            End Try
            Return False
        End Get
    End Property

End Class
