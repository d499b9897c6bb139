' Defines serializable message objects for reading and setting HTR, SAW and PDD data, shaped for
' JSON serialization. Most are plain property bags, and properties marked ScriptIgnore are left
' out by JavaScriptSerializer, so a message shows only its string or flag form while the enum or
' tag form stays in code. Several messages override MainTag with a constant, and constructors seed
' defaults such as TXPower, Ethernet or Name set to True. ReadCommissioningPDD stands apart: it
' wraps a PDD_COMMIT row of the dataset held by DSController, routes its properties through that
' row, and AddToTable merges the row and its filled channel calibrations into the tables. SetAlgo
' and SetAlgoInstall nest empty base types so one command can carry any of several install
' settings.
Imports CommGeneric
Imports System.ComponentModel
Imports SAWSensor
Imports System.Web.Script.Serialization
Imports DB_GUI_SWG
Imports DB_GUI_SWG.DS_GUI_SWG
Imports Core

#Region "Imports"

#End Region 'Imports

#Region "Classes"

#Region "Read"

''' <summary>
''' Holds a single 16-bit identifier; the property is Overridable so ReadCommissioningPDD can route
''' it to a dataset row instead of this auto-property.
''' </summary>
<Serializable()>
Public Class ReadID

#Region "ReadID"

#Region "Properties"

    <Description("Get or set the identifier to read.")>
    Public Overridable Property ID As UInt16

#End Region 'Properties

#End Region 'ReadID

End Class

<Serializable()>
Public Class ReadSAWSensor
    Inherits JSonSAWBase

#Region "Read sensor"

#Region "Constants"

    Public Const MAIN_TAG_SAW As String = "SAW"

#End Region 'Constants

#Region "Attributes"

    ''' <summary>
    ''' Starts as Nothing, so Sensor returns Nothing until a ReadID is assigned.
    ''' </summary>
    Protected objIdSAW As ReadID = Nothing

#End Region 'Attributes

#Region "Properties"

    <Description("Get or set the SAW ID reader.")>
    Public Property Sensor As ReadID
        Get
            Return objIdSAW
        End Get
        Set(value As ReadID)
            objIdSAW = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from JSON by ScriptIgnore; returns the constant SAW tag rather than any stored value.
    ''' </summary>
    <Description("Get the main tag.")>
    <ScriptIgnore()>
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return MAIN_TAG_SAW
        End Get
    End Property

#End Region 'Properties

#End Region 'Read sensor

End Class

Public Class ReadGroup
    Inherits JSonHTRBase

#Region "Group"

#Region "Constants"

    Public Const MAIN_TAG_GROUP As String = "Group"

#End Region

#Region "Attributes"

    Protected objIdGroup As ReadID

#End Region 'Attributes

#Region "Properties"

    Public Property Group As ReadID
        Get
            Return objIdGroup
        End Get
        Set(value As ReadID)
            objIdGroup = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from JSON by ScriptIgnore; returns the constant Group tag.
    ''' </summary>
    <Description("Get the main tag of the message.")>
    <ScriptIgnore()>
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return MAIN_TAG_GROUP
        End Get
    End Property

#End Region 'Properties

#End Region

End Class

<Serializable()>
Public Class ReadSAWPowerTx
    Inherits JSonSAWBase

#Region "TXPower"

#Region "Constants"

    Public Const MAIN_TAG_PTX As String = "TXPower"

#End Region 'Constants

#Region "Attributes"

#End Region 'Attributes

#Region "Constructors"

    ''' <summary>
    ''' A new message carries TXPower as True without further setup.
    ''' </summary>
    Public Sub New()
        TXPower = True
    End Sub

#End Region 'Constructors

#Region "Properties"

    Public Property TXPower As Boolean

    <Description("Get the main tag.")>
    <ScriptIgnore()>
    Public Overrides ReadOnly Property MainTag As String
        Get
            Return MAIN_TAG_PTX
        End Get
    End Property

#End Region 'Properties

#End Region ' TXPower

