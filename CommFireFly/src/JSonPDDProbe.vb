Imports SAWSensor
Imports System.Web.Script.Serialization
Imports System.ComponentModel

''' <summary>
''' Remote procedure call data for a PDD probe
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class JSonPDDProbe
    ''' <summary>
    ''' The PDD probe
    ''' </summary>
    ''' <remarks></remarks>
    Protected dtrProbe As DB_GUI_SWG.DS_GUI_SWG.PDD_PROBERow = Nothing

    ''' <summary>
    ''' View class for alarm for rssi
    ''' </summary>
    ''' <remarks></remarks>
    Protected objRSSI As AlarmSetting = Nothing

    ''' <summary>
    ''' View class for alarm for EPPC
    ''' </summary>
    ''' <remarks></remarks>
    Protected objEPPC As AlarmSetting = Nothing

    ''' <summary>
    ''' Default values for the limit of probes (also given here in the order of the enumerated type)
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum DefaultAlarmSettingsPDD As Byte
        ''' <summary>
        ''' These values are Byte, so any new default must stay within 0 to 255. ReportRSSI and
        ''' ReportEPPC use them only as numbers. The two duration members share the value 0, so
        ''' ToString on 0 cannot tell them apart.
        ''' </summary>
        DEF_RSSI_WARN = 3
        DEF_RSSI_ALERT = 10
        DEF_RSSI_DUR = 0
        DEF_EPPC_WARN = 15
        DEF_EPPC_ALERT = 25
        DEF_EPPC_DUR = 0
    End Enum

    ''' <summary>
    ''' New instance
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        'Create tuple
        Call Me.CreateTuple()
    End Sub

    ''' <summary>
    ''' New instance
    ''' </summary>
    ''' <param name="dtrProbe_">The PDD probe</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal dtrProbe_ As DB_GUI_SWG.DS_GUI_SWG.PDD_PROBERow)
        'Store reference
        Me.dtrProbe = dtrProbe_
    End Sub

    ''' <summary>
    ''' Create a tuple for the table
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub CreateTuple()
        ' The row is created detached and only joins PDD_PROBE in AddToTable. If creation
        ' fails, the error is reported and dtrProbe stays Nothing, so every row-backed getter
        ' then returns its fallback value.
        Try
            'Instanciate a tuple
            Me.dtrProbe = DB_GUI_SWG.DSController.DtsGUI.PDD_PROBE.NewPDD_PROBERow
        Catch objException As Exception
            'Error management
            Core.ErrorManager.ProcessError(objException, "")
        End Try
    End Sub

    ''' <summary>
    ''' Add a tuple to a datable
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub AddToTable()
        ' Both alarm settings are added before the probe row, so AlarmRatio and AlarmEPPC
        ' already hold their IDs when the row enters the table. BindObject is set only if the
        ' add succeeds. A row passed to the constructor that already belongs to the table
        ' makes the add throw, and the error is reported.
        Try
            'Add tuple for RSSI
            Me.ReportRSSI()

            'Add tuple for EPPC
            Me.ReportEPPC()

            'Add to the table
            DB_GUI_SWG.DSController.DtsGUI.PDD_PROBE.AddPDD_PROBERow(Me.dtrProbe)

            'Link to this instance
            Me.dtrProbe.BindObject = Me
        Catch objException As Exception
            'Error management
            Core.ErrorManager.ProcessError(objException, "")
        End Try
    End Sub

    ''' <summary>
    ''' Report rssi tuple
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub ReportRSSI()
        Try
            ' An alarm set through AlarmRatio is reused, otherwise a new one is made. Its ID
            ' is read only after its own AddToTable has run.
            If Me.objRSSI Is Nothing Then Me.objRSSI = New AlarmSetting
            Me.objRSSI.AddToTable()

            'Link probe to rssi
            Me.dtrProbe.AlarmRatio = Me.objRSSI.ID

            'Set default alarm values when not configured at init
            If Me.Configured = False Then
                ' Configured reads the probe row, so defaults apply only to an unconfigured
                ' probe. IgnoreEvt is held True across the three writes and cleared
                ' afterwards. If a write throws, the empty Catch leaves it True.
                Me.objRSSI.IgnoreEvt = True
                Me.objRSSI.Warn = DefaultAlarmSettingsPDD.DEF_RSSI_WARN
                Me.objRSSI.Alert = DefaultAlarmSettingsPDD.DEF_RSSI_ALERT
                Me.objRSSI.Dur = DefaultAlarmSettingsPDD.DEF_RSSI_DUR
                Me.objRSSI.IgnoreEvt = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Report EPPC tuple
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub ReportEPPC()
        Try
            ' An alarm set through AlarmEPPC is reused, otherwise a new one is made. Its ID is
            ' read only after its own AddToTable has run.
            If Me.objEPPC Is Nothing Then Me.objEPPC = New AlarmSetting
            Me.objEPPC.AddToTable()

            'Link probe to EPPC
            Me.dtrProbe.AlarmEPPC = Me.objEPPC.ID

            'Set default alarm values when not configured at init
            If Me.Configured = False Then
                Me.objEPPC.IgnoreEvt = True
                Me.objEPPC.Warn = DefaultAlarmSettingsPDD.DEF_EPPC_WARN
                Me.objEPPC.Alert = DefaultAlarmSettingsPDD.DEF_EPPC_ALERT
                Me.objEPPC.Dur = DefaultAlarmSettingsPDD.DEF_EPPC_DUR
                Me.objEPPC.IgnoreEvt = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Get or set the identifier of Partial Discharge Detector
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the identifier of Partial Discharge Detector.")> _
    Public Property ID() As Byte
        Get
            Try
                Return Me.dtrProbe.ID
            Catch
            End Try

            ' This is also reached when dtrProbe is Nothing, because the resulting exception
            ' is swallowed.
            Return 0
        End Get
        Set(ByVal value As Byte)
            Try
                ' AntPair is kept equal to ID here. Its own setter ignores the value.
                Me.dtrProbe.ID = value
                Me.dtrProbe.AntPair = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set a value indicating if the PDD probe is configured
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set a value indicating if the PDD probe is configured.")> _
    Public Property Configured() As Boolean
        Get
            Try
                Return Me.dtrProbe.Configured
            Catch
            End Try

            Return False
        End Get
        Set(ByVal value As Boolean)
            Try
                ' Configured and Enabled are always written together, so they cannot differ
                ' through this class.
                Me.dtrProbe.Configured = value
                Me.dtrProbe.Enabled = value
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get or set a value indicating if the PDD probe is enabled
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set a value indicating if the PDD probe is enabled.")> _
    Public Property Enabled() As Boolean
        Get
            Try
                ' This reads the Configured column, and the setter discards the value. Enabled
                ' therefore follows Configured.
                Return Me.dtrProbe.Configured
            Catch
            End Try

            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Get the index of the antenna pair who will interrogate the PDD probe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the index of the antenna pair who will interrogate the PDD probe.")> _
    Public Property AntPair() As Byte
        Get
            Try
                ' This returns the ID column, matching the pairing written by the ID setter.
                Return Me.dtrProbe.ID
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Byte)

        End Set
    End Property

    ''' <summary>
    ''' Get or set the ratio parameter of the PDD probe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the ratio parameter of the PDD probe.")> _
    Public Property AlarmRatio() As AlarmSetting
        Get
            ' This is held in objRSSI, not in the row. It reaches the table only through
            ' ReportRSSI when AddToTable runs.
            Return Me.objRSSI
        End Get
        Set(ByVal value As AlarmSetting)
            Me.objRSSI = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the EPPC parameter of the PDD probe
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the EPPC parameter of the PDD probe.")> _
    Public Property AlarmEPPC() As AlarmSetting
        Get
            Return Me.objEPPC
        End Get
        Set(ByVal value As AlarmSetting)
            Me.objEPPC = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the serial number of the HTR
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Description("Get or set the serial number of the HTR."), ScriptIgnore()> _
    Public Property SN_HTR() As Int32
        Get
            Try
                ' ScriptIgnore keeps the serial number out of the JSON, so code must set it.
                Return Me.dtrProbe.SN_HTR
            Catch
            End Try

            Return 0
        End Get
        Set(ByVal value As Int32)
            Try
                Me.dtrProbe.SN_HTR = value
            Catch
            End Try
        End Set
    End Property
End Class
