' Extends the partial Reader class with firmware and board fields and read-only properties, and
' declares the event-argument classes, structures, enums and delegates that reader events and
' settings use. IdLastMeasureSAW asks the DSController measure table for the main serial SNMain,
' and DefaultIP builds its address from SNMain. SAWDiagLoopDone compares two per-SAW bitfields
' that the rest of Reader fills. SAWCommitEvtArgs keeps one bitfield per SAWCommitIndex outcome,
' so one event can report every SAW's commit result. SDCardParams records which of its three
' values have been set, so callers can wait for Complete before reading the derived occupation and
' status.
Imports Core
Imports CommFireFly
Imports System.Threading
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports DB_GUI_SWG
Imports SAWSensor
Imports CommGeneric
Imports System.Net.NetworkInformation

Partial Public Class Reader
    Implements SAWSensor.ITransceiver

#Region "Fields"
    Protected _FFVersion As String
    Protected _MBVersion As String
    Protected _BoardEquipment As String()
#End Region

#Region "Properties"
    <Description("Get the ID of the last SAW who sent measurement.")>
    Public ReadOnly Property IdLastMeasureSAW() As Byte
        Get
            ' Any exception from the lookup goes to ErrorManager, and the property then returns 0
            ' instead of throwing.
            Try
                Return (DSController.DtsGUI.SAW_MEASURES.IdLastMeasure(SNMain))
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return (0)
        End Get
    End Property

    <ScriptIgnore, Description("")>
    Public ReadOnly Property FWUpdating As Boolean
        Get
            Return Me.booFWUpdating
        End Get
    End Property

    <ScriptIgnore, Description("Get the default IP.")>
    Public ReadOnly Property DefaultIP As String
        Get
            Return $"10.200.{((Me.SNMain \ Reader.IP_BYTE_DIVISOR) Mod Reader.IP_BYTE_DIVISOR)}.{((Me.SNMain Mod Reader.IP_BYTE_DIVISOR) - 10S * CType(If(Me.SNMain = 0US, True, False), Int32))}"
        End Get
    End Property

    <ScriptIgnore, Description("Get the default gateway.")>
    Public ReadOnly Property DefaultGateway As String
        Get
            Return $"10.200.0.1"
        End Get
    End Property

    <ScriptIgnore(), Description("Gets a value indicating if SAW diagnostic loop is done.")>
    Public ReadOnly Property SAWDiagLoopDone() As Boolean
        Get
            ' The > 0 guard matters because with no SAW configured both bitfields are 0 and would
            ' compare equal. Without it the loop would count as done before any SAW exists.
            Return (Me.intSAWConfiguredBitField > 0 AndAlso Me.intSAWDiagLoopBitField = Me.intSAWConfiguredBitField)
        End Get
    End Property
#End Region

End Class

#Region "EventArgs"
''' <summary>
''' The list is created in the constructor, so handlers can add serial numbers without a null check.
''' Unlike the other argument classes, this one does not inherit EventArgs.
''' </summary>
Public Class SAWRemovedEvtArgs
    Public Sub New()
        Me._SNRemoved = New List(Of String)
    End Sub
    Public ReadOnly Property SNRemoved As List(Of String)
End Class

Public Class CrazyClickerEvtArgs
    Inherits EventArgs

    Public Sub New()
        Me.Managed = False
    End Sub

    Public Property Managed As Boolean

End Class

Public Class EnvMeasEvtArgs
    Inherits EventArgs

    Public Sub New()
        Me.Measure = Nothing
    End Sub

    Public Property Measure As CommFireFly.PubMeasEnv

End Class

Public Class F0ShiftedEvtArgs
    Inherits EventArgs
    Public Sub New()
        Me.F0Shifted = Nothing
    End Sub
    Public Property F0Shifted As CommFireFly.Pubf0Shifted
End Class

Public Class SensorDiagnosticEvtArgs
    Inherits EventArgs
    Public Sub New()
        Me.SAWSensorID = 0
        Me.IsComplete = False
        Me.SAWDiagnostic = Nothing
    End Sub
    Public Property SAWSensorID As Byte
    Public Property IsComplete As Boolean
    Public Property SAWDiagnostic As SAWDiagnosticValues
End Class

