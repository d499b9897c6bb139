''' <summary>
''' Arguments of a change of the connection state of a communicator.
''' </summary>
Public Class CommEvtArgs
    Inherits EventArgs

    ''' <summary>
    ''' Get or set the index of the communicator in its SynchroComm.
    ''' </summary>
    Public Property IndexComm As Integer

    ''' <summary>
    ''' Get or set the text that tells of the change, e.g. "CONNECTED WITH THE READER " and the
    ''' communicator.
    ''' </summary>
    Public Property Notif As String

End Class
