' Holds the result an HTR sends back to the GUI for commands. The Done, Fail and Locked setters
' append command names to protected lists, which IsDoneFor and IsFailFor hand to the inherited
' PropertyInMsgToSend together with the request. MsgHTRToGUI__ResultREAD adds the values read back
' from the reader. Its string or integer properties (Mode, TempUnit, Status, Baudrate, Parity,
' StopBit) write through to enum-typed properties marked ScriptIgnore, so JavaScriptSerializer
' sees only the string forms while code works with the enums. Read-only properties derive a date,
' a commit date and a phase offset from the raw fields and fall back to fixed values on failure.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports CommFirefly.FireFlyTools
Imports CommGeneric
Imports SAWSensor
Imports Core

<Serializable()> _
Public Class MsgHTRToGUI__Result
  Inherits MsgResult

  ''' <summary>
  ''' Filled only by the Done setter; read by the Done getter and by IsDoneFor.
  ''' </summary>
  Protected lstDoneCommands As New List(Of String)
  ''' <summary>
  ''' Collects every name set through Fail or Locked, so IsFailFor and FailedCommands treat a locked
  ''' command as a failure.
  ''' </summary>
  Protected lstFailCommands As New List(Of String)
  ''' <summary>
  ''' Holds only names set through Fail. It backs the Fail getter, so locked commands are not echoed
  ''' back as Fail.
  ''' </summary>
  Protected lstFFURCommands As New List(Of String)
  Protected lstLockCommands As New List(Of String)

  ''' <summary>
  ''' Matching is left to the inherited PropertyInMsgToSend, which gets the done list, the request
  ''' and the removal flag exactly as received.
  ''' </summary>
  Public Overrides Function IsDoneFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean
    Return PropertyInMsgToSend(lstDoneCommands, msgRequest_, booRemoveWhenFound_)
  End Function

  ''' <summary>
  ''' Uses lstFailCommands, so a command listed under either Fail or Locked makes this return the
  ''' helper's answer for failure.
  ''' </summary>
  Public Overrides Function IsFailFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean
    Return PropertyInMsgToSend(lstFailCommands, msgRequest_, booRemoveWhenFound_)
  End Function

  <Description("Get or set an array of string in which each string is a command who has been successfully executed by the HTR.")>
  Public Property Done() As String()
    Get
      Return lstDoneCommands.ToArray
    End Get
    Set(ByVal Value As String())
      ' Appends rather than replaces, so setting Done twice accumulates both arrays and keeps
      ' duplicates. A Nothing array makes List.AddRange throw ArgumentNullException.
      lstDoneCommands.AddRange(Value)
    End Set
  End Property

  <Description("Get or set an array of string in which each string is a command to the HTR who has failed.")>
  Public Property Fail() As String()
    Get
      ' Reads lstFFURCommands, not lstFailCommands. For example, Fail = {"A"} and Locked = {"B"}
      ' give {"A"} here but {"A","B"} from FailedCommands.
      Return lstFFURCommands.ToArray
    End Get
    Set(ByVal Value As String())
      ' Each failed name is stored twice: once so the Fail getter can return it, and once so
      ' IsFailFor can see it.
      lstFFURCommands.AddRange(Value)
      lstFailCommands.AddRange(Value)
    End Set
  End Property

  <Description("Get or set an array of string in which each string is a command to the HTR who is locked.")>
  Public Property Locked() As String()
    Get
      Return lstLockCommands.ToArray
    End Get
    Set(ByVal Value As String())
      ' Locked names also go into the combined failure list but not into lstFFURCommands.
      lstLockCommands.AddRange(Value)
      lstFailCommands.AddRange(Value)
    End Set
  End Property

  <Description("Get the enumeration used to analyze the message from the HTR.")>
  <ScriptIgnore()>
  Protected Overrides ReadOnly Property EnumUsed() As Type
    Get
      ' Gives MsgResult the HTRComandResult enumeration (DONE 0, FAIL 1) for this message type.
      Return GetType(HTRComandResult)
    End Get
  End Property

  <Description("Get the list of all failed commands, whatever the reason.")>
  <ScriptIgnore()>
  Public ReadOnly Property FailedCommands() As List(Of String)
    Get
      ' Returns the live list, not a copy, so callers that change it also change what IsFailFor
      ' matches. ScriptIgnore keeps this list out of the JSON, so Fail and Locked entries are not
      ' serialized a second time.
      Return lstFailCommands
    End Get
  End Property
End Class

<Serializable()> _
Public Class MsgHTRToGUI__ResultREAD
  Inherits MsgHTRToGUI__Result

  ''' <summary>
  ''' Backs FreeSize directly; there is no other accessor.
  ''' </summary>
  Protected intFreeSize As Integer = 0 'free size of the flash card

  ''' <summary>
  ''' Ignores lstDoneCommands and the removal flag. It is True for any non-null request whose
  ''' runtime type is exactly MsgGUIToHTR__READ; Type.Equals rejects derived types.
  ''' </summary>
  Public Overrides Function IsDoneFor(msgRequest_ As MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean
    Return msgRequest_ IsNot Nothing AndAlso GetType(MsgGUIToHTR__READ).Equals(msgRequest_.GetType())
  End Function

  <Description("Get or set the array of SetSAW of message.")> _
  Public Property SAW() As SetSAW()
    Set(ByVal value() As SetSAW)
      _SAW = value
    End Set
    Get
      Return _SAW
    End Get
  End Property
  ''' <summary>
  ''' Array fields start empty, so their getters return Nothing only if a caller assigns Nothing.
  ''' </summary>
  Private _SAW() As SetSAW = {}

  <Description("Get or set the group part of the message.")> _
  Public Property Group() As SAWSensorsGroup()
    Set(ByVal value() As SAWSensorsGroup)
      _Group = value
    End Set
    Get
      Return _Group
    End Get
  End Property
  Private _Group() As SAWSensorsGroup = {}

  <Description("Get or set the algo mode in string form.")>
  Public Property Mode As String
    Set(value As String)
      ' AlgoMode is a property, so VB passes it by copy-in and copy-out and writes the out value
      ' back. Enum.TryParse sets that value to 0 on failure, so an unparsable or wrong-case string
      ' resets AlgoMode to 0. A numeric string such as "3" parses even if no member has that
      ' value.
      [Enum].TryParse(Of AlgoMode)(value, AlgoMode)
    End Set
    Get
      Return AlgoMode.ToString
    End Get
  End Property

  <Description("Get or set the ID of the SAW sensor who's got focus.")>
  Public Property Focus() As Byte
    Set(ByVal value As Byte)
      _Focus = value
    End Set
    Get
      Return _Focus
    End Get
  End Property
  Private _Focus As Byte = 0

  <Description("Get or set an array of commissioning SAW.")>
  Public Property CommissioningSAW As JSonCommissioningSAW()
    Set(value As JSonCommissioningSAW())
      _CommissioningSAW = value
    End Set
    Get
      Return _CommissioningSAW
    End Get
  End Property
  Private _CommissioningSAW() As JSonCommissioningSAW = {}

  <Description("Get or set a value indicating if HTR is commissionned.")>
  Public Property Commissioned() As Boolean
    Set(ByVal value As Boolean)
      _Commissioned = value
    End Set
    Get
      Return _Commissioned
    End Get
  End Property
  Private _Commissioned As Boolean


  <Description("Get or set the number of seconds from january 1st 1970 at midnight to the SAW commit date.")>
  Public Property SAWCommissioningTimestamp() As Integer
    Set(ByVal value As Integer)
      _SAWCommissioningTimestamp = value
    End Set
    Get
      Return _SAWCommissioningTimestamp
    End Get
  End Property
  Private _SAWCommissioningTimestamp As Integer = 0

  <Description("Get or set forced phase with temperature offset.")>
  Public Property PhaseForShiftedCalib() As Double
    Set(ByVal value As Double)
      _PhaseForShiftedCalib = value
    End Set
    Get
      Return _PhaseForShiftedCalib
    End Get
  End Property
  Private _PhaseForShiftedCalib As Double = 0

  <Description("Get the array of PDD Probes.")>
  Public Property PDD As JSonPDDProbe()
    Set(value As JSonPDDProbe())
      _PDD = value
    End Set
    Get
      Return _PDD
    End Get
  End Property
  Private _PDD() As JSonPDDProbe = {}

  <Description("Get or set main frequency for PDD.")>
  Public Property MainsFreq() As Single
    Set(ByVal value As Single)
      _MainsFreq = value
    End Set
    Get
      Return _MainsFreq
    End Get
  End Property
  Private _MainsFreq As Single = 0

  <Description("Get or set a value indicating if filter is enabled.")>
  Public Property FilterEnabled As Boolean
    Set(value As Boolean)
      _FilterEnabled = value
    End Set
    Get
      Return _FilterEnabled
    End Get
  End Property
  Private _FilterEnabled As Boolean = False

  <Description("Get or set an array of objects containing infos about PDD commissioning.")>
  Public Property CommissioningPDD As ReadCommissioningPDD()
    Set(ByVal value As ReadCommissioningPDD())
      _CommissioningPDD = value
    End Set
    Get
      Return _CommissioningPDD
    End Get
  End Property
  Private _CommissioningPDD() As ReadCommissioningPDD = {}

  <Description("Get or set an array of SetAnalogIn.")>
  Public Property AnIn() As SetAnalogIn()
    Set(ByVal value As SetAnalogIn())
      _AnIn = value
    End Set
    Get
      Return _AnIn
    End Get
  End Property
  Private _AnIn() As SetAnalogIn = {}

  <Description("Get or set an array of SetAnalogOut.")>
  Public Property AnOut() As SetAnalogOut()
    Set(ByVal value As SetAnalogOut())
      _AnOut = value
    End Set
    Get
      Return _AnOut
    End Get
  End Property
  Private _AnOut() As SetAnalogOut = {}

  <Description("Get or set the power TX part of the message.")> _
  Public Property TXPower() As Integer
    Set(ByVal value As Integer)
      _TXPower = value
    End Set
    Get
      Return _TXPower
    End Get
  End Property
  Private _TXPower As Integer = 0

  <Description("Get or set the local temperature.")>
  Public Property LocalTemp As Single
    Set(value As Single)
      _LocalTemp = value
    End Set
    Get
      Return _LocalTemp
    End Get
  End Property
  Private _LocalTemp As Single = 0

  <Description("Get the temperature unit used by the HTR, in string form.")>
  Public Property TempUnit() As String
    Set(ByVal value As String)
      ' As with Mode, an unparsable string writes enum value 0 back into TempUnitEnm, which is not
      ' necessarily its initial Celsius value.
      [Enum].TryParse(Of TemperatureUnitManager.TypeTempUnit)(value, TempUnitEnm)
    End Set
    Get
      Return TempUnitEnm.ToString
    End Get
  End Property

  <Description("Get or set UTC date & time in string form.")> _
  Public Property UTCDateTime() As String
    Set(ByVal value As String)
      _UTCDateTime = value
    End Set
    Get
      Return _UTCDateTime
    End Get
  End Property
  Private _UTCDateTime As String

  <Description("Get or set the SD Card Status.")>
  Public Property Status() As String
    Set(ByVal value As String)
      ' Same copy-back rule: a status string that does not parse sets StatusEnm to value 0, which
      ' need not be OK.
      [Enum].TryParse(Of JSonSDStatus.SDCardStatus)(value, StatusEnm)
    End Set
    Get
      Return StatusEnm.ToString
    End Get
  End Property

  <Description("Get or set the SD Card total size.")> _
  Public Property TotalSize() As Integer
    Set(ByVal value As Integer)
      _TotalSize = value
    End Set
    Get
      Return _TotalSize
    End Get
  End Property
  Private _TotalSize As Integer = 0

  <Description("Get or set the SD Card free size.")> _
  Public Property FreeSize() As Integer
    Set(ByVal value As Integer)
      intFreeSize = value
    End Set
    Get
      Return intFreeSize
    End Get
  End Property

  <Description("Get or set the baud rate in integer form.")> _
  Public Property Baudrate() As Integer
    Set(ByVal value As Integer)
      ' Builds the member name from the number: 9600 becomes "B9600" and is parsed into
      ' BaudrateEnm. A rate with no such member makes TryParse fail, and BaudrateEnm is written
      ' back as 0.
      [Enum].TryParse(Of BaudRate)("B" & value.ToString, BaudrateEnm)
    End Set
    Get
      ' Strips every "B" and converts the rest, so B115200 yields 115200. This works only while
      ' each member name is "B" followed by digits; any other text makes CInt throw.
      Return CInt(BaudrateEnm.ToString.Replace("B", ""))
    End Get
  End Property

  <Description("Get or set RS485 parity in string form.")>
  Public Property Parity As String
    Set(value As String)
      ' Parsed the same way as Mode, so a failed parse writes value 0 back into ParityEnm.
      [Enum].TryParse(Of Parity)(value, ParityEnm)
    End Set
    Get
      Return ParityEnm.ToString
    End Get
  End Property

  <Description("Get or set RS485 stop bit in byte form.")>
  Public Property StopBit As Byte
    Set(value As Byte)
      ' Unlike the TryParse setters, an undefined value is ignored and StopBitEnm keeps its
      ' previous value.
      If System.Enum.IsDefined(GetType(StopBits), value) Then StopBitEnm = value
    End Set
    Get
      Return StopBitEnm
    End Get
  End Property

  <Description("Get or set Ethernet settings of reader.")>
  Public Property Ethernet As JSonEthernetSettings
    Set(value As JSonEthernetSettings)
      _Ethernet = value
    End Set
    Get
      Return _Ethernet
    End Get
  End Property
  Private _Ethernet As JSonEthernetSettings = Nothing

  <Description("Get or set an array of blocks of database extraction.")>
  Public Property Database As JSonDataBlock()
    Get
      Return _Database
    End Get
    Set(ByVal value As JSonDataBlock())
      _Database = value
    End Set
  End Property
  Private _Database() As JSonDataBlock = {} 'Parameters of data base

  <Description("Get or set the reader's battery level.")>
  Public Property BatteryLevel() As Double
    Set(ByVal value As Double)
      _BatteryLevel = value
    End Set
    Get
      Return _BatteryLevel
    End Get
  End Property
  Private _BatteryLevel As Double = 0

  <Description("Get or set the reader's name.")>
  Public Property Name As String

  <Description("Get or set the algo mode in enumerated form.")>
  <ScriptIgnore()>
  Public Property AlgoMode() As AlgoMode
    Set(ByVal value As AlgoMode)
      _AlgoMode = value
    End Set
    Get
      Return _AlgoMode
    End Get
  End Property
  Private _AlgoMode As AlgoMode = 0

  <Description("Get or set the baud rate in enumerated form.")>
  <ScriptIgnore()>
  Public Property BaudrateEnm() As CommGeneric.BaudRate
    Set(ByVal value As CommGeneric.BaudRate)
      _BaudrateEnm = value
    End Set
    Get
      Return _BaudrateEnm
    End Get
  End Property
  ''' <summary>
  ''' These enum defaults (B115200, None, OK, B1, and Celsius below) are what the string forms
  ''' report when a message never sets them.
  ''' </summary>
  Private _BaudrateEnm As CommGeneric.BaudRate = CommGeneric.BaudRate.B115200

  <Description("Get or set RS485 parity in enumerated form.")>
  <ScriptIgnore()>
  Public Property ParityEnm() As CommGeneric.Parity
    Set(ByVal value As CommGeneric.Parity)
      _ParityEnm = value
    End Set
    Get
      Return _ParityEnm
    End Get
  End Property
  Private _ParityEnm As CommGeneric.Parity = CommGeneric.Parity.None

  <Description("Get or set the status of SD card in string form.")>
  <ScriptIgnore()>
  Public Property StatusEnm() As JSonSDStatus.SDCardStatus
    Set(ByVal value As JSonSDStatus.SDCardStatus)
      _StatusEnm = value
    End Set
    Get
      Return _StatusEnm
    End Get
  End Property
  Private _StatusEnm As JSonSDStatus.SDCardStatus = JSonSDStatus.SDCardStatus.OK

  <Description("Get or set RS485 stop bit in enumerated form.")>
  <ScriptIgnore()>
  Public Property StopBitEnm() As CommGeneric.StopBits
    Set(ByVal value As CommGeneric.StopBits)
      _StopBitEnm = value
    End Set
    Get
      Return _StopBitEnm
    End Get
  End Property
  Private _StopBitEnm As CommGeneric.StopBits = CommGeneric.StopBits.B1

  <Description("Get the UTC date of the HTR.")>
  <ScriptIgnore()>
  Public ReadOnly Property DateTimeUTC As Date
    Get
      ' Parses UTCDateTime with DateTimeParseFirefly. A failed parse or an exception (passed to
      ' ErrorManager) yields DateTime.MinValue. UTCDateTime is Nothing until it is set.
      Dim date_ As DateTime = DateTime.MinValue
      Try
        If DateTimeParseFirefly(UTCDateTime, date_) Then
          Return date_
        End If
      Catch ex As Exception
        ErrorManager.ProcessError(ex, "")
      End Try
      Return DateTime.MinValue
    End Get
  End Property

  <Description("Get the date the sensors were commissioned.")>
  <ScriptIgnore()>
  Public ReadOnly Property SAWCommitDate As DateTime
    Get
      Try
        ' Adds the timestamp as seconds to Core.Tools.DateBase, so 86400 gives DateBase plus one
        ' day. Zero or negative values return Nothing, which for a DateTime is DateTime.MinValue,
        ' as is the result after an exception.
        If SAWCommissioningTimestamp > 0 Then
          Return Core.Tools.DateBase.AddSeconds(SAWCommissioningTimestamp)
        End If
      Catch ex As Exception
        ErrorManager.ProcessError(ex, "")
      End Try
      Return Nothing
    End Get
  End Property

  <Description("Get the temperature unit used by the HTR, in enumerated form.")>
  <ScriptIgnore()>
  Public Property TempUnitEnm() As TemperatureUnitManager.TypeTempUnit
    Get
      Return _TempUnitEnm
    End Get
    Set(ByVal value As TemperatureUnitManager.TypeTempUnit)
      _TempUnitEnm = value
    End Set
  End Property
  Private _TempUnitEnm As TemperatureUnitManager.TypeTempUnit = TemperatureUnitManager.TypeTempUnit.Celsius

  <Description("")>
  <ScriptIgnore()>
  Public ReadOnly Property PhaseOffset As Byte
    Get
      Try
        ' Int rounds toward negative infinity before Abs: 3.7 gives 3, -2.3 gives 3, 7.9 gives 7,
        ' and 8.0 gives 8, which fails the test and returns 8. A value too large for CInt raises
        ' OverflowException, which is caught and also gives 8, so the result is always 0 to 7 or
        ' 8.
        Dim intPhaseOffset As Integer = Math.Abs(CInt(Int(PhaseForShiftedCalib)))
        If intPhaseOffset < 8 Then
          Return CByte(intPhaseOffset)
        End If
      Catch ex As Exception
        ErrorManager.ProcessError(ex, "")
      End Try
      Return 8   'Unauthorized value
    End Get
  End Property

End Class