End Class

<Serializable()>
Public Class ReadCommissioningPDD
    Inherits ReadID

#Region "Read PDD commissioning"

#Region "Attributes"

    ''' <summary>
    ''' The three channel calibrations start as Nothing; they are stamped with channel and probe ID
    ''' only when assigned through LFB, MFB and HFB.
    ''' </summary>
    Protected objLFB As SetPDDCalib = Nothing
    Protected objMFB As SetPDDCalib = Nothing
    Protected objHFB As SetPDDCalib = Nothing
    ''' <summary>
    ''' Backing row for ID, Base, Ref and SN_HTR; either created detached by CreateTuple or supplied
    ''' by the caller, and swapped for the table's own row in AddToTable when one already exists.
    ''' </summary>
    Protected dtrPddCommit As PDD_COMMITRow = Nothing

#End Region 'Attributes

#Region "Constructors"

    ''' <summary>
    ''' Creates a fresh row from the PDD_COMMIT table; NewPDD_COMMITRow does not add it to the
    ''' table, which is left to AddToTable.
    ''' </summary>
    Public Sub New()
        CreateTuple()
    End Sub

    ''' <summary>
    ''' Wraps the given row without creating one; with Nothing, the getters fall back to their
    ''' defaults and the ID, Base and Ref setters change nothing.
    ''' </summary>
    Public Sub New(dtrPdd_ As PDD_COMMITRow)
        dtrPddCommit = dtrPdd_
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the identifier of the PDD probe.")>
    Public Overrides Property ID As UInt16
        Get
            ' Any failure reading the row, such as a missing row or a null column value, yields 0.
            Try
                Return dtrPddCommit.ID
            Catch
            End Try
            Return 0
        End Get

        Set(value As UInt16)
            Try
                ' The row stores the ID as a byte: a value above 255 makes CByte throw, the empty
                ' Catch swallows it and the row keeps its old ID, so setting 300 changes nothing.
                dtrPddCommit.ID = CByte(value)
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set a value indicating if base level is done for the concerned PDD probe.")>
    Public Property Base As Boolean
        Get
            Try
                Return dtrPddCommit.Base
            Catch
            End Try
            Return False
        End Get

        Set(value As Boolean)
            Try
                dtrPddCommit.Base = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set a value indicating if reference level is done for the concerned PDD probe.")>
    Public Property Ref As Boolean
        Get
            Try
                Return dtrPddCommit.Ref
            Catch
            End Try
            Return False
        End Get

        Set(value As Boolean)
            Try
                dtrPddCommit.Ref = value
            Catch
            End Try
        End Set
    End Property

    <Description("Get or set calibration on 'LFB' channel.")>
    Public Property LFB As SetPDDCalib
        Get
            Return objLFB
        End Get
        Set(value As SetPDDCalib)
            objLFB = value
            ' Stamps the calibration with the LFB channel and the current probe ID; ID is read at
            ' this moment, so set ID before assigning channels. SN_HTR is not copied here, so a
            ' channel assigned after SN_HTR does not receive the serial number.
            If value IsNot Nothing Then
                Try
                    objLFB.ChannelID = Channel.LFB
                    objLFB.ID = CByte(ID)
                Catch
                End Try
            End If
        End Set
    End Property

    <Description("Get or set calibration on 'MFB' channel.")>
    Public Property MFB As SetPDDCalib
        Get
            Return objMFB
        End Get
        Set(value As SetPDDCalib)
            objMFB = value
            ' Same stamping as LFB, with the MFB channel.
            If value IsNot Nothing Then
                Try
                    objMFB.ChannelID = Channel.MFB
                    objMFB.ID = CByte(ID)
                Catch
                End Try
            End If
        End Set
    End Property

    <Description("Get or set calibration on 'HFB' channel.")>
    Public Property HFB As SetPDDCalib
        Get
            Return objHFB
        End Get
        Set(value As SetPDDCalib)
            objHFB = value
            ' Same stamping as LFB, with the HFB channel.
            If value IsNot Nothing Then
                Try
                    objHFB.ChannelID = Channel.HFB
                    objHFB.ID = CByte(ID)
                Catch
                End Try
            End If
        End Set
    End Property

    ''' <summary>
    ''' Hidden from JSON by ScriptIgnore; the serial number lives in the row and is pushed to
    ''' whichever channel calibrations are already assigned.
    ''' </summary>
    <Description("Get or set the serial number of the HTR to which the PDD belongs.")>
    <ScriptIgnore>
    Public Property SN_HTR As Integer
        Get
            Try
                Return dtrPddCommit.SN_HTR
            Catch
            End Try
            Return 0
        End Get
        Set(value As Integer)
            ' On Error Resume Next lets each assignment run even when an earlier one fails, so a
            ' missing row still leaves the serial number copied to every assigned channel.
            On Error Resume Next
            dtrPddCommit.SN_HTR = value
            If objLFB IsNot Nothing Then objLFB.SN_HTR = value
            If objMFB IsNot Nothing Then objMFB.SN_HTR = value
            If objHFB IsNot Nothing Then objHFB.SN_HTR = value
        End Set
    End Property

