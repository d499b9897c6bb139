Option Strict Off
Option Explicit On

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property GROUP() As GROUPDataTable
        Get
            Return Me.tableGROUP
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HTR_SAW() As HTR_SAWDataTable
        Get
            Return Me.tableHTR_SAW
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SAW_DIAGNOSTIC() As SAW_DIAGNOSTICDataTable
        Get
            Return Me.tableSAW_DIAGNOSTIC
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SAW_PHASES() As SAW_PHASESDataTable
        Get
            Return Me.tableSAW_PHASES
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DS_GUI_SWG = CType(MyBase.Clone,DS_GUI_SWG)
        cln.InitVars
        cln.InitExpressions
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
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
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableSESSION = CType(MyBase.Tables("SESSION"),SESSIONDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSESSION) Is Nothing) Then
                Me.tableSESSION.InitVars
            End If
        End If
        Me.tableSITES = CType(MyBase.Tables("SITES"),SITESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSITES) Is Nothing) Then
                Me.tableSITES.InitVars
            End If
        End If
        Me.tableUSER = CType(MyBase.Tables("USER"),USERDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUSER) Is Nothing) Then
                Me.tableUSER.InitVars
            End If
        End If
        Me.tableGROUP_PARAM_TYPE = CType(MyBase.Tables("GROUP_PARAM_TYPE"),GROUP_PARAM_TYPEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGROUP_PARAM_TYPE) Is Nothing) Then
                Me.tableGROUP_PARAM_TYPE.InitVars
            End If
        End If
        Me.tableGROUPTYPE = CType(MyBase.Tables("GROUPTYPE"),GROUPTYPEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGROUPTYPE) Is Nothing) Then
                Me.tableGROUPTYPE.InitVars
            End If
        End If
        Me.tableSAW_TYPE = CType(MyBase.Tables("SAW_TYPE"),SAW_TYPEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSAW_TYPE) Is Nothing) Then
                Me.tableSAW_TYPE.InitVars
            End If
        End If
        Me.tableANTENNAPAIR = CType(MyBase.Tables("ANTENNAPAIR"),ANTENNAPAIRDataTable)
        If (initTable = true) Then
            If (Not (Me.tableANTENNAPAIR) Is Nothing) Then
                Me.tableANTENNAPAIR.InitVars
            End If
        End If
        Me.tableSAW_DIAG_RESULT = CType(MyBase.Tables("SAW_DIAG_RESULT"),SAW_DIAG_RESULTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSAW_DIAG_RESULT) Is Nothing) Then
                Me.tableSAW_DIAG_RESULT.InitVars
            End If
        End If
        Me.tablePDD_PROBE = CType(MyBase.Tables("PDD_PROBE"),PDD_PROBEDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePDD_PROBE) Is Nothing) Then
                Me.tablePDD_PROBE.InitVars
            End If
        End If
        Me.tableGROUP_PARAM = CType(MyBase.Tables("GROUP_PARAM"),GROUP_PARAMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGROUP_PARAM) Is Nothing) Then
                Me.tableGROUP_PARAM.InitVars
            End If
        End If
        Me.tablePDD_MEASURES = CType(MyBase.Tables("PDD_MEASURES"),PDD_MEASURESDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePDD_MEASURES) Is Nothing) Then
                Me.tablePDD_MEASURES.InitVars
            End If
        End If
        Me.tablePDD_COMMIT = CType(MyBase.Tables("PDD_COMMIT"),PDD_COMMITDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePDD_COMMIT) Is Nothing) Then
                Me.tablePDD_COMMIT.InitVars
            End If
        End If
        Me.tableENV_MEASURES = CType(MyBase.Tables("ENV_MEASURES"),ENV_MEASURESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableENV_MEASURES) Is Nothing) Then
                Me.tableENV_MEASURES.InitVars
            End If
        End If
        Me.tableSAW_MEASURES = CType(MyBase.Tables("SAW_MEASURES"),SAW_MEASURESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSAW_MEASURES) Is Nothing) Then
                Me.tableSAW_MEASURES.InitVars
            End If
        End If
        Me.tableHTR_TYPE = CType(MyBase.Tables("HTR_TYPE"),HTR_TYPEDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHTR_TYPE) Is Nothing) Then
                Me.tableHTR_TYPE.InitVars
            End If
        End If
        Me.tablePDD_LASTMEASURE = CType(MyBase.Tables("PDD_LASTMEASURE"),PDD_LASTMEASUREDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePDD_LASTMEASURE) Is Nothing) Then
                Me.tablePDD_LASTMEASURE.InitVars
            End If
        End If
        Me.tableHTR = CType(MyBase.Tables("HTR"),HTRDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHTR) Is Nothing) Then
                Me.tableHTR.InitVars
            End If
        End If
        Me.tableSAW_SENSOR = CType(MyBase.Tables("SAW_SENSOR"),SAW_SENSORDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSAW_SENSOR) Is Nothing) Then
                Me.tableSAW_SENSOR.InitVars
            End If
        End If
        Me.tableHTR_SAW_MEASURES = CType(MyBase.Tables("HTR_SAW_MEASURES"),HTR_SAW_MEASURESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHTR_SAW_MEASURES) Is Nothing) Then
                Me.tableHTR_SAW_MEASURES.InitVars
            End If
        End If
        Me.tablePHASES = CType(MyBase.Tables("PHASES"),PHASESDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePHASES) Is Nothing) Then
                Me.tablePHASES.InitVars
            End If
        End If
        Me.tableHTR_PDD_MEASURES = CType(MyBase.Tables("HTR_PDD_MEASURES"),HTR_PDD_MEASURESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHTR_PDD_MEASURES) Is Nothing) Then
                Me.tableHTR_PDD_MEASURES.InitVars
            End If
        End If
        Me.tableSAW_PHASES_DIAGS = CType(MyBase.Tables("SAW_PHASES_DIAGS"),SAW_PHASES_DIAGSDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSAW_PHASES_DIAGS) Is Nothing) Then
                Me.tableSAW_PHASES_DIAGS.InitVars
            End If
        End If
        Me.tablePDD_CHANNEL = CType(MyBase.Tables("PDD_CHANNEL"),PDD_CHANNELDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePDD_CHANNEL) Is Nothing) Then
                Me.tablePDD_CHANNEL.InitVars
            End If
        End If
        Me.tablePDD_INSTALL = CType(MyBase.Tables("PDD_INSTALL"),PDD_INSTALLDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePDD_INSTALL) Is Nothing) Then
                Me.tablePDD_INSTALL.InitVars
            End If
        End If
        Me.tableGROUP = CType(MyBase.Tables("GROUP"),GROUPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableGROUP) Is Nothing) Then
                Me.tableGROUP.InitVars
            End If
        End If
        Me.tableHTR_SAW = CType(MyBase.Tables("HTR_SAW"),HTR_SAWDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHTR_SAW) Is Nothing) Then
                Me.tableHTR_SAW.InitVars
            End If
        End If
        Me.tableSAW_DIAGNOSTIC = CType(MyBase.Tables("SAW_DIAGNOSTIC"),SAW_DIAGNOSTICDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSAW_DIAGNOSTIC) Is Nothing) Then
                Me.tableSAW_DIAGNOSTIC.InitVars
            End If
        End If
        Me.tableSAW_PHASES = CType(MyBase.Tables("SAW_PHASES"),SAW_PHASESDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSAW_PHASES) Is Nothing) Then
                Me.tableSAW_PHASES.InitVars
            End If
        End If
        Me.relationPDD_PROBE_PDD_COMMIT = Me.Relations("PDD_PROBE_PDD_COMMIT")
        Me.relationPDD_LASTMEASURE_PDD_MEASURES = Me.Relations("PDD_LASTMEASURE_PDD_MEASURES")
        Me.relationPDD_MEASURES_PDD_LASTMEASURE = Me.Relations("PDD_MEASURES_PDD_LASTMEASURE")
        Me.relationHTR_TYPE_HTR = Me.Relations("HTR_TYPE_HTR")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES01 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES01")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES02 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES02")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES03 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES03")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES04 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES04")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES05 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES05")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES06 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES06")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES07 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES07")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES08 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES08")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES09 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES09")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES10 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES10")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES11 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES11")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES12 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES12")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES13 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES13")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES14 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES14")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES15 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES15")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES16 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES16")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES17 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES17")
        Me.relationSAW_MEASURES_HTR_SAW_MEASURES18 = Me.Relations("SAW_MEASURES_HTR_SAW_MEASURES18")
        Me.relationHTR_HTR_SAW_MEASURES = Me.Relations("HTR_HTR_SAW_MEASURES")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES1LFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES1LFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES1MFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES1MFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES1HFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES1HFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES2LFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES2LFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES2MFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES2MFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES2HFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES2HFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES3LFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES3LFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES3MFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES3MFB")
        Me.relationPDD_MEASURES_HTR_PDD_MEASURES3HFB = Me.Relations("PDD_MEASURES_HTR_PDD_MEASURES3HFB")
        Me.relationPDD_COMMIT_PDD_INSTALL = Me.Relations("PDD_COMMIT_PDD_INSTALL")
        Me.relationHTR_HTR_PDD_MEASURES = Me.Relations("HTR_HTR_PDD_MEASURES")
        Me.relationPDD_COMMIT_PDD_LASTMEASURE = Me.Relations("PDD_COMMIT_PDD_LASTMEASURE")
        Me.relationSAW_TYPE_SAW_SENSOR = Me.Relations("SAW_TYPE_SAW_SENSOR")
        Me.relationSAW_DIAG_RESULT_SAW_DIAGNOSTIC = Me.Relations("SAW_DIAG_RESULT_SAW_DIAGNOSTIC")
        Me.relationSAW_TYPE_HTR_SAW = Me.Relations("SAW_TYPE_HTR_SAW")
    End Sub
    
End Class
