''' <summary>
''' A set of communicators that messages are sent through. This is CommGeneric's own interface,
''' not Core.ISync: SyncManager steps SynchroComm by its TimerTick alone.
''' </summary>
Public Interface ISync

    ''' <summary>
    ''' Queue a message on the communicator n°iComm_.
    ''' </summary>
    Sub SendMessage(msg_ As MsgToSend, Optional iComm_ As Integer = 0)

    ''' <summary>
    ''' Get the communicator at the index n°index_.
    ''' </summary>
    Default ReadOnly Property Comm(ByVal index_ As Integer) As AdvancedComm

End Interface
