Option Strict Off
Option Explicit On

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DS_GUI_SWG"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DS_GUI_SWG.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSESSION = New SESSIONDataTable()
        MyBase.Tables.Add(Me.tableSESSION)
        Me.tableSITES = New SITESDataTable()
        MyBase.Tables.Add(Me.tableSITES)
        Me.tableUSER = New USERDataTable()
        MyBase.Tables.Add(Me.tableUSER)
        Me.tableGROUP_PARAM_TYPE = New GROUP_PARAM_TYPEDataTable()
        MyBase.Tables.Add(Me.tableGROUP_PARAM_TYPE)
        Me.tableGROUPTYPE = New GROUPTYPEDataTable()
        MyBase.Tables.Add(Me.tableGROUPTYPE)
        Me.tableSAW_TYPE = New SAW_TYPEDataTable()
        MyBase.Tables.Add(Me.tableSAW_TYPE)
        Me.tableANTENNAPAIR = New ANTENNAPAIRDataTable()
        MyBase.Tables.Add(Me.tableANTENNAPAIR)
        Me.tableSAW_DIAG_RESULT = New SAW_DIAG_RESULTDataTable()
        MyBase.Tables.Add(Me.tableSAW_DIAG_RESULT)
        Me.tablePDD_PROBE = New PDD_PROBEDataTable()
        MyBase.Tables.Add(Me.tablePDD_PROBE)
        Me.tableGROUP_PARAM = New GROUP_PARAMDataTable()
        MyBase.Tables.Add(Me.tableGROUP_PARAM)
        Me.tablePDD_MEASURES = New PDD_MEASURESDataTable()
        MyBase.Tables.Add(Me.tablePDD_MEASURES)
        Me.tablePDD_COMMIT = New PDD_COMMITDataTable(false)
        MyBase.Tables.Add(Me.tablePDD_COMMIT)
        Me.tableENV_MEASURES = New ENV_MEASURESDataTable()
        MyBase.Tables.Add(Me.tableENV_MEASURES)
        Me.tableSAW_MEASURES = New SAW_MEASURESDataTable()
        MyBase.Tables.Add(Me.tableSAW_MEASURES)
        Me.tableHTR_TYPE = New HTR_TYPEDataTable()
        MyBase.Tables.Add(Me.tableHTR_TYPE)
        Me.tablePDD_LASTMEASURE = New PDD_LASTMEASUREDataTable(false)
        MyBase.Tables.Add(Me.tablePDD_LASTMEASURE)
        Me.tableHTR = New HTRDataTable(false)
        MyBase.Tables.Add(Me.tableHTR)
        Me.tableSAW_SENSOR = New SAW_SENSORDataTable()
        MyBase.Tables.Add(Me.tableSAW_SENSOR)
        Me.tableHTR_SAW_MEASURES = New HTR_SAW_MEASURESDataTable(false)
        MyBase.Tables.Add(Me.tableHTR_SAW_MEASURES)
        Me.tablePHASES = New PHASESDataTable()
        MyBase.Tables.Add(Me.tablePHASES)
        Me.tableHTR_PDD_MEASURES = New HTR_PDD_MEASURESDataTable(false)
        MyBase.Tables.Add(Me.tableHTR_PDD_MEASURES)
        Me.tableSAW_PHASES_DIAGS = New SAW_PHASES_DIAGSDataTable()
        MyBase.Tables.Add(Me.tableSAW_PHASES_DIAGS)
        Me.tablePDD_CHANNEL = New PDD_CHANNELDataTable()
        MyBase.Tables.Add(Me.tablePDD_CHANNEL)
        Me.tablePDD_INSTALL = New PDD_INSTALLDataTable(false)
        MyBase.Tables.Add(Me.tablePDD_INSTALL)
        Me.tableGROUP = New GROUPDataTable()
        MyBase.Tables.Add(Me.tableGROUP)
        Me.tableHTR_SAW = New HTR_SAWDataTable(false)
        MyBase.Tables.Add(Me.tableHTR_SAW)
        Me.tableSAW_DIAGNOSTIC = New SAW_DIAGNOSTICDataTable(false)
        MyBase.Tables.Add(Me.tableSAW_DIAGNOSTIC)
        Me.tableSAW_PHASES = New SAW_PHASESDataTable()
        MyBase.Tables.Add(Me.tableSAW_PHASES)
        Me.relationPDD_PROBE_PDD_COMMIT = New Global.System.Data.DataRelation("PDD_PROBE_PDD_COMMIT", New Global.System.Data.DataColumn() {Me.tablePDD_PROBE.IDColumn, Me.tablePDD_PROBE.SN_HTRColumn}, New Global.System.Data.DataColumn() {Me.tablePDD_COMMIT.IDColumn, Me.tablePDD_COMMIT.SN_HTRColumn}, false)
        Me.relationPDD_PROBE_PDD_COMMIT.Nested = true
        Me.Relations.Add(Me.relationPDD_PROBE_PDD_COMMIT)
        Me.relationPDD_LASTMEASURE_PDD_MEASURES = New Global.System.Data.DataRelation("PDD_LASTMEASURE_PDD_MEASURES", New Global.System.Data.DataColumn() {Me.tablePDD_LASTMEASURE.SN_HTRColumn, Me.tablePDD_LASTMEASURE.AntPairColumn, Me.tablePDD_LASTMEASURE.ChannelIDColumn}, New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.SN_HTRColumn, Me.tablePDD_MEASURES.AntPairColumn, Me.tablePDD_MEASURES.ChannelIDColumn}, false)
        Me.Relations.Add(Me.relationPDD_LASTMEASURE_PDD_MEASURES)
        Me.relationPDD_MEASURES_PDD_LASTMEASURE = New Global.System.Data.DataRelation("PDD_MEASURES_PDD_LASTMEASURE", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tablePDD_LASTMEASURE.MeaIDColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_PDD_LASTMEASURE)
        Me.relationHTR_TYPE_HTR = New Global.System.Data.DataRelation("HTR_TYPE_HTR", New Global.System.Data.DataColumn() {Me.tableHTR_TYPE.BoardIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR.BoardIDColumn}, false)
        Me.Relations.Add(Me.relationHTR_TYPE_HTR)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES01 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES01", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW01Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES01)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES02 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES02", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW02Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES02)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES03 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES03", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW03Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES03)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES04 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES04", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW04Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES04)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES05 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES05", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW05Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES05)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES06 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES06", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW06Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES06)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES07 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES07", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW07Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES07)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES08 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES08", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW08Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES08)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES09 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES09", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW09Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES09)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES10 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES10", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW10Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES10)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES11 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES11", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW11Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES11)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES12 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES12", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW12Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES12)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES13 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES13", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW13Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES13)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES14 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES14", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW14Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES14)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES15 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES15", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW15Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES15)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES16 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES16", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW16Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES16)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES17 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES17", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW17Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES17)
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES18 = New Global.System.Data.DataRelation("SAW_MEASURES_HTR_SAW_MEASURES18", New Global.System.Data.DataColumn() {Me.tableSAW_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.MeaSAW18Column}, false)
        Me.Relations.Add(Me.relationSAW_MEASURES_HTR_SAW_MEASURES18)
        Me.relationHTR_HTR_SAW_MEASURES = New Global.System.Data.DataRelation("HTR_HTR_SAW_MEASURES", New Global.System.Data.DataColumn() {Me.tableHTR.SNMainColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW_MEASURES.SN_HTRColumn}, false)
        Me.Relations.Add(Me.relationHTR_HTR_SAW_MEASURES)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES1LFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES1LFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt1LFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES1LFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES1MFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES1MFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt1MFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES1MFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES1HFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES1HFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt1HFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES1HFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES2LFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES2LFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt2LFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES2LFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES2MFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES2MFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt2MFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES2MFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES2HFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES2HFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt2HFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES2HFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES3LFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES3LFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt3LFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES3LFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES3MFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES3MFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt3MFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES3MFB)
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES3HFB = New Global.System.Data.DataRelation("PDD_MEASURES_HTR_PDD_MEASURES3HFB", New Global.System.Data.DataColumn() {Me.tablePDD_MEASURES.MeaIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.MeaAnt3HFBColumn}, false)
        Me.Relations.Add(Me.relationPDD_MEASURES_HTR_PDD_MEASURES3HFB)
        Me.relationPDD_COMMIT_PDD_INSTALL = New Global.System.Data.DataRelation("PDD_COMMIT_PDD_INSTALL", New Global.System.Data.DataColumn() {Me.tablePDD_COMMIT.IDColumn, Me.tablePDD_COMMIT.SN_HTRColumn}, New Global.System.Data.DataColumn() {Me.tablePDD_INSTALL.IDColumn, Me.tablePDD_INSTALL.SN_HTRColumn}, false)
        Me.Relations.Add(Me.relationPDD_COMMIT_PDD_INSTALL)
        Me.relationHTR_HTR_PDD_MEASURES = New Global.System.Data.DataRelation("HTR_HTR_PDD_MEASURES", New Global.System.Data.DataColumn() {Me.tableHTR.SNMainColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_PDD_MEASURES.SN_HTRColumn}, false)
        Me.Relations.Add(Me.relationHTR_HTR_PDD_MEASURES)
        Me.relationPDD_COMMIT_PDD_LASTMEASURE = New Global.System.Data.DataRelation("PDD_COMMIT_PDD_LASTMEASURE", New Global.System.Data.DataColumn() {Me.tablePDD_COMMIT.IDColumn, Me.tablePDD_COMMIT.SN_HTRColumn}, New Global.System.Data.DataColumn() {Me.tablePDD_LASTMEASURE.AntPairColumn, Me.tablePDD_LASTMEASURE.SN_HTRColumn}, false)
        Me.Relations.Add(Me.relationPDD_COMMIT_PDD_LASTMEASURE)
        Me.relationSAW_TYPE_SAW_SENSOR = New Global.System.Data.DataRelation("SAW_TYPE_SAW_SENSOR", New Global.System.Data.DataColumn() {Me.tableSAW_TYPE.ProductIDColumn}, New Global.System.Data.DataColumn() {Me.tableSAW_SENSOR.ProductIDColumn}, false)
        Me.Relations.Add(Me.relationSAW_TYPE_SAW_SENSOR)
        Me.relationSAW_DIAG_RESULT_SAW_DIAGNOSTIC = New Global.System.Data.DataRelation("SAW_DIAG_RESULT_SAW_DIAGNOSTIC", New Global.System.Data.DataColumn() {Me.tableSAW_DIAG_RESULT.ID_ResultColumn}, New Global.System.Data.DataColumn() {Me.tableSAW_DIAGNOSTIC.ResultColumn}, false)
        Me.Relations.Add(Me.relationSAW_DIAG_RESULT_SAW_DIAGNOSTIC)
        Me.relationSAW_TYPE_HTR_SAW = New Global.System.Data.DataRelation("SAW_TYPE_HTR_SAW", New Global.System.Data.DataColumn() {Me.tableSAW_TYPE.ProductIDColumn}, New Global.System.Data.DataColumn() {Me.tableHTR_SAW.ProductIDColumn}, false)
        Me.Relations.Add(Me.relationSAW_TYPE_HTR_SAW)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSESSION() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSITES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeUSER() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeGROUP_PARAM_TYPE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeGROUPTYPE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSAW_TYPE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeANTENNAPAIR() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSAW_DIAG_RESULT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePDD_PROBE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeGROUP_PARAM() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePDD_MEASURES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePDD_COMMIT() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeENV_MEASURES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSAW_MEASURES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeHTR_TYPE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePDD_LASTMEASURE() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeHTR() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSAW_SENSOR() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeHTR_SAW_MEASURES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePHASES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeHTR_PDD_MEASURES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSAW_PHASES_DIAGS() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePDD_CHANNEL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializePDD_INSTALL() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeGROUP() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeHTR_SAW() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSAW_DIAGNOSTIC() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Function ShouldSerializeSAW_PHASES() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
