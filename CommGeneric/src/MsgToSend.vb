' Tracks the life of one outgoing message, from its sending attempts through the response and the
' result, and decides when it has timed out. Each send calls InitDateSending. Setting Response
' derives the ack or nack flags, and setting Result derives done or fail and calls EndProcess,
' which freezes Age. TooOld compares Age with per-instance delays copied from the shared defaults,
' and ExecuteCallbackDone or ExecuteCallbackFail runs the delegate that matches the done state.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Web.Script.Serialization
Imports Core

<Serializable()>
Public Class MsgToSend
    Inherits MsgComm

    'ATTRIBUTS ==============================================================================================
#Region "Attribute"
    ''' <summary>
    ''' Class-wide defaults that each instance copies into DelayMaxResponse and DelayMaxResult when
    ''' it is constructed, so later changes here affect only messages created afterwards.
    ''' </summary>
    <Description("Get or set the maximum delay who can be waited between sending message and response reception, for the class.")>
    <ScriptIgnore()>
    Public Shared Property StaticDelayMaxResponse As Integer = DELAY_MAX_RESPONSE_DEFAULT
    <Description("Get or set the maximum delay who can be waited between sending message and receiving result, for the class.")>
    <ScriptIgnore()>
    Public Shared Property StaticDelayMaxResult As Integer = DELAY_MAX_RESULT_DEFAULT
    ''' <summary>
    ''' 60 000 ms is one minute to get a response, and 120 000 ms is two minutes to get a result.
    ''' </summary>
    Public Const DELAY_MAX_RESPONSE_DEFAULT As Integer = 60000       ' ms
    Public Const DELAY_MAX_RESULT_DEFAULT As Integer = 120000        ' ms
    ' Dates
    Protected dteSending As Date = Nothing    'Date of the sending
    ''' <summary>
    ''' Nothing is the default Date value. Age reads an unset dteSending as not sent and an unset
    ''' dteEndProcess as still running.
    ''' </summary>
    Protected dteEndProcess As Date = Nothing   'Date of end of process
    ' Response et result
    Protected msgResponseToRequest As MsgResponse = Nothing 'Response
    Protected msgResultOfRequest As MsgResult = Nothing     'Result
    ' Info about sending the message
    Protected intNbSendingAttempts As Byte = 0              'Number of sending attempts
    ''' <summary>
    ''' These flags are written only by the Response and Result setters, and ResetMessage does not
    ''' clear them.
    ''' </summary>
    Protected booAck As Boolean = False                     'Ack received
    Protected booNack As Boolean = False                    'Nack received
    Protected booDone As Boolean = False                    'Done command (for a cmd message)
    Protected booFail As Boolean = False                    'Fail command (for a cmd message)
    Protected ptfCallbackDone As EventHandler = Nothing     'Delegate for the action when the confirmation is done
    Protected ptfCallbackFail As EventHandler = Nothing     'Delegate for the action when the confirmation is fail
#End Region


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(strMsg_ As String)
        MyBase.New(strMsg_)
    End Sub


    'METHODES ==============================================================================================

#Region "Pub"
    <Description("Initialize date of sending.")>
    Public Overridable Sub InitDateSending()
        ' Restarts the clock on every attempt, so Age and the timeouts count from the latest send
        ' while the attempt counter keeps growing.
        dteSending = Date.UtcNow
        intNbSendingAttempts += 1
    End Sub

    <Description("Reset the message.")>
    Public Overridable Sub ResetMessage()
        ' Age returns 0 again afterwards, but the attempt count and the ack, nack, done and fail
        ' flags are kept.
        dteEndProcess = Nothing
        dteSending = Nothing
        msgResponseToRequest = Nothing
        msgResultOfRequest = Nothing
    End Sub

    <Description("Indicates the process of this message is finished.")>
    Public Overridable Sub EndProcess()
        ' Once set, Age stops growing.
        dteEndProcess = Date.UtcNow
    End Sub

    ''' <summary>
    ''' Overridable hook that lets subclasses pass richer arguments to both callbacks.
    ''' </summary>
    Protected Overridable Function CreateCallbackArgs() As EventArgs
        Return New EventArgs
    End Function

    Public Overridable Sub ExecuteCallbackDone()
        Try
            ' Runs only once the message is done. An exception thrown by the callback goes to
            ' ErrorManager instead of propagating.
            If Me.IsDone AndAlso ptfCallbackDone IsNot Nothing Then ptfCallbackDone.Invoke(Me, CreateCallbackArgs)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Public Overridable Sub ExecuteCallbackFail()
        Try
            ' Tests IsDone being False rather than booFail, so it also runs when no result arrived
            ' at all.
            If Me.IsDone = False AndAlso ptfCallbackFail IsNot Nothing Then ptfCallbackFail.Invoke(Me, CreateCallbackArgs)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region




    'PROPRIETES ==============================================================================================

    <Description("Get the age, in milliseconds, of the message to send.")>
    <ScriptIgnore()>
    Protected Friend Overridable ReadOnly Property Age() As Integer
        Get
            Dim dteRef As Date = dteEndProcess
            ' An unsent message has age 0. Otherwise age runs to the end time or, while
            ' unfinished, to now. For example, ending 1.75 s after sending gives 1750, with Int
            ' dropping any fraction before CInt.
            If dteSending = Nothing Then
                Return 0
            End If
            If dteRef = Nothing Then dteRef = Date.UtcNow
            Return CInt(Int((dteRef - dteSending).TotalMilliseconds))
        End Get
    End Property

    <Description("Get or set the response to the sent request.")>
    <ScriptIgnore()>
    Protected Friend Overridable Property Response() As MsgResponse
        Get
            Return msgResponseToRequest
        End Get
        Set(value As MsgResponse)
            'Response
            msgResponseToRequest = value

            ' Assigning Nothing clears the stored response but leaves the existing flags
            ' unchanged.
            If msgResponseToRequest IsNot Nothing Then

                'Is Ack ?
                booAck = msgResponseToRequest.IsAckFor(Me, True)
                ' An ack marks done only when AckIsDone is set. The nack check runs only for a
                ' non-ack, so one response never sets both booAck and booNack.
                If booAck Then
                    'Is done ?
                    If Me.AckIsDone Then
                        booDone = True
                    End If
                Else
                    'Is Nack ?
                    booNack = msgResponseToRequest.IsNackFor(Me, True)
                End If
            End If
        End Set
    End Property

    <Description("Get or set the result to the sent request.")>
    <ScriptIgnore()>
    Public Overridable Property Result() As MsgResult
        Get
            Return msgResultOfRequest
        End Get
        Set(value As MsgResult)
            msgResultOfRequest = value

            ' Done is checked first and fail only when not done. Any non-Nothing result ends the
            ' process, so Age is frozen on success and on failure alike.
            If msgResultOfRequest IsNot Nothing Then

                'Is Done ?
                booDone = msgResultOfRequest.IsDoneFor(Me, True)

                'Is Fail ?
                If Not booDone Then booFail = msgResultOfRequest.IsFailFor(Me, True)

                'Terminate the process
                EndProcess()
            End If
        End Set
    End Property

    <Description("Get a value indicating is the sent message has already received acknowledgement.")>
    <ScriptIgnore()>
    Protected Friend Overridable ReadOnly Property IsAck() As Boolean
        Get
            ' A done message counts as acknowledged even when no response came first.
            Return booAck OrElse IsDone
        End Get
    End Property

    <Description("Get a value indicating is the sent message was a command who has been done.")>
    <ScriptIgnore()>
    Public Overridable ReadOnly Property IsDone() As Boolean
        Get
            Return booDone
        End Get
    End Property

    <Description("Get the number of sending attempts for this message.")>
    <ScriptIgnore()>
    Public Overridable ReadOnly Property NbSendingAttempts() As Integer
        Get
            Return intNbSendingAttempts
        End Get
    End Property

    <Description("Get a value indicating if message is too old.")>
    <ScriptIgnore()>
    Public Overridable ReadOnly Property TooOld() As Boolean
        Get
            ' With the defaults, an unacked message at Age 60 001 gives True. An acked but
            ' unfinished one gives False at 90 000 and True at 120 001. Once done, IsAck is True
            ' as well, so the result is False, and an unsent message (Age 0) also gives False.
            Return (Not (IsAck OrElse Age <= DelayMaxResponse)) OrElse (Not IsDone AndAlso Age > DelayMaxResult)
        End Get
    End Property

    <Description("Get the type of result to this message who contains data.")>
    <ScriptIgnore()>
    Public Overridable ReadOnly Property DataResultType As Type
        Get
            ' Nothing here means no data result type is expected; the property is overridable for
            ' messages that carry one.
            Return Nothing
        End Get
    End Property

    <Description("Get or set the action to execute when command is done.")>
    <ScriptIgnore()>
    Public Overridable Property CallbackDone As EventHandler
        Get
            Return ptfCallbackDone
        End Get
        Set(value As EventHandler)
            ptfCallbackDone = value
        End Set
    End Property

    <Description("Get or set the action to execute when command is done.")>
    <ScriptIgnore()>
    Public Overridable Property CallbackFail As EventHandler
        Get
            Return ptfCallbackFail
        End Get
        Set(value As EventHandler)
            ptfCallbackFail = value
        End Set
    End Property

    <Description("Get or set a value indicating if this message need response and result.")>
    <ScriptIgnore()>
    Public Overridable Property NeedAnswer() As Boolean = True

    <Description("Get or set a value indicating if this message is done when acked.")>
    <ScriptIgnore()>
    Public Overridable Property AckIsDone() As Boolean = False

    <Description("Get or set the maximum delay who can be waited between sending message and response reception, for the instance.")>
    <ScriptIgnore()>
    Public Overridable Property DelayMaxResponse() As Integer = StaticDelayMaxResponse

    <Description("Get or set the maximum delay who can be waited between sending message and result reception, for the instance.")>
    <ScriptIgnore()>
    Public Overridable Property DelayMaxResult() As Integer = StaticDelayMaxResult

    <Description("Get or set the priority of message to send.")>
    <ScriptIgnore()>
    Public Overridable Property Priority() As Protocol.MsgPriority = Protocol.MsgPriority.LOW

End Class