Public Class HTRTaskResultEvtArgs
    Inherits EventArgs
    ''' <summary>
    ''' With no constructor, Result starts at its default value 0, which is HTRTaskResult.UNDEFINED.
    ''' </summary>
    Public Property Result As HTRTaskResult
End Class

Public Class StatusBoolEvtArgs
    Inherits EventArgs
    Public Sub New()
        Me.Status = False
    End Sub
    Public Property Status As Boolean
End Class

Public Class SAWCommitEvtArgs
    Inherits StatusBoolEvtArgs

    ''' <summary>
    ''' Holds one Integer bitfield per SAWCommitIndex value, with the slot chosen by the enum's
    ''' numeric value.
    ''' </summary>
    Protected intTabBitFields As Integer()

    Public Sub New()
        ' The upper bound 3 gives four elements, one for each of the four SAWCommitIndex members.
        ' Adding an index member without growing this array would make that index throw.
        Me.intTabBitFields = New Integer(3) {}
    End Sub

    Default Public Property SAWCommitBitField(enmIndex_ As SAWCommitIndex) As Integer
        Get
            Return Me.intTabBitFields(enmIndex_)
        End Get
        Set(value As Integer)
            Me.intTabBitFields(enmIndex_) = value
        End Set
    End Property

    ''' <summary>
    ''' Reads or sets the flag for one SAW ID inside the bitfield of the given outcome. An ID that
    ''' fails SAWTools.ValidSAWID reads as False, and a set with such an ID changes nothing.
    ''' </summary>
    Public Property SAWCommitResult(enmIndex_ As SAWCommitIndex, idSAW_ As Byte) As Boolean
        Get
            Return SAWTools.ValidSAWID(idSAW_) AndAlso Core.Tools.BitActive(Me.intTabBitFields(enmIndex_), idSAW_)
        End Get
        Set(value As Boolean)
            If SAWTools.ValidSAWID(idSAW_) Then
                Core.Tools.ActiveBit(Me.intTabBitFields(enmIndex_), idSAW_, value)
            End If
        End Set
    End Property
End Class
#End Region

#Region "Structure"
''' <summary>
''' Stop is a VB keyword, so the field name needs brackets.
''' </summary>
Public Structure TransceiverFrequencySpan
    Public start As UInt32
    Public [stop] As UInt32
    Public Sub New(start_ As UInt32, stop_ As UInt32)
        Me.start = start_
        Me.stop = stop_
    End Sub
End Structure

Public Structure Service
    Public service As ServiceName
    Public state As Byte
    Public Sub New(service_ As ServiceName, state_ As Byte)
        Me.service = service_
        Me.state = state_
    End Sub
End Structure