#End Region 'Properties

#Region "Methods"

    Protected Sub CreateTuple()
        Try
            ' On failure the error goes to ErrorManager and dtrPddCommit stays Nothing, so the
            ' properties fall back to their defaults.
            dtrPddCommit = DSController.DtsGUI.PDD_COMMIT.NewPDD_COMMITRow
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Public Sub AddToTable()
        Try
            ' Looks up by the ID and SN_HTR key, so both must be set before calling; ID is
            ' narrowed to a byte as stored in the row.
            Dim dtrPdd As PDD_COMMITRow = DSController.DtsGUI.PDD_COMMIT.FindByIDSN_HTR(CByte(Me.ID), Me.SN_HTR)

            ' No matching row: this object's own row is added to the table.
            If dtrPdd Is Nothing Then
                DSController.DtsGUI.PDD_COMMIT.AddPDD_COMMITRow(Me.dtrPddCommit)
            Else
                dtrPdd.Base = Me.dtrPddCommit.Base
                dtrPdd.Ref = Me.dtrPddCommit.Ref
                Me.dtrPddCommit = dtrPdd
            End If

            ' Stores this object in the row's BindObject in both cases, linking the row back to
            ' its wrapper.
            Me.dtrPddCommit.BindObject = Me

            ' Only channels that are assigned and report Filled are added, each through its own
            ' AddToTable.
            If objLFB IsNot Nothing Then
                If objLFB.Filled Then
                    objLFB.AddToTable()
                End If
            End If

            If objMFB IsNot Nothing Then
                If objMFB.Filled Then
                    objMFB.AddToTable()
                End If
            End If

            If objHFB IsNot Nothing Then
                If objHFB.Filled Then
                    objHFB.AddToTable()
                End If
            End If
        Catch ex As Exception
            ' Any failure is handed to ErrorManager and not rethrown, so the steps after the
            ' failing one are skipped and the caller sees no exception.
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region 'Methods

#End Region 'Read PDD commissioning

End Class

<Serializable()>
Public Class ReadPDDProbe
    Inherits JSonPDDBase

#Region "ReadProbe"

#Region "Attributes"

#End Region 'Attributes

#Region "Properties"

    ''' <summary>
    ''' Left as Nothing until a ReadID is assigned.
    ''' </summary>
    Public Property Probe As ReadID

#End Region

#End Region

End Class

<Serializable()>
Public Class ReadDB
    Inherits JSonHTRBase

#Region "ReadDB"

#Region "Properties"

    ''' <summary>
    ''' Left as Nothing until a block is assigned.
    ''' </summary>
    <Description("")>
    Public Property Database As JSonBlock

#End Region

#End Region

End Class

<Serializable()>
Public Class ReadEthernetSettings
    Inherits JSonHTRBase

#Region "Read Ethernet settings"

