Option Strict On
Option Explicit On
Option Infer Off

Imports System.Collections.Concurrent
Imports System.ComponentModel
Imports Core

''' <summary>
''' Provides properties and methods for implementing communication protocol in the developed application.
''' </summary>
Public Class Protocol
    ''' <summary>
    ''' Represent a sender that is able to send a given text message.
    ''' The caller of this sender must format the message related to its communication language (specific to the developed DRIVER).
    ''' </summary>
    ''' <param name="strMsg_">The message to send</param>
    ''' <returns>A value indicating that the message is sent to the remote object that will receive it.</returns>
    Public Delegate Function ASNSender(strMsg_ As String) As Boolean

    ''' <summary>
    ''' Represents the priority levels of a message to send.
    ''' </summary>
    Public Enum MsgPriority As Byte
        ''' <summary>
        ''' The values index coqTabMsgToSend, which holds exactly three queues, one per level. A new
        ''' level needs a new queue both there and in Purge.
        ''' </summary>
        LOW = 0
        NORMAL = 1
        HIGH = 2
    End Enum

    ''' <summary>
    ''' Represents the different types of texts that could be received (from serial port or network).
    ''' </summary>
    Public Enum ReceptionType As Byte
        ''' <summary>
        ''' Represents the reception of a text that have the format of an acknownledgment or a non-acknownledgment.
        ''' </summary>
        ACK_NACK = 0
        ''' <summary>
        ''' Represents the reception of the result of a treatment that have failed or finished succesfully.
        ''' </summary>
        DONE_FAIL = 1
        ''' <summary>
        ''' Represents the reception of a text that is sent by the equipment (asynchrone message). 
        ''' </summary>
        PUB = 2
    End Enum

    ''' <summary>
    ''' Represents the different types of result.
    ''' </summary>
    Public Enum ResultType As Byte
        ''' <summary>
        ''' Represents a notification of success or fail.
        ''' </summary>
        SIMPLE_RESULT
        ''' <summary>
        ''' Represents the request of some datas. The reply contains the needed datas.
        ''' </summary>
        DATA_RESULT
        ''' <summary>
        ''' A text or a message that is not a result.
        ''' </summary>
        NOT_RESULT
    End Enum

    ''' <summary>
    ''' Represents the maximum number of sending attempts for a message sent to the equipment.
    ''' </summary>
    Public Const NB_MAX_SENDING_ATTEMPTS As Integer = 2
    ''' <summary>
    ''' An array of list of all publications sent by the communicator and not yet treated.
    ''' </summary>
    Protected lstTabPubReceived As List(Of MsgPub)() = {New List(Of MsgPub)}
    ''' <summary>
    ''' A list of all responses sent by the communicator and not yet treated.
    ''' </summary>
    Protected coqResponsesReceived As New ConcurrentQueue(Of MsgResponse)
    ''' <summary>
    ''' A list of all results sent by the communicator and not yet treated.
    ''' </summary>
    Protected coqResultReceived As New ConcurrentQueue(Of MsgResult)
    ''' <summary>
    ''' The array of list of messages to send.
    ''' </summary>
    Protected coqTabMsgToSend As ConcurrentQueue(Of MsgToSend)() = {
        New ConcurrentQueue(Of MsgToSend), New ConcurrentQueue(Of MsgToSend), New ConcurrentQueue(Of MsgToSend)
    }
    ''' <summary>
    ''' The list of message to send that need an answer and that are already sent.
    ''' </summary>
    Protected lstMsgSentWaiting As New List(Of MsgToSend)
    ''' <summary>
    ''' The type of reception that is actually waiting for
    ''' </summary>
    Protected typDataResult As Type
    ''' <summary>
    ''' The actual truncated message. May be empty when the read buffer is empty.
    ''' </summary>
    Protected strTruncatedMsg As String = String.Empty
    ''' <summary>
    ''' A value indicating if a process is pending for an answer from the righ equipment to allow sending the next command.
    ''' </summary>
    Protected booWaitAnswer As Boolean = True
    ''' <summary>
    ''' Represent the type of the reception just achieved.
    ''' </summary>
    Protected intReceptionFlags As Byte = CByte(0)
    Protected typMsgToSend As Type = GetType(MsgToSend)
    Protected typPubEvtArgs As Type = GetType(ReceptionEvtArgs)
    Protected typMsgResponse As Type = GetType(MsgResponse)
    Protected typMsgResult As Type = GetType(MsgResult)
    ''' <summary>
    ''' Index i of this array is the typeIndex_ given to ASNTryCreatePub and the index of the
    ''' matching list in lstTabPubReceived. The TypesMsgPub setter keeps both in step.
    ''' </summary>
    Protected tabTypesMsgPub As Type() = {GetType(MsgPub)}

    Public Sub New()
        ' Copies the default of 2 attempts. A message is sent again only while its attempt count
        ' is below this value.
        Me.NbMaxSendingAttempts = NB_MAX_SENDING_ATTEMPTS
    End Sub

    ''' <summary>
    ''' Split the given message to text that would represent single reception for the object who requested.
    ''' </summary>
    ''' <param name="strMsg_">Full text message to split</param>
    Protected Overridable Function SplitMsg(strMsg_ As String) As String()
        ' By default the whole text is one part. Overrides must return at least one element,
        ' because the caller treats the last element as a possibly incomplete tail.
        Return {strMsg_}
    End Function

    ''' <summary>
    ''' Create the notification arguments of the type set for the receptions.
    ''' </summary>
    Protected Friend Overridable Function CreateReceptionEvtArgs() As ReceptionEvtArgs
        ' Needs typPubEvtArgs to be a type with a public parameterless constructor. It is Nothing
        ' after TypePubEvtArgs was given a rejected type, and then this call throws.
        Return CType(Activator.CreateInstance(Me.typPubEvtArgs), ReceptionEvtArgs)
    End Function

    ''' <summary>
    ''' Purge all list of message to send and all responses and results received and not yet processed.
    ''' </summary>
    Public Overridable Sub Purge()
        ' The queues are replaced, not drained, so a reference taken before the purge still sees
        ' the old content. lstMsgSentWaiting, the publication lists and intReceptionFlags are left
        ' as they are.
        Me.coqTabMsgToSend = {
            New ConcurrentQueue(Of MsgToSend), New ConcurrentQueue(Of MsgToSend), New ConcurrentQueue(Of MsgToSend)
        }
        Me.coqResponsesReceived = New ConcurrentQueue(Of MsgResponse)
        Me.coqResultReceived = New ConcurrentQueue(Of MsgResult)
    End Sub

    ''' <summary>
    ''' Try to create a MsgToSend object with the given content
    ''' </summary>
    ''' <param name="strMsg_">Message to create in an object</param>
    ''' <param name="msg_">The created message or nothing</param>
    ''' <returns></returns>
    Protected Overridable Function CreateMessageToSend(strMsg_ As String, ByRef msg_ As MsgToSend) As Boolean
        Try
            ' Needs typMsgToSend set to a type with a public parameterless constructor. On failure
            ' the error is logged and False is returned.
            msg_ = CType(Activator.CreateInstance(Me.typMsgToSend), MsgToSend)
            msg_.Msg = strMsg_
            ' With NeedAnswer False the message never enters lstMsgSentWaiting, so it never holds
            ' back the next send.
            msg_.NeedAnswer = False 'For generic sending
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Check in the different queue messages to send and give the one with the highest priority.
    ''' </summary>
    ''' <param name="msg_">The message with the highest priority or nothing</param>
    ''' <param name="priority_">The value of its priority level</param>
    ''' <returns>A status indication if a message was found in the already sorted list</returns>
    Protected Overridable Function TryPeek(ByRef msg_ As MsgToSend, ByRef priority_ As MsgPriority) As Boolean
        Try
            'We should be secure in terms of integrity. That's the reason why we extract the values here
            For Each priority_ In System.Enum.GetValues(GetType(MsgPriority)).Cast(Of MsgPriority).Reverse()
                ' The enum value is the queue index, and the first non-empty queue from HIGH down
                ' to LOW wins. The message is only peeked, so it stays queued until
                ' ASNDeQueueMsgToSend removes it after a successful send.
                If coqTabMsgToSend(priority_).TryPeek(msg_) Then Return True
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        ' Reached when every queue is empty or the scan threw.
        msg_ = Nothing
        priority_ = MsgPriority.LOW

        Return False
    End Function

    ''' <summary>
    ''' Check if the given message is a result for some treatment or not.
    ''' </summary>
    ''' <param name="strResult_">The content of the message.</param>
    ''' <returns>The result type of the received message</returns>
    Protected Overridable Function IsDataResult(strResult_ As String) As ResultType
        Return ResultType.NOT_RESULT
    End Function

    ''' <summary>
    ''' Delete all old messages or messages to send after a connexion losing.
    ''' </summary>
    ''' <param name="typ_">The type of the message to delete</param>
    Public Sub DeleteWaitingMsg(Optional typ_ As Type = Nothing)
        Dim i As Integer

        Try
            If typ_ Is Nothing Then
                'Because of this line, no remaining messages need an ACK.
                Me.lstMsgSentWaiting.Clear()
            Else
                ' The index advances only when nothing was removed, so the entry shifted into slot
                ' i is checked too and every matching message goes.
                While i < Me.lstMsgSentWaiting.Count
                    If Tools.CompareType(Me.lstMsgSentWaiting(i), typ_) Then
                        'We assume that there is only one type to remove at all.
                        Me.lstMsgSentWaiting.RemoveAt(i)
                    Else
                        i += 1
                    End If
                End While
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Split the given received text and put each part in the matching reception queue.
    ''' </summary>
    ''' <param name="strMsg_">The received text</param>
    ''' <returns>A value indicating if every part was recognized</returns>
    Public Function ASNProcessReceivedMsg(strMsg_ As String) As Boolean
        Dim booRes As Boolean = True
        Dim strPart As String
        Dim tabMsg As String() = Me.SplitMsg(strMsg_)
        Dim iFlag As Byte
        Dim i As Integer

        ' Each part is tried alone first. A failing first part is retried with the tail kept from
        ' the previous call in front, so a tail 'AB' and a first part 'CD' are retried as 'ABCD'.
        ' Any recognized part clears the tail.
        For i = 0 To UBound(tabMsg)
            strPart = tabMsg(i)
            ErrorManager.TraceAction("Rx: " & strPart)
            If Me.ASNEnQueueReceivedMsg(strPart, iFlag) Then
                Me.intReceptionFlags = Me.intReceptionFlags Or iFlag
                Me.strTruncatedMsg = String.Empty
            Else
                If i = 0 AndAlso Not String.IsNullOrEmpty(Me.strTruncatedMsg) Then
                    strPart = Me.strTruncatedMsg & strPart
                    If Me.ASNEnQueueReceivedMsg(strPart, iFlag) Then
                        Me.intReceptionFlags = Me.intReceptionFlags Or iFlag
                        Me.strTruncatedMsg = String.Empty
                        Continue For
                    End If
                End If
                ' A failing last part becomes the new tail and does not make the result False.
                ' With a single part, a failed retry keeps the joined text, so the tail grows
                ' until a retry is recognized.
                If i = UBound(tabMsg) Then
                    Me.strTruncatedMsg = strPart
                    Exit For
                End If
                ' A failing part that is neither rescued nor last is dropped.
                booRes = False
            End If
        Next

        Return booRes
    End Function

    ''' <summary>
    ''' Put the given text in the queue of responses, results or publications.
    ''' </summary>
    ''' <param name="strMsg_">The received text</param>
    ''' <param name="iFlag_">The flag of the reception type</param>
    Protected Overridable Function ASNEnQueueReceivedMsg(strMsg_ As String, ByRef iFlag_ As Byte) As Boolean
        iFlag_ = 0
        ' Checked in this order and the first match wins, so a text accepted as a response is
        ' never tried as a result or publication. Flags 1, 2 and 4 are the bits tested by
        ' SYNDeQueueResReceived and SYNDeQueuePubReceived.
        If Me.ASNEnQueueResponse(strMsg_) Then
            iFlag_ = 1
            Return True
        ElseIf Me.ASNEnQueueResult(strMsg_) Then
            iFlag_ = 2
            Return True
        ElseIf Me.ASNEnQueuePub(strMsg_, iFlag_) Then
            ' This replaces the per-type bit set by ASNEnQueuePub, so callers only get 4 for a
            ' publication.
            iFlag_ = 4
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Send the message with the highest priority through the given sender.
    ''' </summary>
    ''' <param name="ptfSender_">The sender to use</param>
    ''' <returns>A value indicating if a message was sent</returns>
    Protected Friend Overridable Function ASNDeQueueMsgToSend(ptfSender_ As ASNSender) As Boolean
        Dim msg As MsgToSend = Nothing
        Dim priority As MsgPriority = MsgPriority.LOW

        Try
            ' While WaitAnswer is set, nothing is sent as long as one message still waits for an
            ' answer.
            If Me.booWaitAnswer AndAlso Me.lstMsgSentWaiting.Count > 0 Then Return False
            ' Peeked, not dequeued, so a refused send leaves the message at the head of its queue
            ' for the next call.
            If Me.TryPeek(msg, priority) Then
                If Not ptfSender_.Invoke(msg.ToString()) Then Return False
                If msg.NeedAnswer Then
                    Me.lstMsgSentWaiting.Add(msg)
                    ' Only the last message sent with NeedAnswer decides typDataResult.
                    Me.typDataResult = msg.DataResultType
                End If
                ErrorManager.TraceAction("Tx: " & msg.ToString())
                ' Dequeued only after the send succeeded. msg is overwritten by the dequeued item,
                ' which is the peeked one only while this method is the sole consumer of the
                ' queues.
                Me.coqTabMsgToSend(priority).TryDequeue(msg)
                msg.InitDateSending()
                Return True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    Protected Overridable Function ASNEnQueueResponse(strMsg_ As String) As Boolean
        Dim response As MsgResponse = Nothing

        Try
            If Me.ASNTryCreateResponse(strMsg_, response) Then
                Me.coqResponsesReceived.Enqueue(response)
                Return True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    Protected Overridable Function ASNEnQueueResult(strMsg_ As String) As Boolean
        Dim result As MsgResult = Nothing

        Try
            If Me.ASNTryCreateResult(strMsg_, result) Then
                Me.coqResultReceived.Enqueue(result)
                Return True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    Protected Overridable Function ASNEnQueuePub(strMsg_ As String, ByRef recvFlags_ As Byte) As Boolean
        Dim i As Integer
        Dim pub As MsgPub = Nothing

        Try
            For i = 0 To UBound(Me.lstTabPubReceived)
                ' Publication types are tried in array order, and the first type that accepts the
                ' text takes it.
                If Me.ASNTryCreatePub(strMsg_, i, pub) Then
                    Me.lstTabPubReceived(i).Add(pub)
                    ' Index 0 sets 8, index 1 sets 16, and so on, leaving 1, 2 and 4 to responses,
                    ' results and the publication flag. What lies above a byte is dropped.
                    recvFlags_ = recvFlags_ Or CByte((1US << (i + 2 + 1)) And &HFFUS)
                    Return True
                End If
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' These defaults accept nothing. The text is ByRef, but the callers pass their own ByVal
    ''' parameter, so a change made by an override does not reach ASNProcessReceivedMsg.
    ''' </summary>
    Protected Overridable Function ASNTryCreateResponse(ByRef strResponse_ As String, ByRef msgResponse_ As MsgResponse) As Boolean
        Return False
    End Function

    Protected Overridable Function ASNTryCreateResult(ByRef strResult_ As String, ByRef msgResult_ As MsgResult) As Boolean
        Return False
    End Function

    Protected Overridable Function ASNTryCreatePub(ByRef strPub_ As String, typeIndex_ As Integer, ByRef msgPub_ As MsgPub) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Create a message with the given text and put it in the queue of messages to send.
    ''' </summary>
    ''' <param name="strMsg_">The text to send</param>
    Public Overridable Function SYNEnQueueMsgToSend(strMsg_ As String) As Boolean
        Dim msg As MsgToSend = Nothing

        Try
            If Me.CreateMessageToSend(strMsg_, msg) Then Return Me.SYNEnQueueMsgToSend(msg)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Put the given message in the queue of its priority.
    ''' </summary>
    ''' <param name="msg_">The message to send</param>
    Public Overridable Function SYNEnQueueMsgToSend(msg_ As MsgToSend) As Boolean
        Try
            ' Priority is the queue index. A Nothing message or a priority outside 0 to 2 throws
            ' here, is logged and gives False.
            Me.coqTabMsgToSend(msg_.Priority).Enqueue(msg_)
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Match the responses and results received with the messages sent and waiting for an answer.
    ''' </summary>
    ''' <param name="e_">The notification to fill</param>
    Protected Overridable Function SYNDeQueueResReceived(ByRef e_ As ReceptionEvtArgs) As Boolean
        Dim booRes As Boolean
        Dim response As MsgResponse = Nothing
        Dim result As MsgResult = Nothing

        booRes = False
        Try
            Dim msg As MsgToSend
            Dim i As Integer

            ' Responses are drained only when bit 1 was set; otherwise they stay queued until a
            ' later reception sets it.
            If (Me.intReceptionFlags And 1) <> 0 Then
                While Me.coqResponsesReceived.TryDequeue(response)
                    ' An invalid response fails every waiting message at once and returns. The
                    ' remaining responses and all results stay queued, and SYNSendOldMessagesAgain
                    ' is not run in this call.
                    If response.Invalid Then
                        e_.MsgInvalid.AddRange(Me.lstMsgSentWaiting)
                        Me.lstMsgSentWaiting.Clear()
                        Me.NotifyFailForInvalid(e_.MsgInvalid)
                        Return True
                    End If
                    i = 0
                    While i < Me.lstMsgSentWaiting.Count
                        msg = Me.lstMsgSentWaiting(i)
                        ' One response is checked against every waiting message, so it can match
                        ' several.
                        If Not response.FitToRequest(msg) Then
                            i += 1
                        Else
                            msg.Response = response
                            ' An acknowledgment ends the request only when AckIsDone; otherwise
                            ' the message keeps waiting for its result.
                            If msg.IsAck Then
                                If msg.AckIsDone Then
                                    Me.lstMsgSentWaiting.RemoveAt(i)
                                    e_.MsgExecDone.Add(msg)
                                    msg.ExecuteCallbackDone()
                                End If
                                i += 1
                            Else
                                ' A non-acknowledgment sends the message again while attempts
                                ' remain, otherwise reports it in MsgSendFail. Either way it
                                ' leaves the waiting list.
                                If msg.NbSendingAttempts < Me.NbMaxSendingAttempts Then
                                    msg.ResetMessage()
                                    Me.SYNEnQueueMsgToSend(msg)
                                Else
                                    e_.MsgSendFail.Add(msg)
                                End If
                                Me.lstMsgSentWaiting.RemoveAt(i)
                            End If
                        End If
                    End While
                End While
                booRes = True
            End If

            If (Me.intReceptionFlags And 2) > 0 Then
                While Me.coqResultReceived.TryDequeue(result)
                    i = 0
                    While i < Me.lstMsgSentWaiting.Count
                        msg = Me.lstMsgSentWaiting(i)
                        If Not result.FitToRequest(msg) Then
                            i += 1
                        Else
                            ' A matching result always ends the request, and IsDone picks the done
                            ' or the fail callback.
                            Me.lstMsgSentWaiting.RemoveAt(i)
                            msg.Result = result
                            If msg.IsDone Then
                                e_.MsgExecDone.Add(msg)
                                msg.ExecuteCallbackDone()
                            Else
                                e_.MsgExecFail.Add(msg)
                                msg.ExecuteCallbackFail()
                            End If
                        End If
                    End While
                End While
                booRes = True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            booRes = False
        End Try

        ' Runs after both passes, also when one of them threw.
        Me.SYNSendOldMessagesAgain()

        Return booRes
    End Function

    ''' <summary>
    ''' Execute the fail callback of each given invalid message.
    ''' </summary>
    ''' <param name="lstInvalid_">The invalid messages</param>
    Protected Sub NotifyFailForInvalid(lstInvalid_ As List(Of MsgToSend))
        Dim msg As MsgToSend

        Try
            For Each msg In lstInvalid_
                msg.ExecuteCallbackFail()
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Send again the messages that waited too long for an answer, or end them when no attempt remains.
    ''' </summary>
    Protected Friend Sub SYNSendOldMessagesAgain()
        Dim i As UShort

        Try
            ' Removal does not advance i, so the shifted entry is checked next.
            While i < Me.lstMsgSentWaiting.Count
                Dim msg As MsgToSend = Me.lstMsgSentWaiting(i)
                If msg IsNot Nothing AndAlso msg.TooOld Then
                    Me.lstMsgSentWaiting.RemoveAt(i)
                    ' Expired messages with attempts left are queued again at their own priority.
                    ' The others end with the fail callback and are not added to any notification.
                    If msg.NbSendingAttempts < Me.NbMaxSendingAttempts Then
                        msg.ResetMessage()
                        Me.SYNEnQueueMsgToSend(msg)
                    Else
                        msg.EndProcess()
                        msg.ExecuteCallbackFail()
                    End If
                Else
                    i += 1US
                End If
            End While
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Move the publications received into the given notification.
    ''' </summary>
    ''' <param name="e_">The notification to fill</param>
    Protected Overridable Function SYNDeQueuePubReceived(ByRef e_ As ReceptionEvtArgs) As Boolean
        Try
            If (Me.intReceptionFlags And 4) <> 0 Then
                ' NbTypesPub is set before PubReceived is indexed with one slot per publication
                ' type.
                e_.NbTypesPub = Me.lstTabPubReceived.Length
                Dim i As Integer
                For i = 0 To UBound(Me.lstTabPubReceived)
                    ' Copied, then cleared, so each publication is delivered once.
                    e_.PubReceived(i).AddRange(Me.lstTabPubReceived(i).ToArray())
                    Me.lstTabPubReceived(i).Clear()
                Next
                Return True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Fill the given notification with all the receptions waiting.
    ''' </summary>
    ''' <param name="e_">The notification to fill</param>
    Protected Friend Overridable Function SYNDeQueueMsgReceived(ByRef e_ As ReceptionEvtArgs) As Boolean
        Dim booRes As Boolean = False

        Try
            booRes = Me.SYNDeQueueResReceived(e_)
            ' Both passes always run, and the result is True when either one delivered something.
            booRes = If(Me.SYNDeQueuePubReceived(e_), True, booRes)
            ' All flags are reset, even for items the passes left queued. Such items wait until a
            ' new reception of their kind sets the flag again.
            Me.intReceptionFlags = 0
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Return booRes
    End Function

    ''' <summary>
    ''' Create a notification filled with the receptions waiting, or nothing when there is none.
    ''' </summary>
    Protected Friend Function SYNCreateFillNotif() As ReceptionEvtArgs
        Dim args As ReceptionEvtArgs

        ' AreReceptionsWaiting counts the queues, not the flags, so the notification can still
        ' come back Nothing when queued items have no flag set.
        If Me.AreReceptionsWaiting Then
            args = Me.CreateReceptionEvtArgs()
            If Me.SYNDeQueueMsgReceived(args) Then Return args
        End If

        Return Nothing
    End Function

    <Description("Get a value indicating if receptions are waiting to be processed.")>
    Public ReadOnly Property AreReceptionsWaiting As Boolean
        Get
            Return Me.lstTabPubReceived.Sum(Function(lst) lst.Count) + Me.coqResponsesReceived.Count + Me.coqResultReceived.Count > 0
        End Get
    End Property

    <Description("Get or set the maximum number of sending attempts.")>
    Public Overridable Property NbMaxSendingAttempts As Integer

    <Description("Get or set the type of message to send with the protocol.")>
    Public Overridable Property TypeMsgToSend As Type
        Get
            Return Me.typMsgToSend
        End Get
        Protected Friend Set(value As Type)
            ' Nothing, or a type not derived from MsgToSend, stores Nothing rather than keeping
            ' the previous value. IsSubclassOf is False for the base type itself, so
            ' GetType(MsgToSend) is rejected too.
            Me.typMsgToSend = Nothing
            If value IsNot Nothing AndAlso value.IsSubclassOf(GetType(MsgToSend)) Then Me.typMsgToSend = value
        End Set
    End Property

    <Description("Get or set the type of notification raised by the communicator object.")>
    Public Overridable Property TypePubEvtArgs As Type
        Get
            Return Me.typPubEvtArgs
        End Get
        Protected Friend Set(value As Type)
            ' Same rule: only a strict subclass of ReceptionEvtArgs is kept, otherwise Nothing.
            Me.typPubEvtArgs = Nothing
            If value IsNot Nothing AndAlso value.IsSubclassOf(GetType(ReceptionEvtArgs)) Then Me.typPubEvtArgs = value
        End Set
    End Property

    <Description("Get or set the type of response: type used for set must inherit MsgResponse.")>
    Public Overridable Property TypeMsgResponse As Type
        Get
            Return Me.typMsgResponse
        End Get
        Protected Friend Set(value As Type)
            ' Same rule: only a strict subclass of MsgResponse is kept, otherwise Nothing.
            Me.typMsgResponse = Nothing
            If value IsNot Nothing AndAlso value.IsSubclassOf(GetType(MsgResponse)) Then Me.typMsgResponse = value
        End Set
    End Property

    <Description("Get or set the type of result: type used for set must inherit MsgResult.")>
    Public Overridable Property TypeMsgResult As Type
        Get
            Return Me.typMsgResult
        End Get
        Protected Friend Set(value As Type)
            ' Same rule: only a strict subclass of MsgResult is kept, otherwise Nothing.
            Me.typMsgResult = Nothing
            If value IsNot Nothing AndAlso value.IsSubclassOf(GetType(MsgResult)) Then Me.typMsgResult = value
        End Set
    End Property

    <Description("Get the array of pub messages types, who must inherit MsgPub.")>
    Public Overridable Property TypesMsgPub As Type()
        Get
            Return Me.tabTypesMsgPub
        End Get
        Protected Friend Set(value As Type())
            Dim lst As New List(Of Type)
            Me.tabTypesMsgPub = New Type() {}
            ' With Nothing the setter leaves no types, but lstTabPubReceived keeps its old lists.
            If value Is Nothing Then Return
            Dim i As Integer
            For i = 0 To UBound(value)
                ' Entries that are Nothing or not strict subclasses of MsgPub are dropped, so the
                ' indexes after a dropped entry shift down.
                If value(i) IsNot Nothing AndAlso value(i).IsSubclassOf(GetType(MsgPub)) Then lst.Add(value(i))
            Next
            Me.tabTypesMsgPub = lst.ToArray()
            ' One list per kept type, and publications not yet delivered are discarded. With no
            ' type kept, UBound is -1 and the array is empty.
            Me.lstTabPubReceived = New List(Of MsgPub)(UBound(Me.tabTypesMsgPub)) {}
            For i = 0 To UBound(Me.lstTabPubReceived)
                Me.lstTabPubReceived(i) = New List(Of MsgPub)
            Next
        End Set
    End Property

    <Description("Get or set a value indicating if the communicator must wait an answer after sending a message before sending next message.")>
    Public Property WaitAnswer As Boolean
        Get
            Return Me.booWaitAnswer
        End Get
        Set(value As Boolean)
            ' When False, messages are sent even while others still wait for their answer. The
            ' default is True.
            Me.booWaitAnswer = value
        End Set
    End Property
End Class
