Option Strict On
Option Explicit On
Option Infer Off

''' <summary>
''' Represents a change of the connection state of a communicator.
''' </summary>
Public Delegate Sub CommConnectionEvt(advComm_ As AdvancedComm, e As CommEvtArgs)

''' <summary>
''' Represent all kinds of result of non-blocking treatment, which is about getting equipment response.
''' </summary>
Public Enum FunctionStatusOfGettingEquipmentResponse As SByte
    ''' <summary>
    ''' The reception process was successfully executed. The result of the given treatment is contained in an acknowledgment or non-acknowledgment.
    ''' </summary>
    SUCCEED = 1
    ''' <summary>
    ''' An undefined error has stopped the protocol during the treatment.
    ''' </summary>
    ERROR_UNDEFINED = 0
    ''' <summary>
    ''' An error occurs while reading from a comm buffer.
    ''' </summary>
    ERROR_READ_BUFFER = -1
    ''' <summary>
    ''' The network is not opened at this moment.
    ''' </summary>
    ERROR_NETWORK_NOT_OPENED = -2
    ''' <summary>
    ''' Bad data exchanged in the network has prevent the rightful decoding of the received message.
    ''' </summary>
    ERROR_DATA = -3
End Enum

''' <summary>
''' Represent all kinds of result of non-blocking treatment, which is about opening of the network.
''' </summary>
Public Enum FunctionStatusOfOpening As SByte
    ''' <summary>
    ''' The opening process was successfully executed. The Port is ready to be used.
    ''' </summary>
    SUCCEED = 1
    ''' <summary>
    ''' An undefined error has stopped the openning of the network.
    ''' </summary>
    ERROR_UNDEFINED = 0
    ''' <summary>
    ''' The COMM port name is incorrect. Possibly because the port is already in use by another instance of the DRIVER.
    ''' </summary>
    ERROR_PORT_NAME = -1
    ''' <summary>
    ''' Opening stopped on the RS485 settings. Like every error here it is zero or negative, so
    ''' SUCCEED is the only positive value in each status enum.
    ''' </summary>
    ERROR_RS485_SETTINGS = -2
End Enum

''' <summary>
''' Represent all kinds of result of non-blocking treatment, which is about closing of the network.
''' </summary>
Public Enum FunctionStatusOfClosing As SByte
    ''' <summary>
    ''' The closing process was successfully executed. The Port is now closed.
    ''' </summary>
    SUCCEED = 1
    ''' <summary>
    ''' An undefined error has stopped the closing of the network.
    ''' </summary>
    ERROR_UNDEFINED = 0
End Enum