Public Structure TransceiverRS485Settings
    Public baudRate As BaudRate
    Public parity As Parity
    Public stopBits As StopBits

    Public Sub New(baudRate_ As BaudRate, parity_ As Parity, stopBits_ As StopBits)
        Me.baudRate = baudRate_
        Me.parity = parity_
        Me.stopBits = stopBits_
    End Sub

    ''' <summary>
    ''' Copies the three settings by chaining to the member-wise constructor.
    ''' </summary>
    Public Sub New(rsSettings_ As TransceiverRS485Settings)
        Me.New(rsSettings_.baudRate, rsSettings_.parity, rsSettings_.stopBits)
    End Sub
End Structure

Public Structure TransceiverOptionalBoards
    Public expansion As Boolean
    Public analogIOs As Boolean
    Public PDD As Boolean

    Public Sub New(expansion_ As Boolean, analogIOs_ As Boolean, PDD_ As Boolean)
        Me.expansion = expansion_
        Me.analogIOs = analogIOs_
        Me.PDD = PDD_
    End Sub
End Structure

Public Structure PartialDischargeDetectorCalibration
    Public isBaseLevelDoneOnAntennaPair1 As Boolean
    Public isReferenceLevelDoneOnAntennaPair1 As Boolean
    Public isBaseLevelDoneOnAntennaPair2 As Boolean
    Public isReferenceLevelDoneOnAntennaPair2 As Boolean
    Public isBaseLevelDoneOnAntennaPair3 As Boolean
    Public isReferenceLevelDoneOnAntennaPair3 As Boolean

    Public Sub New(isBaseLevelDoneOnAntennaPair1_ As Boolean, isReferenceLevelDoneOnAntennaPair1_ As Boolean, isBaseLevelDoneOnAntennaPair2_ As Boolean, isReferenceLevelDoneOnAntennaPair2_ As Boolean, isBaseLevelDoneOnAntennaPair3_ As Boolean, isReferenceLevelDoneOnAntennaPair3_ As Boolean)
        Me.isBaseLevelDoneOnAntennaPair1 = isBaseLevelDoneOnAntennaPair1_
        Me.isReferenceLevelDoneOnAntennaPair1 = isReferenceLevelDoneOnAntennaPair1_
        Me.isBaseLevelDoneOnAntennaPair2 = isBaseLevelDoneOnAntennaPair2_
        Me.isReferenceLevelDoneOnAntennaPair2 = isReferenceLevelDoneOnAntennaPair2_
        Me.isBaseLevelDoneOnAntennaPair3 = isBaseLevelDoneOnAntennaPair3_
        Me.isReferenceLevelDoneOnAntennaPair3 = isReferenceLevelDoneOnAntennaPair3_
    End Sub

    ''' <summary>
    ''' Flags can only be raised here, never cleared. An AntennaPairID other than PAIR1 to PAIR3
    ''' matches no Case and changes nothing, and SetReferenceLevelDone below works the same way.
    ''' </summary>
    Public Sub SetBaseLevelDone(RFAntennaPair_ As AntennaPair.AntennaPairID)
        Select Case RFAntennaPair_
            Case AntennaPair.AntennaPairID.PAIR1
                Me.isBaseLevelDoneOnAntennaPair1 = True
            Case AntennaPair.AntennaPairID.PAIR2
                Me.isBaseLevelDoneOnAntennaPair2 = True
            Case AntennaPair.AntennaPairID.PAIR3
                Me.isBaseLevelDoneOnAntennaPair3 = True
        End Select
    End Sub

    Public Sub SetReferenceLevelDone(RFAntennaPair_ As AntennaPair.AntennaPairID)
        Select Case RFAntennaPair_
            Case AntennaPair.AntennaPairID.PAIR1
                Me.isReferenceLevelDoneOnAntennaPair1 = True
            Case AntennaPair.AntennaPairID.PAIR2
                Me.isReferenceLevelDoneOnAntennaPair2 = True
            Case AntennaPair.AntennaPairID.PAIR3
                Me.isReferenceLevelDoneOnAntennaPair3 = True
        End Select
    End Sub
End Structure

Public Class SDCardParams

#Region "Fields"
    Protected enmStatus As CommFireFly.JSonSDStatus.SDCardStatus
    Protected intFree As Integer
    Protected intTotal As Integer
    ''' <summary>
    ''' Despite its name, this is a Byte of SDCardParamIndex flags that records which setters have
    ''' run, not a size.
    ''' </summary>
    Protected intFilled As Byte
#End Region

#Region "Contructor"
    Public Sub New()
        Me.enmStatus = JSonSDStatus.SDCardStatus.OK
        Me.intFree = 0
        Me.intTotal = 0
        Me.intFilled = 0
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Clears only the set-flags and leaves the stored values alone. Complete then stays False
    ''' until all three setters run again.
    ''' </summary>
    Public Sub ReInit()
        Me.intFilled = 0
    End Sub
#End Region

#Region "Properties"
    <Description("Get or set status of SD card.")>
    Public Property Status As JSonSDStatus.SDCardStatus
        Get
            Return Me.enmStatus
        End Get
        Set(value As JSonSDStatus.SDCardStatus)
            Me.enmStatus = value
            ' Each setter ORs its own SDCardParamIndex bit, so setting the same value twice is
            ' harmless and the order of the setters does not matter.
            Me.intFilled = Me.intFilled Or SDCardParamIndex.Status
        End Set
    End Property

    <Description("Get or set total SD card size.")>
    Public Property TotalSize As Integer
        Get
            Return Me.intTotal
        End Get
        Set(value As Integer)
            Me.intTotal = value
            Me.intFilled = Me.intFilled Or SDCardParamIndex.TotalSize
        End Set
    End Property

    <Description("Get or set free SD card size.")>
    Public Property FreeSize As Integer
        Get
            Return Me.intFree
        End Get
        Set(value As Integer)
            Me.intFree = value
            Me.intFilled = Me.intFilled Or SDCardParamIndex.FreeSize
        End Set
    End Property

    <Description("Get a value indicating if SD card parameters are complete.")>
    Public ReadOnly Property Complete As Boolean
        Get
            ' Complete needs all three bits, 1 Or 2 Or 4 = 7. If FreeSize is never set, the flags
            ' stay at 5 and this returns False.
            Return (Me.intFilled = (SDCardParamIndex.FreeSize Or SDCardParamIndex.Status Or SDCardParamIndex.TotalSize))
        End Get
    End Property

    <Description("Get the occupied size on SD card.")>
    Public ReadOnly Property OccupiedSize As Integer
        Get
            Return (Me.TotalSize - Me.FreeSize)
        End Get
    End Property

    <Description("Get the percent value of SD card occupation.")>
    Public ReadOnly Property PercentOccupied As Byte
        Get
            Try
                If Me.TotalSize = 0 Then
                    Return (0)
                End If
                ' Worked example: TotalSize 200 and FreeSize 40 give 160 / 200 * 100 = 80. If
                ' FreeSize exceeds TotalSize the result is negative and cannot convert to Byte.
                ' The empty Catch then falls through to return 0.
                Return (Int((Me.TotalSize - Me.FreeSize) / Me.TotalSize * 100S))
            Catch
            End Try
            Return (0)
        End Get
    End Property

    <Description("Get the free size status of the SD card.")>
    Public ReadOnly Property FreeSizeStatus As CommFireFly.JSonSDStatus.SDCardStatus
        Get
            Dim c As Byte = Me.PercentOccupied
            ' With WARNING = 25 and CRITICAL = 10, occupation below 75 % is OK, below 90 % is
            ' WARNING, and 90 % or more is CRITICAL. The earlier example of 80 % therefore gives
            ' WARNING.
            Select Case True
                Case c < 100 - SDCardOccupationLevel.WARNING
                    Return (JSonSDStatus.SDCardStatus.OK)
                Case c < 100 - SDCardOccupationLevel.CRITICAL
                    Return (JSonSDStatus.SDCardStatus.WARNING)
                Case Else
                    Return (JSonSDStatus.SDCardStatus.CRITICAL)
            End Select
        End Get
    End Property
#End Region

End Class
#End Region

#Region "Enum"
''' <summary>
''' A higher value means more charge, so levels can be compared numerically.
''' </summary>
Public Enum BatteryVoltageLevel As Byte
    FULL = 3
    WARNING = 2
    CRITICAL = 1