#Region "Constructors"

    Public Sub New()
        Ethernet = True
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("")>
    Public Property Ethernet As Boolean

#End Region 'Properties

#End Region 'Read Ethernet settings

End Class

<Serializable()>
Public Class ReadName
    Inherits JSonHTRBase

#Region ""

#Region "Constructors"

    Public Sub New()
        Name = True
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set reader's name.")>
    Public Property Name As Boolean

#End Region 'Properties

#End Region

End Class

<Serializable()>
Public Class ReadSAWCommitDate
    Inherits SetAlgoInstallProperty

#Region "ReadSAWCommitDate"

#Region "Attributes"

#End Region 'Attributes

#Region "Constructors"

    Public Sub New()
        ' Starts at 0; as a signed Integer count of seconds it cannot exceed Integer.MaxValue.
        SAWCommissioningTimestamp = 0
    End Sub

#End Region

#Region "Properties"

    <Description("Get or set the number of seconds from january 1st 1970 at midnight to the SAW commit date.")>
    Public Property SAWCommissioningTimestamp As Integer

#End Region 'Properties

#Region "Methods"

#End Region 'Methods

#End Region 'ReadSAWCommitDate

End Class

<Serializable()>
Public Class ReadCommissioningPDDID
    Inherits SetAlgoInstallProperty

#Region "ReadCommissioningPDDID"

#Region "Constructors"

    Public Sub New()
        ' Starts explicitly as Nothing, so no PDD identifier is carried until one is assigned.
        CommissioningPDD = Nothing
    End Sub

#End Region 'Constructors

#Region "Properties"

    Public Property CommissioningPDD As ReadID

#End Region 'Properties

#End Region 'ReadCommissioningPDDID

End Class

#End Region 'Read

#Region "Set"

<Serializable()>
Public Class SetAlgo
    Inherits JSonHTRBase

#Region "SetAlgo"

#Region "Attributes"

    ''' <summary>
    ''' Created eagerly so Algo is not Nothing on a new command; callers can replace it with a
    ''' subtype such as SetAlgoInstall.
    ''' </summary>
    Protected objAlgo As SetAlgoProperty = New SetAlgoProperty()

#End Region 'Attributes

#Region "Properties"

    <Description("Get or set the object who represents the algo.")>
    Public Overridable Property Algo As SetAlgoProperty
        Get
            Return objAlgo
        End Get
        Set(value As SetAlgoProperty)
            objAlgo = value
        End Set
    End Property

    <Description("Get the main tag of this command.")>
    <ScriptIgnore()>
    Public Overrides ReadOnly Property MainTag As String
        Get
            ' Returns an empty tag, unlike the read messages that return constants.
            Return String.Empty
        End Get
    End Property

#End Region 'Properties

#End Region 'SetAlgo

End Class

''' <summary>
''' Empty base type that lets Algo hold any algo payload; subclasses add the serialized properties.
''' </summary>
<Serializable()>
Public Class SetAlgoProperty

End Class

<Serializable()>
Public Class SetAlgoInstall
    Inherits SetAlgoProperty

#Region "SetAlgoInstall"

#Region "Properties"

    <Description("Get or set the algo install.")>
    Public Property Install As SetAlgoInstallProperty

#End Region 'Properties

#End Region 'SetAlgoInstall

End Class

''' <summary>
''' Empty base type that lets Install hold any install setting; subclasses add one property each.
''' </summary>
<Serializable()>
Public Class SetAlgoInstallProperty

End Class

<Serializable()>
Public Class SetAlgoInstallCommissioned
    Inherits SetAlgoInstallProperty

#Region "SetAlgoInstallCommissioned"

#Region "Constructors"

    Public Sub New()
        Commissioned = False
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set a value indicating if HTR is commissionned.")>
    Public Property Commissioned As Boolean

#End Region 'Properties

#End Region 'SetAlgoInstallCommissioned

End Class

<Serializable()>
Public Class SetAlgoInstallCurrent
    Inherits SetAlgoInstallProperty

