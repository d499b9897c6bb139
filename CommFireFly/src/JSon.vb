' Defines the payloads that are serialized to and from the reader's JSON messages. Containers
' derived from JSonHTRBase each hold one nested settings object, and leaf classes each carry one
' value. A leaf with a tag constant returns it from MainTag, and containers pass the nested
' object's MainTag upward, so a message is identified by its innermost setting. Enumerated
' settings live in a ScriptIgnore enum property and reach the serializer through a string, integer
' or byte property that converts both ways. Constructors set defaults by writing the auto-property
' backing fields.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports CommGeneric
Imports Core


<Serializable()> _
Public Class JSonMBAddress
    Inherits JSonBase


    Public Const MBA_MAIN_TAG As String = "Address"



    Public Sub New()
        _Address = 0
    End Sub


    <Description("Get or set modbus address.")> _
    Public Property Address As Byte


    ''' <summary>
    ''' ScriptIgnore keeps MainTag out of the serialized JSON, so it only identifies the message in
    ''' code; the same holds for every MainTag override below.
    ''' </summary>
    <Description("")> _
    <ScriptIgnore> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return MBA_MAIN_TAG
        End Get
    End Property

End Class


<Serializable()> _
Public Class JSonRS485BaudRate
    Inherits JSonRS485Base


    Public Const RS_BAUDRATE_MAIN_TAG As String = "Baudrate"


    Public Sub New()
        ' Default is 9600 baud, so Baudrate reads 9600 on a new object.
        _BaudrateEnm = CommGeneric.BaudRate.B9600
    End Sub



    <Description("Get or set the baud rate in integer form.")> _
    Public Property Baudrate As Integer
        Get
            ' Turns the member name into a number by deleting every "B" and calling CInt, so B9600
            ' gives "9600" and then 9600; this depends on member names being "B" followed by
            ' digits.
            Return CInt(_BaudrateEnm.ToString.Replace("B", String.Empty))
        End Get

        Set(value As Integer)
            ' Rebuilds the member name from the number, so 19200 becomes "B19200", which is then
            ' parsed into the backing field; the TryParse result is discarded, so a rate with no
            ' matching member raises no error.
            System.Enum.TryParse("B" + value.ToString(), _BaudrateEnm)
        End Set
    End Property


    <Description("Get the main tag of this command.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return RS_BAUDRATE_MAIN_TAG
        End Get
    End Property


    ''' <summary>
    ''' This is the value actually stored; ScriptIgnore leaves it out of the JSON, where Baudrate
    ''' stands in for it.
    ''' </summary>
    <Description("Get or set the baud rate in enumerated form.")> _
    <ScriptIgnore()> _
    Public Property BaudrateEnm As CommGeneric.BaudRate

End Class


<Serializable()> _
Public Class JSonRS485Parity
    Inherits JSonRS485Base


    Public Const RS_PARITY_MAIN_TAG As String = "Parity"


    Public Sub New()
        _ParityEnm = CommGeneric.Parity.Even
    End Sub


    <Description("Get or set RS485 parity in string form.")> _
    Public Property Parity As String
        Get
            Return _ParityEnm.ToString
        End Get

        Set(value As String)
            ' Matches the string against Parity member names, case sensitively in this TryParse
            ' overload; the result is ignored, so an unmatched name raises no error.
            System.Enum.TryParse(value, _ParityEnm)
        End Set
    End Property


    <Description("Get the main tag of this command.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return RS_PARITY_MAIN_TAG
        End Get
    End Property


    <Description("Get or set RS485 parity in enumerated form.")> _
    <ScriptIgnore()> _
    Public Property ParityEnm As CommGeneric.Parity

End Class


<Serializable()> _
Public Class JSonRS485StopBit
    Inherits JSonRS485Base


    Public Const RS_STOPBIT_MAIN_TAG As String = "StopBit"


    Public Sub New()
        _StopBitEnm = StopBits.B1
    End Sub


    <Description("Get or set RS485 stop bit in byte form.")> _
    Public Property StopBit As Byte
        Get
            ' Serializes the stop bit setting as the numeric value of the StopBits member, not as
            ' its name.
            Return CByte(_StopBitEnm)
        End Get

        Set(value As Byte)
            ' Only a number defined in StopBits is stored; any other byte leaves the current
            ' setting unchanged, which is B1 on a new object.
            If System.Enum.IsDefined(GetType(StopBits), value) Then _StopBitEnm = value
        End Set
    End Property


    <Description("Get the main tag of this command.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return RS_STOPBIT_MAIN_TAG
        End Get
    End Property


    <Description("Get or set RS485 stop bit in enumerated form.")> _
    <ScriptIgnore()> _
    Public Property StopBitEnm As StopBits

End Class


<Serializable()> _
Public Class JSonEthernetContainer
    Inherits JSonHTRBase


    Public Sub New()
        ' MainTag is not overridden here, so this container reports the empty base tag whatever
        ' Ethernet holds.
        _Ethernet = Nothing
    End Sub


    <Description("Get or set the ethernet settings of reader.")> _
    Public Property Ethernet As JSonEthernetSettings

End Class


<Serializable()> _
Public Class JSonEthernetSettings
    Inherits JSonBase
    Implements IEthernetSettings


    <Description("Get or set the IP address.")> _
    Public Property IPAddress As String Implements IEthernetSettings.IPAddress

    <Description("Get or set the Network mask.")> _
    Public Property IPNetworkMask As String Implements IEthernetSettings.IPNetworkMask

    <Description("Get or set the IP gateway.")> _
    Public Property IPGateway As String Implements IEthernetSettings.IPGateway

End Class


<Serializable()> _
Public Class JSonHTRTempUnit
    Inherits JSonHTRBase


    Public Sub New()
        ' Defaults to Celsius, so TempUnit serializes as the member name "Celsius".
        _TempUnitEnm = TemperatureUnitManager.TypeTempUnit.Celsius
    End Sub


    <Description("Get the temperature unit used by the HTR, in string form.")> _
    Public Property TempUnit As String
        Get
            Return _TempUnitEnm.ToString
        End Get
        Set(value As String)
            System.Enum.TryParse(value, _TempUnitEnm)
        End Set
    End Property


    <ScriptIgnore()> _
    <Description("Get the temperature unit used by the HTR, in enumerated form.")> _
    Public Property TempUnitEnm As TemperatureUnitManager.TypeTempUnit

End Class


<Serializable()> _
Public Class JSonSDTotalSize
    Inherits JSonSDBase


    Public Const SD_TOTAL_SIZE_MAIN_TAG As String = "TotalSize"


    Public Sub New()
        _TotalSize = 0
    End Sub


    <Description("Get or set total size of SD card.")> _
    Public Property TotalSize As Integer


    <Description("Get the main tag of this command.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return SD_TOTAL_SIZE_MAIN_TAG
        End Get
    End Property

End Class


<Serializable()> _
Public Class JSonSDFreeSize
    Inherits JSonSDBase


    Public Const SD_FREE_SIZE_MAIN_TAG As String = "FreeSize"


    Public Sub New()
        _FreeSize = 0
    End Sub


    <Description("Get or set free size of SD card.")> _
    Public Property FreeSize As Integer


    <Description("Get the main tag of this command.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return SD_FREE_SIZE_MAIN_TAG
        End Get
    End Property

End Class


<Serializable()> _
Public Class JSonSDStatus
    Inherits JSonSDBase


    Public Const SD_STATUS_MAIN_TAG As String = "Status"

    ''' <summary>
    ''' Member names are the strings sent in Status. ERROR needs brackets because Error is a
    ''' Visual Basic keyword. Values are 0, 1 and 2. CRITICAL (3) is never sent: it grades the free space.
    ''' </summary>
    Public Enum SDCardStatus As Byte
        OK
        [ERROR]
        WARNING
        CRITICAL
    End Enum


    Public Sub New()
        ' Starts as OK, so Status serializes as "OK" until a value is set.
        _StatusEnm = SDCardStatus.OK
    End Sub


    <Description("Get or set the status of SD card in string form.")> _
    Public Property Status As String
        Get
            Return _StatusEnm.ToString
        End Get

        Set(value As String)
            ' A name such as "WARNING" selects that member, matched case sensitively; because the
            ' TryParse result is ignored, an unknown string raises no error.
            System.Enum.TryParse(value, _StatusEnm)
        End Set
    End Property


    <Description("Get the main tag of this command.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return SD_STATUS_MAIN_TAG
        End Get
    End Property

    <Description("Get or set the status of SD card in string form.")> _
    <ScriptIgnore()> _
    Public Property StatusEnm As SDCardStatus

End Class


<Serializable()> _
Public Class JSonAlgoInstallLocalTempAsRef
    Inherits SetAlgoInstallProperty


    Public Sub New()
        _LocalTempAsRef = False
    End Sub

    <Description("Gets or sets the flag indicating if the local temperature is used as reference.")> _
    Public Property LocalTempAsRef As Boolean

End Class


<Serializable()>
Public Class JSonAlgoInstallPhase
    Inherits SetAlgoInstallProperty

    Public Sub New()
        _PhaseForShiftedCalib = 0
    End Sub

    <Description("")> _
    Public Property PhaseForShiftedCalib As Byte

End Class


<Serializable()>
Public Class JSonDate
    Inherits JSonHTRBase


    Public Sub New()
        ' HTRDateTime's getter parses whatever this string holds.
        _UTCDateTime = String.Empty
    End Sub


    <Description("Get or set UTC date time in string form.")> _
    Public Property UTCDateTime As String


    <Description("Get or set UTC date time in date form.")> _
    <ScriptIgnore()> _
    Public Property HTRDateTime As Date
        Set(value As Date)
            ' Only the formatted string from FireFlyTools.DateTimeFirefly is kept, so reading
            ' HTRDateTime back reparses that string.
            _UTCDateTime = FireFlyTools.DateTimeFirefly(value)
        End Set

        Get
            Dim result As Date

            ' The parse success flag is not acted on, so the getter returns result as the parse
            ' call leaves it, starting from the default Date.
            If FireFlyTools.DateTimeParseFirefly(_UTCDateTime, result) Then
            End If

            Return result
        End Get
    End Property

End Class


Public Class JSonHTREraseDB
    Inherits JSonHTRBase


    Public Sub New()
        ' Defaults to True, so a new object serializes Erase as true.
        _Erase = True
    End Sub


    ''' <summary>
    ''' The brackets are needed because Erase is a Visual Basic keyword; the property name stays
    ''' Erase.
    ''' </summary>
    Public Property [Erase] As Boolean

End Class


Public Class JSonHTRReset
    Inherits JSonHTRBase


    Public Sub New()
        _Reset = True
    End Sub


    Public Property Reset As Boolean

End Class


''' <summary>
''' Common type for the SD size and status payloads, letting JSonSDContainer.MicroSD hold any of
''' them.
''' </summary>
Public Class JSonSDBase
    Inherits JSonBase

    Public Sub New()
    End Sub

End Class


<Serializable()> _
Public Class JSonSDContainer
    Inherits JSonHTRBase


    <Description("Get or set MicroSD parameters.")> _
    Public Property MicroSD As JSonSDBase


    <Description("Get the main tag of this command.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            ' Reports the nested SD object's tag, for example "FreeSize" for JSonSDFreeSize; with
            ' no MicroSD it falls back to the base tag, which is empty because JSonHTRBase does
            ' not override it.
            If MicroSD IsNot Nothing Then
                Return MicroSD.MainTag
            End If

            Return MyBase.MainTag
        End Get
    End Property

End Class


<Serializable()> _
Public Class JSonRS485Container
    Inherits JSonHTRBase


    Public Sub New()
        ' MainTag is not overridden, so this container reports an empty tag whichever RS485 object
        ' it carries.
        _RS485 = Nothing
    End Sub


    <Description("Get the RS485 parameters.")> _
    Public Property RS485 As JSonRS485Base

End Class


''' <summary>
''' Shared type for the baud rate, parity and stop bit payloads, so the single RS485 property can
''' carry any of them.
''' </summary>
Public Class JSonRS485Base
    Inherits JSonBase

    Public Sub New()
    End Sub

End Class


<Serializable()> _
Public Class JSonPDDFilter
    Inherits JSonPDDBase

    Public Sub New()
        _FilterEnabled = False
    End Sub

    Public Property FilterEnabled As Boolean

End Class
