''' <summary>
''' An object that receives data and connection changes from its communicators and passes them on
''' as events.
''' </summary>
Public Interface IDataReceiver

    Event EvtReception As ReceptionEvt
    Event EvtConnected As CommConnectionEvt
    Event EvtConnectionLost As CommConnectionEvt
    Event EvtDisconnected As CommConnectionEvt

    Sub OnReception(e As ReceptionEvtArgs)
    Sub OnConnected(iComm_ As Integer)
    Sub OnConnectionLost(iComm_ As Integer)
    Sub OnDisconnected(iComm_ As Integer)

    ''' <summary>
    ''' Get or set a value indicating if the connections must be processed one by one.
    ''' </summary>
    Property SequentialConnection As Boolean

    ''' <summary>
    ''' Get a value indicating if all communicators are connected.
    ''' </summary>
    ReadOnly Property IsConnected As Boolean

End Interface
