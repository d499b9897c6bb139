Option Strict Off
Option Explicit On

<System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("DS_GUI_SWG"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    Private tableSESSION As SESSIONDataTable
    
    Private tableSITES As SITESDataTable
    
    Private tableUSER As USERDataTable
    
    Private tableGROUP_PARAM_TYPE As GROUP_PARAM_TYPEDataTable
    
    Private tableGROUPTYPE As GROUPTYPEDataTable
    
    Private tableSAW_TYPE As SAW_TYPEDataTable
    
    Private tableANTENNAPAIR As ANTENNAPAIRDataTable
    
    Private tableSAW_DIAG_RESULT As SAW_DIAG_RESULTDataTable
    
    Private tablePDD_PROBE As PDD_PROBEDataTable
    
    Private tableGROUP_PARAM As GROUP_PARAMDataTable
    
    Private tablePDD_MEASURES As PDD_MEASURESDataTable
    
    Private tablePDD_COMMIT As PDD_COMMITDataTable
    
    Private tableENV_MEASURES As ENV_MEASURESDataTable
    
    Private tableSAW_MEASURES As SAW_MEASURESDataTable
    
    Private tableHTR_TYPE As HTR_TYPEDataTable
    
    Private tablePDD_LASTMEASURE As PDD_LASTMEASUREDataTable
    
    Private tableHTR As HTRDataTable
    
    Private tableSAW_SENSOR As SAW_SENSORDataTable
    
    Private tableHTR_SAW_MEASURES As HTR_SAW_MEASURESDataTable
    
    Private tablePHASES As PHASESDataTable
    
    Private tableHTR_PDD_MEASURES As HTR_PDD_MEASURESDataTable
    
    Private tableSAW_PHASES_DIAGS As SAW_PHASES_DIAGSDataTable
    
    Private tablePDD_CHANNEL As PDD_CHANNELDataTable
    
    Private tablePDD_INSTALL As PDD_INSTALLDataTable
    
    Private tableGROUP As GROUPDataTable
    
    Private tableHTR_SAW As HTR_SAWDataTable
    
    Private tableSAW_DIAGNOSTIC As SAW_DIAGNOSTICDataTable
    
    Private tableSAW_PHASES As SAW_PHASESDataTable
    
    Private relationPDD_PROBE_PDD_COMMIT As Global.System.Data.DataRelation
    
    Private relationPDD_LASTMEASURE_PDD_MEASURES As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_PDD_LASTMEASURE As Global.System.Data.DataRelation
    
    Private relationHTR_TYPE_HTR As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES01 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES02 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES03 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES04 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES05 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES06 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES07 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES08 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES09 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES10 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES11 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES12 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES13 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES14 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES15 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES16 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES17 As Global.System.Data.DataRelation
    
    Private relationSAW_MEASURES_HTR_SAW_MEASURES18 As Global.System.Data.DataRelation
    
    Private relationHTR_HTR_SAW_MEASURES As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES1LFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES1MFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES1HFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES2LFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES2MFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES2HFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES3LFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES3MFB As Global.System.Data.DataRelation
    
    Private relationPDD_MEASURES_HTR_PDD_MEASURES3HFB As Global.System.Data.DataRelation
    
    Private relationPDD_COMMIT_PDD_INSTALL As Global.System.Data.DataRelation
    
    Private relationHTR_HTR_PDD_MEASURES As Global.System.Data.DataRelation
    
    Private relationPDD_COMMIT_PDD_LASTMEASURE As Global.System.Data.DataRelation
    
    Private relationSAW_TYPE_SAW_SENSOR As Global.System.Data.DataRelation
    
    Private relationSAW_DIAG_RESULT_SAW_DIAGNOSTIC As Global.System.Data.DataRelation
    
    Private relationSAW_TYPE_HTR_SAW As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    Public Const GROUPS_PER_ANT As String = "GroupsPerAnt"
    Public Const NB_GROUPS As String = "NbGroups"
    Public Const PREFIX_GROUP_NAME As String = "Group "
    Public Const FML_LAST_PUB As String = "MAX(PubID)"
    Public Const FML_NB_PUBS As String = "COUNT(PubID)"
    Public Const FML_NB_IDS As String = "COUNT(ID)"
    Public Const FML_1ST_ID As String = "MIN(ID)"
    Public Const FML_LAST_ID As String = "MAX(ID)"
    Public Const FML_IN As String = " IN({0}) "
    Public Const FML_AVG_MEASTEMP As String = " AVG(MeasTemp) "
    Public Const FML_AVG_DIAGTEMP As String = " AVG(DiagTemp) "
    Public Const FML_LAST_IDMEAS As String = "MIN(MeaID)"
    Public Const FMT_HTR_FILTER As String = " SN_HTR = {0} "
    Public Const FMT_BAD_SAW_TYPE_FILTER As String = " MeaFreqStart < {0} or MeaFreqStop > {1} "
    Public Const FMT_PUB_FILTER As String = " PubID = {0} "
    Public Const FMT_FOUND_FILTER As String = "Result = 'FOUND'"
    Public Const FMT_FREE_ID As String = "  (Configured = False) "
    Public Const FMT_REF_SAW_FILTER As String = " ProductID = {0} "
    Public Const FMT_ANT_FILTER As String = " AntPair = {0} "
    Public Const FMT_ANT_FILTER_IN As String = " AntPair in ({0}) "
    Public Const FMT_SAW_GROUP_FILTER As String = " GroupID = {0} and SN_HTR = {1} "
    Public Const FMT_ACTIVE_SAW_FILTER As String = " (Configured = True) "
    Public Const FMT_ID_FILTER As String = " ID = {0} "
    Public Const FMT_ID_FILTER_DIFF As String = " ID <> {0} "
    Public Const FMT_COL_FREQ_NAME As String = "Rsn{0}FreqPhase{1}"
    Public Const FMT_COL_ORDO_NAME As String = "Rsn{0}OrdoPhase{1}"
    Public Const FMT_MEASTEMP_NOT_NULL As String = " ISNULL(MeasTemp, -666) > -666 "
    Public Const FMT_DIAGTEMP_NOT_NULL As String = " ISNULL(DiagTemp, -666) > -666 "
    Public Const FMT_HTR_FREE As String = "SocketClientConnectState = 'DISCONNECTED'"
    Public Const FMT_GROUP_ALARM As String = " (Over = {0} or Dev = {0}) "
    Public Const FMT_PDD_ALARM As String = " (AlarmRatio = {0} or AlarmEPPC = {0}) "
    Public Const FMT_COMMIT As String = " (Commissioned = True) "
    Public Const FMT_NOT_COMMIT As String = " (Commissioned = False) "
    Public Const FMT_FREESAWMEAS As String = " (ISNULL(MeaSAW{0}, 0) = 0) "
    Public Const FMT_FREEPDDMEAS As String = " (ISNULL(MeaAnt{0}{1}, 0) = 0) "
    Public Const FMT_PDD_CALIBRATED As String = " (Calibrated = True) "
    Public Const SRT_ID As String = " ID asc "
    Public Const _AND_ As String = " AND "
    Public Const _OR_ As String = " OR "
    Public Const _NOT_ As String = " NOT "
    Public Const FML_INF As String = " < "
    Public Const DEFAULT_GROUP_TYPE As Byte = 5
    Public Const NB_RSN As Integer = 2
    Public Const NB_PHASES As Integer = 8
    Public Const STEP_PHASE As Byte = 45
    Public Const NB_MAX_ANT As Integer = 3
    Public Const NB_MAX_SAW As Integer = 18
    Public Const NB_MAX_GROUPS As Integer = 6
    Public Const NB_MAX_GROUPS_PER_ANT As Integer = 2
    Public Const NB_MAX_SAW_PER_ANT As Integer = 6
    Public Const NB_MAX_SAW_PER_GROUP As Integer = 3
    Public Const ID_SELECT_ALL_CFG As Integer = 666
    Public Const ID_SELECT_ALL_INC As Integer = 999
    Public Const NB_MAX_MEASURES_STORED As Integer = 100
    Public Const MAX_SAW_TEMP_DEVIATION As Double = 4.0
    
    Public Shared ReadOnly PDD_CHANNELS As String() = New String() {"LFB", "MFB", "HFB"}
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
        Me.InitExpressions
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.ExcludeSchema) Then
                Me.InitExpressions
            End If
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("SESSION")) Is Nothing) Then
                MyBase.Tables.Add(New SESSIONDataTable(ds.Tables("SESSION")))
            End If
            If (Not (ds.Tables("SITES")) Is Nothing) Then
                MyBase.Tables.Add(New SITESDataTable(ds.Tables("SITES")))
            End If
            If (Not (ds.Tables("USER")) Is Nothing) Then
                MyBase.Tables.Add(New USERDataTable(ds.Tables("USER")))
            End If
            If (Not (ds.Tables("GROUP_PARAM_TYPE")) Is Nothing) Then
                MyBase.Tables.Add(New GROUP_PARAM_TYPEDataTable(ds.Tables("GROUP_PARAM_TYPE")))
            End If
            If (Not (ds.Tables("GROUPTYPE")) Is Nothing) Then
                MyBase.Tables.Add(New GROUPTYPEDataTable(ds.Tables("GROUPTYPE")))
            End If
            If (Not (ds.Tables("SAW_TYPE")) Is Nothing) Then
                MyBase.Tables.Add(New SAW_TYPEDataTable(ds.Tables("SAW_TYPE")))
            End If
            If (Not (ds.Tables("ANTENNAPAIR")) Is Nothing) Then
                MyBase.Tables.Add(New ANTENNAPAIRDataTable(ds.Tables("ANTENNAPAIR")))
            End If
            If (Not (ds.Tables("SAW_DIAG_RESULT")) Is Nothing) Then
                MyBase.Tables.Add(New SAW_DIAG_RESULTDataTable(ds.Tables("SAW_DIAG_RESULT")))
            End If
            If (Not (ds.Tables("PDD_PROBE")) Is Nothing) Then
                MyBase.Tables.Add(New PDD_PROBEDataTable(ds.Tables("PDD_PROBE")))
            End If
            If (Not (ds.Tables("GROUP_PARAM")) Is Nothing) Then
                MyBase.Tables.Add(New GROUP_PARAMDataTable(ds.Tables("GROUP_PARAM")))
            End If
            If (Not (ds.Tables("PDD_MEASURES")) Is Nothing) Then
                MyBase.Tables.Add(New PDD_MEASURESDataTable(ds.Tables("PDD_MEASURES")))
            End If
            If (Not (ds.Tables("PDD_COMMIT")) Is Nothing) Then
                MyBase.Tables.Add(New PDD_COMMITDataTable(ds.Tables("PDD_COMMIT")))
            End If
            If (Not (ds.Tables("ENV_MEASURES")) Is Nothing) Then
                MyBase.Tables.Add(New ENV_MEASURESDataTable(ds.Tables("ENV_MEASURES")))
            End If
            If (Not (ds.Tables("SAW_MEASURES")) Is Nothing) Then
                MyBase.Tables.Add(New SAW_MEASURESDataTable(ds.Tables("SAW_MEASURES")))
            End If
            If (Not (ds.Tables("HTR_TYPE")) Is Nothing) Then
                MyBase.Tables.Add(New HTR_TYPEDataTable(ds.Tables("HTR_TYPE")))
            End If
            If (Not (ds.Tables("PDD_LASTMEASURE")) Is Nothing) Then
                MyBase.Tables.Add(New PDD_LASTMEASUREDataTable(ds.Tables("PDD_LASTMEASURE")))
            End If
            If (Not (ds.Tables("HTR")) Is Nothing) Then
                MyBase.Tables.Add(New HTRDataTable(ds.Tables("HTR")))
            End If
            If (Not (ds.Tables("SAW_SENSOR")) Is Nothing) Then
                MyBase.Tables.Add(New SAW_SENSORDataTable(ds.Tables("SAW_SENSOR")))
            End If
            If (Not (ds.Tables("HTR_SAW_MEASURES")) Is Nothing) Then
                MyBase.Tables.Add(New HTR_SAW_MEASURESDataTable(ds.Tables("HTR_SAW_MEASURES")))
            End If
            If (Not (ds.Tables("PHASES")) Is Nothing) Then
                MyBase.Tables.Add(New PHASESDataTable(ds.Tables("PHASES")))
            End If
            If (Not (ds.Tables("HTR_PDD_MEASURES")) Is Nothing) Then
                MyBase.Tables.Add(New HTR_PDD_MEASURESDataTable(ds.Tables("HTR_PDD_MEASURES")))
            End If
            If (Not (ds.Tables("SAW_PHASES_DIAGS")) Is Nothing) Then
                MyBase.Tables.Add(New SAW_PHASES_DIAGSDataTable(ds.Tables("SAW_PHASES_DIAGS")))
            End If
            If (Not (ds.Tables("PDD_CHANNEL")) Is Nothing) Then
                MyBase.Tables.Add(New PDD_CHANNELDataTable(ds.Tables("PDD_CHANNEL")))
            End If
            If (Not (ds.Tables("PDD_INSTALL")) Is Nothing) Then
                MyBase.Tables.Add(New PDD_INSTALLDataTable(ds.Tables("PDD_INSTALL")))
            End If
            If (Not (ds.Tables("GROUP")) Is Nothing) Then
                MyBase.Tables.Add(New GROUPDataTable(ds.Tables("GROUP")))
            End If
            If (Not (ds.Tables("HTR_SAW")) Is Nothing) Then
                MyBase.Tables.Add(New HTR_SAWDataTable(ds.Tables("HTR_SAW")))
            End If
            If (Not (ds.Tables("SAW_DIAGNOSTIC")) Is Nothing) Then
                MyBase.Tables.Add(New SAW_DIAGNOSTICDataTable(ds.Tables("SAW_DIAGNOSTIC")))
            End If
            If (Not (ds.Tables("SAW_PHASES")) Is Nothing) Then
                MyBase.Tables.Add(New SAW_PHASESDataTable(ds.Tables("SAW_PHASES")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            Me.InitExpressions
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SESSION() As SESSIONDataTable
        Get
            Return Me.tableSESSION
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SITES() As SITESDataTable
        Get
            Return Me.tableSITES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property USER() As USERDataTable
        Get
            Return Me.tableUSER
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GROUP_PARAM_TYPE() As GROUP_PARAM_TYPEDataTable
        Get
            Return Me.tableGROUP_PARAM_TYPE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GROUPTYPE() As GROUPTYPEDataTable
        Get
            Return Me.tableGROUPTYPE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SAW_TYPE() As SAW_TYPEDataTable
        Get
            Return Me.tableSAW_TYPE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ANTENNAPAIR() As ANTENNAPAIRDataTable
        Get
            Return Me.tableANTENNAPAIR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SAW_DIAG_RESULT() As SAW_DIAG_RESULTDataTable
        Get
            Return Me.tableSAW_DIAG_RESULT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PDD_PROBE() As PDD_PROBEDataTable
        Get
            Return Me.tablePDD_PROBE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GROUP_PARAM() As GROUP_PARAMDataTable
        Get
            Return Me.tableGROUP_PARAM
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PDD_MEASURES() As PDD_MEASURESDataTable
        Get
            Return Me.tablePDD_MEASURES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PDD_COMMIT() As PDD_COMMITDataTable
        Get
            Return Me.tablePDD_COMMIT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ENV_MEASURES() As ENV_MEASURESDataTable
        Get
            Return Me.tableENV_MEASURES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SAW_MEASURES() As SAW_MEASURESDataTable
        Get
            Return Me.tableSAW_MEASURES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HTR_TYPE() As HTR_TYPEDataTable
        Get
            Return Me.tableHTR_TYPE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PDD_LASTMEASURE() As PDD_LASTMEASUREDataTable
        Get
            Return Me.tablePDD_LASTMEASURE
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HTR() As HTRDataTable
        Get
            Return Me.tableHTR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SAW_SENSOR() As SAW_SENSORDataTable
        Get
            Return Me.tableSAW_SENSOR
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HTR_SAW_MEASURES() As HTR_SAW_MEASURESDataTable
        Get
            Return Me.tableHTR_SAW_MEASURES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PHASES() As PHASESDataTable
        Get
            Return Me.tablePHASES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HTR_PDD_MEASURES() As HTR_PDD_MEASURESDataTable
        Get
            Return Me.tableHTR_PDD_MEASURES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SAW_PHASES_DIAGS() As SAW_PHASES_DIAGSDataTable
        Get
            Return Me.tableSAW_PHASES_DIAGS
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PDD_CHANNEL() As PDD_CHANNELDataTable
        Get
            Return Me.tablePDD_CHANNEL
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PDD_INSTALL() As PDD_INSTALLDataTable
        Get
            Return Me.tablePDD_INSTALL
        End Get
    End Property
    
End Class