''' <summary>
''' Base class of a communicator: the link to one equipment, served by its own thread. Between
''' StartDialog and StopDialog the thread connects (again after a loss) and tests the link, then
''' sends the next message queued in its Protocol, receives, and sends again or ends the messages
''' that waited too long (so the fail callback of a request that timed out twice runs on this
''' thread). SynchroComm reads on its timer the state the thread leaves.
''' </summary>
Public MustInherit Class AdvancedComm

    ''' <summary>
    ''' Represents the states of a connection. The thread sets the NOTIFY_ states, and
    ''' SynchroComm.TimerTick turns them into CONNECTED or CONNECTING as it raises the matching event.
    ''' </summary>
    Public Enum CommConnectionStatus As Byte
        ''' <summary>
        ''' No connection and no loss to tell of: before the first connection and after StopDialog.
        ''' </summary>
        DISCONNECTED = 0
        ''' <summary>
        ''' A connection was just made and is not yet notified.
        ''' </summary>
        NOTIFY_CONNECTION = 1
        CONNECTED = 2
        ''' <summary>
        ''' The connection was lost, or an attempt after a notified loss failed, and it is not yet
        ''' notified.
        ''' </summary>
        NOTIFY_DISCONNECTION = 3
        ''' <summary>
        ''' The loss is notified and the thread tries to connect again.
        ''' </summary>
        CONNECTING = 4
    End Enum

    ''' <summary>
    ''' Represents the directions a communicator is used in (flags).
    ''' </summary>
    <Flags>
    Public Enum CommDirection As Byte
        SENDING = 1
        RECEIVING = 2
    End Enum

    ''' <summary>
    ''' Represents who works on the communicator's queues: nobody, its thread, or SynchroComm.TimerTick.
    ''' </summary>
    Public Enum CommOperation As Integer
        WAIT = 0
        DIALOG = 1
        NOTIFY = 2
    End Enum

    ''' <summary>
    ''' Set by StopDialog: the thread stops and nothing more is read.
    ''' </summary>
    Protected booClosureRequested As Boolean
    ''' <summary>
    ''' Set while ASNConnect runs.
    ''' </summary>
    Protected booTryingToConnect As Boolean
    ''' <summary>
    ''' Set whenever bytes arrive.
    ''' </summary>
    Protected booReceived As Boolean
    ''' <summary>
    ''' Set once a connection of this dialog has been notified.
    ''' </summary>
    Protected booAlreadyConnected As Boolean
    Protected enmConnectionStatus As CommConnectionStatus = CommConnectionStatus.DISCONNECTED
    ''' <summary>
    ''' A CommOperation, held as an Integer to be taken with Interlocked.
    ''' </summary>
    Protected intOperation As Integer = CommOperation.WAIT
    Protected objProt As Protocol
    Protected thrComm As System.Threading.Thread

    ''' <summary>
    ''' Connect, or test the connection already made. Sets NOTIFY_CONNECTION on a new connection,
    ''' NOTIFY_DISCONNECTION when a connection is lost and cannot be made again.
    ''' </summary>
    ''' <returns>True if the communicator is connected.</returns>
    Protected MustOverride Function ASNConnect() As Boolean
    ''' <summary>
    ''' Read what arrived, without blocking, and pass it to ASNProcessBytes.
    ''' </summary>
    Protected MustOverride Function ASNReception() As Boolean
    ''' <summary>
    ''' Send the given text.
    ''' </summary>
    Protected MustOverride Function ASNSendMessage(strMsg_ As String) As Boolean
    ''' <summary>
    ''' Wait between two turns of the thread.
    ''' </summary>
    Protected MustOverride Sub ASNWait()
    ''' <summary>
    ''' Wait after a sending, before reading the answer.
    ''' </summary>
    Protected MustOverride Sub ASNWaitBetweenSendings()
    ''' <summary>
    ''' Close the link itself.
    ''' </summary>
    Protected MustOverride Sub InternalCloseComm()
    ''' <summary>
    ''' Process entierely a set of bytes received.
    ''' </summary>
    Public MustOverride Function ASNProcessBytes(ByVal bytTabReception_() As Byte, ByVal nbBytes_ As Integer) As Boolean
    ''' <summary>
    ''' Stop the thread and close the link.
    ''' </summary>
    Public MustOverride Sub StopDialog()

    ''' <summary>
    ''' Indicate if the communicator is ready to launch a dialog: it needs a protocol.
    ''' </summary>
    Public Overridable Function Ready() As Boolean
        Return Not objProt Is Nothing
    End Function

    ''' <summary>
    ''' Launch the dialog: start the thread, which connects. A thread still running is kept.
    ''' </summary>
    ''' <returns>True if the thread runs.</returns>
    Public Function StartDialog() As Boolean
        Try
            If Not Ready() Then Return False
            If Not thrComm Is Nothing AndAlso thrComm.IsAlive Then Return True
            booClosureRequested = False
            booAlreadyConnected = False
            thrComm = New System.Threading.Thread(AddressOf DialogLoop) With {.IsBackground = True}
            thrComm.Start()
            Return True
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The thread of the dialog, which ends at StopDialog or when another thread replaces it.
    ''' </summary>
    Private Sub DialogLoop()
        Dim thr As System.Threading.Thread = System.Threading.Thread.CurrentThread
        Do While Not booClosureRequested AndAlso thr Is thrComm
            Try
                ' A new connection is not tested again before TimerTick has notified it.
                If enmConnectionStatus <> CommConnectionStatus.NOTIFY_CONNECTION AndAlso Not ASNConnect() Then
                    ' Each failed attempt after a notified loss is notified too, so SynchroComm
                    ' counts the attempts until it gives the link up.
                    If enmConnectionStatus = CommConnectionStatus.CONNECTING Then enmConnectionStatus = CommConnectionStatus.NOTIFY_DISCONNECTION
                ElseIf System.Threading.Interlocked.CompareExchange(intOperation, CommOperation.DIALOG, CommOperation.WAIT) = CommOperation.WAIT Then
                    ' The queues are left alone while TimerTick builds a notification.
                    Try
                        If objProt.ASNDeQueueMsgToSend(AddressOf ASNSendMessage) Then ASNWaitBetweenSendings()
                        ASNReception()
                        objProt.SYNSendOldMessagesAgain()
                    Finally
                        intOperation = CommOperation.WAIT
                    End Try
                End If
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex)
            End Try
            ASNWait()
        Loop
        If booClosureRequested Then enmConnectionStatus = CommConnectionStatus.DISCONNECTED
    End Sub

    ''' <summary>
    ''' Get or set the protocol that queues, frames and matches the messages of this communicator.
    ''' </summary>
    Public Property Protocol As Protocol
        Get
            Return objProt
        End Get
        Set(value As Protocol)
            objProt = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the state of the connection. CONNECTED marks the dialog as already connected.
    ''' </summary>
    Public Property ConnectionStatus As CommConnectionStatus
        Get
            Return enmConnectionStatus
        End Get
        Set(value As CommConnectionStatus)
            If value = CommConnectionStatus.CONNECTED Then booAlreadyConnected = True
            enmConnectionStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set who works on the queues. Setting NOTIFY waits until the thread has left DIALOG.
    ''' </summary>
    Public Property Operation As CommOperation
        Get
            Return CType(intOperation, CommOperation)
        End Get
        Set(value As CommOperation)
            If value <> CommOperation.NOTIFY Then
                intOperation = value
            Else
                Do While System.Threading.Interlocked.CompareExchange(intOperation, CommOperation.NOTIFY, CommOperation.WAIT) = CommOperation.DIALOG
                    System.Threading.Thread.Yield()
                Loop
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set the directions the communicator is used in.
    ''' </summary>
    Public Property Direction As CommDirection = CommDirection.SENDING Or CommDirection.RECEIVING

    ''' <summary>
    ''' Get a value indicating if the communicator is connected.
    ''' </summary>
    Public ReadOnly Property IsConnected As Boolean
        Get
            Return enmConnectionStatus = CommConnectionStatus.CONNECTED
        End Get
    End Property

    ''' <summary>
    ''' Get a value indicating if a connection of this dialog has already been notified.
    ''' </summary>
    Public ReadOnly Property AlreadyConnected As Boolean
        Get
            Return booAlreadyConnected
        End Get
    End Property

    ''' <summary>
    ''' Get a value indicating if the thread is connecting or testing the connection.
    ''' </summary>
    Public ReadOnly Property TryingToConnect As Boolean
        Get
            Return booTryingToConnect
        End Get
    End Property

End Class