#Region "SetAlgoInstallCurrent"

#Region "Constructors"

    Public Sub New()
        ' CurrentItem is a signed byte, so it ranges from -128 to 127.
        CurrentItem = 0
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the current SAW sensor processed by fast algo.")>
    Public Property CurrentItem As SByte

#End Region 'Properties

#End Region 'SetAlgoInstallCurrent

End Class

<Serializable()>
Public Class SetAlgoInstallFocus
    Inherits SetAlgoInstallProperty

#Region "SetAlgoInstallFocus"

#Region "Constructors"

    Public Sub New()
        Focus = 0
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the identifier of the sensor selected by user.")>
    Public Property Focus As Integer

#End Region 'Properties

#End Region 'SetAlgoInstallFocus

End Class

<Serializable()>
Public Class SetAlgoInstallLocalTemp
    Inherits SetAlgoInstallProperty

#Region "SetAlgoInstallLocalTemp"

#Region "Constructors"

    Public Sub New()
        LocalTemp = 0
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set local temperature.")>
    Public Property LocalTemp As Single

#End Region 'Properties

#End Region 'SetAlgoInstallLocalTemp

End Class

<Serializable()>
Public Class SetAlgoInstallScanMode
    Inherits SetAlgoInstallProperty

#Region "SetAlgoInstallScanMode"

#Region "Constructors"

    Public Sub New()
        ' Defaults to Continuous scanning.
        ScanModeEnm = SAWScanMode.Continuous
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the scan mode in string form.")>
    Public Property ScanMode As String
        Get
            ' The serialized text form is derived from ScanModeEnm, which ScriptIgnore keeps out
            ' of JSON.
            Return ScanModeEnm.ToString()
        End Get
        Set(value As String)
            ' Enum.TryParse sets ScanModeEnm to the enum's default value when the text matches no
            ' member name or number, so an unknown string does not keep the previous mode;
            ' matching is case-sensitive with this overload.
            [Enum].TryParse(Of SAWScanMode)(value, ScanModeEnm)
        End Set
    End Property

    <Description("Get or set the scan mode in enumerated form.")>
    <ScriptIgnore()>
    Public Property ScanModeEnm As SAWScanMode

#End Region 'Properties

#End Region 'SetAlgoInstallScanMode

End Class

<Serializable()>
Public Class SetAlgoMode
    Inherits JSonHTRBase

#Region "SetAlgoMode"

#Region "Constructors"

    Public Sub New()
        ' Defaults to Idle.
        AlgoMode = AlgoMode.Idle
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set Fast Algo Mode on the HTR (string form).")>
    Public Property Mode As String
        Get
            Return AlgoMode.ToString()
        End Get
        Set(value As String)
            ' Nothing is turned into empty text, which does not parse, so AlgoMode falls to the
            ' enum's default value.
            If value Is Nothing Then value = String.Empty
            [Enum].TryParse(Of SAWSensor.AlgoMode)(value, AlgoMode)
        End Set
    End Property

    <Description("Get or set Fast Algo Mode on the HTR (enumerated form).")>
    <ScriptIgnore()>
    Public Property AlgoMode As SAWSensor.AlgoMode

#End Region 'Properties

#End Region 'SetAlgoMode

End Class

<Serializable()>
Public Class SetAnalog

#Region "SetAnalog"

