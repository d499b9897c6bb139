' Defines the message types: a string payload, an arrival timestamp for received messages, and a
' request-matching test for replies. A message tied to a request decides through FitToRequest
' whether it answers a given MsgToSend. MsgResponse fits when it is an ack or a nack for the
' request, and MsgResult fits when it is done or failed, while subclasses supply each concrete
' test. ScriptIgnore keeps Msg out of JavaScriptSerializer output.
Imports System.Web.Script.Serialization
Imports System.ComponentModel
''' <summary>
''' Represents a message sent or received via the communication ports.
''' </summary>
<Serializable>
Public Class MsgComm

    Protected strMsg As String

    Public Sub New()
        strMsg = String.Empty
    End Sub

    Public Sub New(strMsg_ As String)
        ' The parameterless constructor runs first and sets String.Empty, so a Nothing argument
        ' still ends up stored as Nothing.
        Me.new()
        strMsg = strMsg_
    End Sub

    Public Overrides Function ToString() As String
        Return Me.Msg
    End Function

    ''' <summary>
    ''' Get or set the string contents of the message.
    ''' </summary>
    <Description("Get or set the string contents of the message.")>
    <ScriptIgnore>
    Public Overridable Property Msg As String
        Get
            Return Me.strMsg
        End Get
        Set(value As String)
            Me.strMsg = value
        End Set
    End Property

End Class

<Serializable>
Public Class MsgReceived
    Inherits MsgComm

    ''' <summary>
    ''' The initializer and the constructor both stamp the current time, and InitArrival can be
    ''' called again later to restamp it.
    ''' </summary>
    Protected dteArrival As Date = Date.Now

    Public Sub New()
        Me.InitArrival()
    End Sub

    Protected friend Overridable Sub InitArrival()
        Me.dteArrival = Date.Now
    End Sub
    Public Overridable ReadOnly Property DateArrival As Date
        Get
            Return Me.dteArrival
        End Get
    End Property
End Class

<Serializable>
Public MustInherit Class MsgPub
    Inherits MsgReceived

    Public MustOverride Sub TracePub()

    Public MustOverride ReadOnly Property Valid As Boolean

    Public Sub New()
    End Sub

End Class

<Serializable>
Public MustInherit Class MsgReceivedOnRequest
    Inherits MsgReceived

    Public MustOverride Function FitToRequest(msgRequest_ As MsgToSend) As Boolean

    <Description("Get the enumeration used to analyze the message.")>
    <ScriptIgnore>
    Protected Overridable ReadOnly Property EnumUsed As Type
        Get
            Return Nothing
        End Get
    End Property
End Class

<Serializable>
Public MustInherit Class MsgResponse
    Inherits MsgReceivedOnRequest

    Public MustOverride Function IsAckFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean

    Public MustOverride Function IsNackFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean

    Public Sub New()
    End Sub

    Public Overrides Function FitToRequest(msgRequest_ As MsgToSend) As Boolean
        ' Passing False makes this a pure test, so checking the fit never triggers the removal
        ' that the default True asks for in a direct IsAckFor or IsNackFor call.
        Return Me.IsAckFor(msgRequest_, False) OrElse Me.IsNackFor(msgRequest_, False)
    End Function

    ''' <summary>
    ''' Get a value indicating if the command sent was invalid.
    ''' </summary>
    <Description("Get a value indicating if the command sent was invalid.")>
    <ScriptIgnore>
    Public MustOverride ReadOnly Property Invalid As Boolean
End Class

<Serializable>
Public MustInherit Class MsgResult
    Inherits MsgReceivedOnRequest

    Public MustOverride Function IsDoneFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean

    Public MustOverride Function IsFailFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean

    Public Sub New()
    End Sub

    Public Overrides Function FitToRequest(msgRequest_ As MsgToSend) As Boolean
        ' As in MsgResponse, False keeps the fit check free of the removal that a direct IsDoneFor
        ' or IsFailFor call does by default.
        Return Me.IsDoneFor(msgRequest_, False) OrElse Me.IsFailFor(msgRequest_, False)
    End Function

End Class
