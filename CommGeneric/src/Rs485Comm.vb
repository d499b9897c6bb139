Option Strict On
Option Explicit On
Option Infer Off

''' <summary>
''' Represents the range of Modbus addresses of a transceiver.
''' </summary>
Public Enum TransceiverModbusAddress As Byte
    ''' <summary>
    ''' The Modbus serial standard keeps 0 for broadcast and 1 to 247 for device addresses.
    ''' </summary>
    BROADCAST = 0
    MIN_VALUE = 1
    MAX_VALUE = 247
End Enum

''' <summary>
''' Represents the baud rates available for the serial link.
''' </summary>
Public Enum BaudRate As Byte
    ''' <summary>
    ''' The values are indexes, not bit rates; B9600 is 0.
    ''' </summary>
    B9600 = 0
    B14400 = 1
    B19200 = 2
    B28800 = 3
    B38400 = 4
    B57600 = 5
    B115200 = 6
    B230400 = 7
End Enum

''' <summary>
''' Represents the parity modes available for the serial link.
''' </summary>
Public Enum Parity As Byte
    NONE = 0
    EVEN = 1
    ODD = 2
End Enum

''' <summary>
''' Represents the numbers of stop bits available for the serial link.
''' </summary>
Public Enum StopBits As Byte
    B1 = 1
    B2 = 2
End Enum