End Enum

''' <summary>
''' Each warning is a separate bit, so several can be combined with Or and tested with HasFlag.
''' </summary>
<Flags()>
Public Enum DeviceWarning As UInt16
    NONE = 0
    UTC_DATE_TIME_INVALID = &H1US
    FIRMWARE_BETA = &H2US
    BATTERY_LOW = &H4US
    BATTERY_CRITICAL = &H8US
    SD_CARD_OCCUPATION_WARNING = &H10US
    SD_CARD_OCCUPATION_CRITICAL = &H20US
    SD_CARD_NOT_PRESENT = &H40US
End Enum

Public Enum HTRTaskResult As Byte
    [UNDEFINED]
    [DONE]
    [TIMEOUT]
    [DISCONNECTED]
    [SPECIFIC_FAIL]
End Enum

''' <summary>
''' Phase for a shifted calibration that a reader publishes after a commit at a working point;
''' None means the commit went through.
''' </summary>
Public Enum enuPhaseForShiftedCalib As Byte
    None = 0
End Enum

Public Enum MagnitudeOffset As UInt16
    ' Values
    [MIN_VALUE] = 0US
    ''' <summary>
    ''' Valid offsets run from MIN_VALUE to MAX_VALUE in steps of STEP_VALUE, that is 0, 10, and so
    ''' on up to 4090.
    ''' </summary>
    [MAX_VALUE] = 4090US
    [STEP_VALUE] = 10US
End Enum

Public Enum NetworkInterface As Byte
    UNDEFINED = 0US
    RS485
    ETHERNET
End Enum

Public Enum OutputAlarm As Byte
    [VOLTAGE] = 24
    [CURRENT] = 100
End Enum

Public Enum PDDState As Byte
    [None] = 0
    [Present] = 1
    [Alive] = 2
End Enum

Public Enum RFOutputPower As SByte
    [MIN_ISM] = -30
    [MIN_FCC] = -55
    [MIN_SWG] = -45
    [MAX_LEGAL_ISM] = 10
    [MAX_LEGAL_FCC] = 20
    [MAX_LEGAL_SWG] = -11
    ''' <summary>
    ''' MIN and MAX_LEGAL share their values with the FCC limits. Because of that, ToString on -55
    ''' or 20 may return either name.
    ''' </summary>
    [MIN] = RFOutputPower.[MIN_FCC]
    [MAX_LEGAL] = RFOutputPower.[MAX_LEGAL_FCC]
    [MAX_HARDWARE] = 16
End Enum

Public Enum SAWCommitIndex
    [SAW_COMMIT_DONE]
    [SAW_UNCOMMIT_DONE]
    [SAW_COMMIT_FAIL]
    [SAW_UNCOMMIT_FAIL]
End Enum

Public Enum SAWSensorsAverageTime As Byte
    [MIN_VALUE] = 0US
    [MAX_VALUE] = 60US
End Enum

Public Enum SDCardOccupationLevel As Byte
    WARNING = 25
    CRITICAL = 10
End Enum

<Flags()>
Public Enum SDCardParamIndex As Byte
    Status = &H1
    FreeSize = &H2
    TotalSize = &H4
End Enum

Public Enum ServiceName As Byte
    UNDEFINED
    SAW
    PDD
End Enum

Public Enum TransceiverCurrent As Byte
    UNDEFINED = 0
    C100_MA = 100
    C120_MA = 120
    C160_MA = 160
    C200_MA = 200
End Enum

Public Enum TransceiverProduct As UInt16
    UNDEFINED = 0US
    HTR02_2AWS = &H2222US
    HTR02_6AWS = &H2262US
    HTR02_6AWS_EXT = &H2362US
End Enum

Public Enum TransceiverRFAntennaCount As Byte
    A2 = &H2
    A6 = &H6
End Enum

Public Enum TransceiverRFBoardType As Byte
    ''' <summary>
    ''' ISM_434_MHZ is 0, so an uninitialised TransceiverRFBoardType reads as ISM rather than
    ''' UNDEFINED. Check explicitly for UNDEFINED (5).
    ''' </summary>
    UNDEFINED = &H5
    ISM_434_MHZ = 0US
    FCC_440_MHZ = &H4
    FCC_915_MHZ = &H1
    SWG_440_MHZ = &H2
    SWG_915_MHZ = &H3
End Enum

Public Enum TransceiverTemperatureOperatingRange As SByte
    MIN_VALUE = -20
    MAX_VALUE = 70
End Enum

Public Enum TransceiverWidth As Byte
    ''' <summary>
    ''' Each value is the whole-millimetre part of the width, for example &amp;H2D = 45 and &amp;H43
    ''' = 67.
    ''' </summary>
    UNDEFINED = &H0US
    W22_5_MM = &H16
    W45_MM = &H2D
    W67_5_MM = &H43
    W90_MM = &H5A
End Enum
#End Region

#Region "Interface"
Public Interface IHTRTask
    Sub Start()
End Interface
#End Region

#Region "Delegate function"
Public Delegate Sub EnvMeasEvt(sender As Reader, e As EnvMeasEvtArgs)

Public Delegate Sub HTRTaskResultEvt(sender As BaseHTRTask, e As HTRTaskResultEvtArgs)

Public Delegate Sub SAWCommitEvt(sender As Reader, e As SAWCommitEvtArgs)
Public Delegate Sub SAWRemovedEvt(sender As Reader, e As SAWRemovedEvtArgs)
Public Delegate Sub StatusBoolEvt(sender As Object, e As StatusBoolEvtArgs)

Public Delegate Sub f0ShiftedEvt(sender As Reader, e As F0ShiftedEvtArgs)
Public Delegate Sub SensorDiagnosticEvt(sender_ As Reader, e_ As SensorDiagnosticEvtArgs)
#End Region
