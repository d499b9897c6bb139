Imports System.ComponentModel
Imports Core

''' <summary>
''' Arguments of a reception: the requests that ended and the publications received since the
''' last notification. Protocol.TypePubEvtArgs may name a subclass, which needs a public
''' parameterless constructor.
''' </summary>
Public Class ReceptionEvtArgs
    Inherits EventArgs

    ''' <summary>
    ''' One list of publications per type of publication of the protocol.
    ''' </summary>
    Protected lstTabPubReceived As List(Of MsgPub)() = {}

    ''' <summary>
    ''' Get the requests ended by a done result, or by an acknowledgment when AckIsDone.
    ''' </summary>
    Public ReadOnly Property MsgExecDone As New List(Of MsgToSend)

    ''' <summary>
    ''' Get the requests ended by a fail result.
    ''' </summary>
    Public ReadOnly Property MsgExecFail As New List(Of MsgToSend)

    ''' <summary>
    ''' Get the requests that failed together because the equipment found a command invalid.
    ''' </summary>
    Public ReadOnly Property MsgInvalid As New List(Of MsgToSend)

    ''' <summary>
    ''' Get the requests refused by a non-acknowledgment once no sending attempt remained.
    ''' </summary>
    Public ReadOnly Property MsgSendFail As New List(Of MsgToSend)

    ''' <summary>
    ''' Get or set the index of the communicator that received.
    ''' </summary>
    <Description("Get or set the index of the communicator that received.")>
    Public Property IndexComm As Integer

    ''' <summary>
    ''' Get or set the message that a handler of the reception wants sent back on IndexComm.
    ''' </summary>
    <Description("Get or set the message to send back as answer.")>
    Public Property Answer As MsgToSend

    ''' <summary>
    ''' Get or set a value, set by a handler, asking to stop every communicator.
    ''' </summary>
    <Description("Get or set a value indicating if the communication must be closed.")>
    Public Property CommToClose As Boolean

    ''' <summary>
    ''' Get or set the number of types of publication. Setting it makes one empty list per type.
    ''' </summary>
    <Description("Get or set the number of types of publication.")>
    Public Property NbTypesPub As Integer
        Get
            Return Me.lstTabPubReceived.Length
        End Get
        Set(value As Integer)
            Me.lstTabPubReceived = New List(Of MsgPub)(value - 1) {}
            For i As Integer = 0 To value - 1
                Me.lstTabPubReceived(i) = New List(Of MsgPub)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Get the publications received for the type of publication n°i.
    ''' </summary>
    ''' <param name="i">The index of the type of publication.</param>
    ''' <returns>The list of publications of this type.</returns>
    Public Function PubReceived(i As Integer) As List(Of MsgPub)
        Return Me.lstTabPubReceived(i)
    End Function

    ''' <summary>
    ''' Get the number of received pubs for the type of pub in parameter.
    ''' </summary>
    <Description("Get the number of received pubs for the type of pub in parameter.")>
    Default Public Overloads ReadOnly Property NbPubsPerType(ByVal index_ As Integer) As Integer
        Get
            Try
                ' A reception that holds no publication has no list: it counts 0 of each type.
                If index_ >= Me.lstTabPubReceived.Count Then Return 0
                Return Me.lstTabPubReceived(index_).Count
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return 0
        End Get
    End Property

End Class