#Region "Constructors"

    ''' <summary>
    ''' Defaults to index 1, no name, no mode text and disabled.
    ''' </summary>
    Public Sub New()
        ID = 1
        Name = String.Empty
        Mode = String.Empty
        Enabled = False
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the index of the analog I/O.")>
    Public Property ID As Byte

    <Description("Get or set the name of the analog I/O.")>
    Public Property Name As String

    <Description("Get or set the mode of the analog I/O in string form.")>
    Public Overridable Property Mode As String

    <Description("Get or set a value indicating if analog I/O is enabled.")>
    Public Property Enabled As Boolean

#End Region 'Properties

#End Region 'SetAnalog

End Class

<Serializable()>
Public Class SetAnalogIn
    Inherits SetAnalog

#Region "SetAnalogIn"

#Region "Enums"

    ''' <summary>
    ''' Byte-backed input modes; NOT_CONFIGURED is 0, so it is also the value a failed TryParse
    ''' leaves in EnmMode.
    ''' </summary>
    Public Enum AnalogInputMode As Byte
        NOT_CONFIGURED = 0
        _4_20_MA = 1
        SENSOR_ARFT_R_IS_TEMP = 2
        SENSOR_ARFT_R_IS_HUM = 3
        SENSOR_BHT_TEMP = 4
        SENSOR_BHT_HUM = 5
        SENSOR_CUSTOM = 6
    End Enum

#End Region 'Enums

#Region "Constructors"

    Public Sub New()
        EnmMode = AnalogInputMode.NOT_CONFIGURED
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the mode of the analog input in string form.")>
    Public Overrides Property Mode As String
        Get
            ' The text comes from EnmMode, not from the base property.
            Return EnmMode.ToString()
        End Get
        Set(value As String)
            ' The base text changes only when parsing succeeds: "SENSOR_BHT_HUM" sets EnmMode to 5
            ' and stores the text, while "xyz" leaves the base text as it was and resets EnmMode
            ' to NOT_CONFIGURED.
            If [Enum].TryParse(Of AnalogInputMode)(value, EnmMode) Then MyBase.Mode = value
        End Set
    End Property

    ''' <summary>
    ''' The enum form is kept out of JSON by ScriptIgnore; Mode carries it as text.
    ''' </summary>
    <ScriptIgnore()>
    Public Property EnmMode As AnalogInputMode

#End Region 'Properties

#End Region 'SetAnalogIn

End Class

<Serializable()>
Public Class SetAnalogOut
    Inherits SetAnalog

#Region "SetAnalogOut"

#Region "Constructors"

    ''' <summary>
    ''' Defaults to an empty parameter and the current state turned off.
    ''' </summary>
    Public Sub New()
        ParameterA = String.Empty
        CurrentEnabled = False
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the parameter 'A' of the analog output.")>
    Public Property ParameterA As String

    <Description("Get or set the current state of the analog output.")>
    Public Property CurrentEnabled As Boolean

#End Region 'Properties

#End Region 'SetAnalogOut

End Class

<Serializable()>
Public Class SetCommissioningPDDBasLvl
    Inherits ReadID

#Region "SetCommissioningPDDBasLvl"

#Region "Constructors"

    ''' <summary>
    ''' A new message carries Base as True.
    ''' </summary>
    Public Sub New()
        Base = True
    End Sub

#End Region 'Constructors

#Region "Properties"

    Public Property Base As Boolean

#End Region 'Properties

#End Region 'SetCommissioningPDDBasLvl

End Class

<Serializable()>
Public Class SetCommissioningPDDRefLvl
    Inherits ReadID

#Region "SetCommissioningPDDRefLvl"

#Region "Constructors"

    ''' <summary>
    ''' A new message carries Ref as True.
    ''' </summary>
    Public Sub New()
        Ref = True
    End Sub

#End Region 'Constructors

#Region "Properties"

    Public Property Ref As Boolean

#End Region 'Properties

#End Region 'SetCommissioningPDDRefLvl

End Class

#End Region 'Set

#Region "Blocks"

<Serializable()>
Public Class JSonDataBlock
    Inherits JSonBlock

#Region "JSonDataBlock"

#Region "Constructors"

    ''' <summary>
    ''' Data starts empty rather than Nothing.
    ''' </summary>
    Public Sub New()
        Data = String.Empty
    End Sub

#End Region 'Constructors

#Region "Properties"

    <Description("Get or set the datas of the block.")>
    Public Property Data As String

#End Region 'Properties

#End Region 'JSonDataBlock

End Class

#End Region 'Blocks

#End Region 'Classes

#Region "Partial Classes"

#End Region 'Partial Classes
