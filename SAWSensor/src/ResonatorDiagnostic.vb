' Holds one resonator's diagnostic values and records which of them have been assigned. Each of
' the five tracked properties stores its value and sets its own bit in bitField, whose positions
' come from IndexResonatorDiagnostic. Complete compares that mask with all five bits set. F0 and
' the ID properties carry no bit. The ScriptIgnore properties are left out when a
' JavaScriptSerializer writes the object.
Option Strict On
Imports System.ComponentModel
Imports System.Web.Script.Serialization

<Serializable>
Public Class ResonatorDiagnostic
    ''' <summary>
    ''' Default is 360 (&amp;H168), so NumPhase reads 8 until another phase is assigned.
    ''' </summary>
    Protected intPhaseSelected As UShort = &H168
    Protected intNbPhasesDetected As UShort = 0US
    Protected sngPowerTx As Single = 0.0F
    Protected dblMMFRMean As Double = 0.0#
    Protected dblFrequencyStDev As Double = 0.0#
    ''' <summary>
    ''' Bits are only ever set, never cleared. Reassigning a property keeps its bit, and a value
    ''' once marked stays marked for the life of the object.
    ''' </summary>
    Protected bitField As UShort = 0US

    ''' <summary>
    ''' Members are bit positions in bitField. Complete counts the members, so adding one raises the
    ''' mask that Complete expects.
    ''' </summary>
    Public Enum IndexResonatorDiagnostic As Byte
        'Bits used
        PHASE = 0
        NB_PHASES = 1
        FREQUENCY_STDEV = 2
        MMFR_MEAN = 3
        POWER_TX = 4
    End Enum

    <Description("Get or set the selected phase for the SAW sensor.")>
    Public Property PhaseSelected As UShort
        Get
            Return intPhaseSelected
        End Get
        Set(value As UShort)
            intPhaseSelected = value
            ' Sets bit 0 whatever the value, even if it equals the default, so an explicit
            ' assignment of 360 still counts toward Complete.
            bitField = bitField Or 1US << IndexResonatorDiagnostic.PHASE
        End Set
    End Property

    <Description("Get or set the number of phases for the SAW sensor.")>
    Public Property NbPhasesDetected As UShort
        Get
            Return intNbPhasesDetected
        End Get
        Set(value As UShort)
            intNbPhasesDetected = value
            bitField = bitField Or 1US << IndexResonatorDiagnostic.NB_PHASES
        End Set
    End Property

    <Description("Get or set the standard deviation of frequency.")>
    Public Property FrequencyStDev As Double
        Get
            Return dblFrequencyStDev
        End Get
        Set(value As Double)
            dblFrequencyStDev = value
            bitField = bitField Or 1US << IndexResonatorDiagnostic.FREQUENCY_STDEV
        End Set
    End Property

    <Description("Get or set the mean of mMFR parameter.")>
    Public Property MMFRMean As Double
        Get
            Return dblMMFRMean
        End Get
        Set(value As Double)
            dblMMFRMean = value
            bitField = bitField Or 1US << IndexResonatorDiagnostic.MMFR_MEAN
        End Set
    End Property

    <Description("Get or set the Power Tx parameter.")>
    Public Property PowerTx As Single
        Get
            Return sngPowerTx
        End Get
        Set(value As Single)
            sngPowerTx = value
            bitField = bitField Or 1US << IndexResonatorDiagnostic.POWER_TX
        End Set
    End Property

    ''' <summary>
    ''' F0 starts as NaN and sets no bit, so its value never affects Complete.
    ''' </summary>
    <Description("Get or set the f0 parameter for the diagnostic of this resonator.")>
    Public Property F0 As Double = Double.NaN

    <Description("Get a value indicating if all JSon properties are filled.")>
    <ScriptIgnore>
    Public Overridable ReadOnly Property Complete As Boolean
        Get
            ' With five members this is 2^5 - 1 = 31. bitField is widened to Double for the
            ' comparison. Any unassigned property gives False; for example, only PowerTx missing
            ' leaves 15.
            Return bitField = (Math.Pow(2, [Enum].GetValues(GetType(ResonatorDiagnostic.IndexResonatorDiagnostic)).Length) - 1)
        End Get
    End Property

    <Description("Get or set pub ID.")>
    <ScriptIgnore>
    Public Property PubID As Integer = 0

    <Description("Get or set SAW sensor ID.")>
    <ScriptIgnore>
    Public Property SAWSensorID As Byte = 0

    <Description("Get or set respnator ID.")>
    <ScriptIgnore>
    Public Property ResonatorID As Byte = 0

    <Description("Get the number of the selected phase.")>
    <ScriptIgnore>
    Public ReadOnly Property NumPhase As Byte
        Get
            ' Integer division by 45: 90 gives 2 and 360 gives 8. A PhaseSelected of 11520 or more
            ' gives a quotient above 255, and CByte throws OverflowException.
            Return CByte(PhaseSelected \ 45US)
        End Get
    End Property
End Class
