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
