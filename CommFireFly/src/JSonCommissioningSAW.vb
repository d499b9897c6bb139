' Holds SAW sensor commissioning data and the containers that nest SAW, PDD and Modbus payloads
' inside a message. JSonCommissioningSAW keeps its phase and forced value in protected fields
' behind properties, and it clamps the phase to HTR_CHOICE. The containers here report the MainTag
' of the object they hold, or an empty string when they hold none.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports CommGeneric


<Serializable()> _
Public Class JSonCommissioningSAW

    ''' <summary>
    ''' Backing field of PhaseCode, shared with subclasses; the setter keeps it between 0 and
    ''' HTR_CHOICE, but subclasses can write it directly.
    ''' </summary>
    Protected intPhase As Byte

    ''' <summary>
    ''' Backing field of ForcedPhaseCode; any nonzero value makes ForcedPhase true.
    ''' </summary>
    Protected intForced As Integer

    Protected strCommitStatus As String


    ' Default HTR choice
    Public Const HTR_CHOICE As Byte = 8


    Public Sub New()
        intPhase = HTR_CHOICE
        intForced = 0
        strCommitStatus = String.Empty
        ID = 0
    End Sub


    <Description("Get or set the ID of the SAW sensor who must be commissioned, in byte form.")> _
    Public Property ID As Byte


    <Description("Get or set the best phase to talk to the SAW sensor who must be commissioned, in byte form.")> _
    Public Property PhaseCode As Byte
        Get
            Return intPhase
        End Get

        Set(value As Byte)
            ' Validate
            If value > HTR_CHOICE Then
                ' Values above 8 are clamped, not rejected, so setting 12 stores 8; values from 0
                ' to 8 are stored as given.
                value = HTR_CHOICE
            End If

            intPhase = value
        End Set
    End Property


    <Description("Get a value indicating if commissionning phase has been forced.")> _
    Public Property ForcedPhaseCode As Integer
        Get
            Return intForced
        End Get

        Set(value As Integer)
            intForced = value
        End Set
    End Property


    <Description("Get a value indicating if phase was forced.")> _
    <ScriptIgnore()> _
    Public ReadOnly Property ForcedPhase As Boolean
        Get
            ' Derived from ForcedPhaseCode and hidden from the JSON, so only the integer is sent:
            ' 0 gives False, while 1 or -1 gives True.
            Return (intForced <> 0)
        End Get
    End Property

End Class


<Serializable()> _
Public MustInherit Class JSonSAWBase
    Inherits JSonBase

End Class


<Serializable()> _
Public Class JSonSAWContainer
    Inherits JSonHTRBase


    <Description("Get the main tag of the message.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            ' With no SAW object set the message has no tag; otherwise the nested object's MainTag
            ' is reported.
            If objReadSensor Is Nothing Then
                Return String.Empty
            End If

            Return objReadSensor.MainTag
        End Get
    End Property


    Protected objReadSensor As JSonSAWBase

    Public Sub New()
        objReadSensor = Nothing
    End Sub

    Public Property SAW As JSonSAWBase
        Get
            Return objReadSensor
        End Get

        Set(value As JSonSAWBase)
            objReadSensor = value
        End Set
    End Property

End Class


<Serializable()> _
Public Class JSonCommissioningSAWContainer
    Inherits SetAlgoInstallProperty


    Public Sub New()
        _CommissioningSAW = Nothing
    End Sub


    <Description("Get or set object containing the ID of the SAW who must be commissionned.")> _
    Public Property CommissioningSAW As ReadID

End Class


<Serializable()> _
Public Class JSonPDDContainer
    Inherits JSonHTRBase

    Public Sub New()
    End Sub

    Public Property PDD As JSonPDDBase

End Class


<Serializable()> _
Public Class JSonMBAddressContainer
    Inherits JSonHTRBase


    Public Sub New()
        _ModbusRTU = Nothing
    End Sub


    <Description("Get or set object containing modbus address.")> _
    Public Property ModbusRTU As JSonMBAddress


    <Description("Get the main tag of the message.")> _
    <ScriptIgnore()> _
    Public Overrides ReadOnly Property MainTag As String
        Get
            ' A ModbusRTU object that is present yields "Address" from JSonMBAddress.MainTag; an
            ' absent one yields an empty string.
            If ModbusRTU IsNot Nothing Then
                Return ModbusRTU.MainTag
            End If

            Return String.Empty
        End Get
    End Property

End Class


<Serializable()> _
Public Class JSonPDDBase
    Inherits JSonBase

    Public Sub New()
    End Sub

End Class


<Serializable()> _
Public Class JSonPDDFreq
    Inherits JSonPDDBase

    Public Sub New()
        _MainsFreq = 0
    End Sub

    Public Property MainsFreq As Single

End Class
