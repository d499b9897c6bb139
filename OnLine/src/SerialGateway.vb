' Holds the serial number, COM port, display name and protocol image of one serial gateway, all
' set once in the constructor and exposed only through read-only properties. Invalid input leaves
' the strings empty and the image Nothing rather than throwing, so an empty SerialNumber marks a
' rejected gateway.
Imports System.ComponentModel
Imports System.Drawing

Public Class SerialGateway
#Region "ENUMERATION"
    Public Enum DeviceID As Byte
        TYPE           'Adapter type.
        COM_PORT       'Adapter COM port.
    End Enum
#End Region

#Region "CONSTANTS"
    Public Const ENUMERATOR As String = "FTDIBUS"
    Public Const VENDOR_ID As String = "0403"
    Public Const PRODUCT_ID As String = "6001"
    ''' <summary>
    ''' The shortest serial number the constructor accepts, so "AB" is rejected while "SER1" passes.
    ''' </summary>
    Public Const PREFIX_SERIAL_NUMBER_ID_CHARACTER_COUNT As Byte = 3
    Public Const PREFIX_USB_RS485_CONVERTER_SERIAL_NUMBER_ID As String = "SER"
    Public Const TYPE_ID As String = "USB Serial Port"
#End Region

#Region "CONSTRUCTORS"
    Public Sub New(ByVal serialGatewaySerialNumber_ As String, ByVal serialGatewayCOMPort_ As String)
        'Preset all properties.
        _Name = String.Empty
        _SerialNumber = String.Empty
        _COMPort = String.Empty
        _ProtocolImage = Nothing

        'Validate serial gateway serial number.
        If String.IsNullOrWhiteSpace(serialGatewaySerialNumber_) Then Exit Sub
        If String.IsNullOrWhiteSpace(serialGatewayCOMPort_) Then Exit Sub
        ' Upper-casing before storing means "ser123" is kept as "SER123".
        serialGatewaySerialNumber_ = serialGatewaySerialNumber_.ToUpper
        ' A two-character serial such as "AB" exits here with every property still at its preset.
        If (serialGatewaySerialNumber_.Length < PREFIX_SERIAL_NUMBER_ID_CHARACTER_COUNT) Then Exit Sub
        ' No exit follows this point, so the serial number, name, image and COM port are either
        ' all set or all left at their presets.
        _SerialNumber = serialGatewaySerialNumber_

        _Name = "RS485/USB converter"
        _ProtocolImage = My.Resources.Modbus32
        _COMPort = serialGatewayCOMPort_
    End Sub
#End Region

#Region "PROPERTIES"
    Private _Name As String
    <Description("Get serial gateway name.")> ReadOnly Property Name() As String
        Get
            Return _Name
        End Get
    End Property

    Private _SerialNumber As String
    <Description("Get serial gateway serial number.")> ReadOnly Property SerialNumber() As String
        Get
            Return _SerialNumber
        End Get
    End Property

    Private _COMPort As String
    <Description("Get serial gateway COM port.")> ReadOnly Property COMPort() As String
        Get
            Return _COMPort
        End Get
    End Property

    Private _ProtocolImage As Image
    <Description("Get serial gateway protocol image.")> ReadOnly Property ProtocolImage() As Image
        Get
            Return Me._ProtocolImage
        End Get
    End Property
#End Region
End Class
