Option Strict Off
Option Explicit On

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HTR_PDD_MEASURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of HTR_PDD_MEASURESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMeaID = MyBase.Columns("MeaID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnMeaAnt1LFB = MyBase.Columns("MeaAnt1LFB")
            Me.columnMeaAnt1MFB = MyBase.Columns("MeaAnt1MFB")
            Me.columnMeaAnt1HFB = MyBase.Columns("MeaAnt1HFB")
            Me.columnMeaAnt2LFB = MyBase.Columns("MeaAnt2LFB")
            Me.columnMeaAnt2MFB = MyBase.Columns("MeaAnt2MFB")
            Me.columnMeaAnt2HFB = MyBase.Columns("MeaAnt2HFB")
            Me.columnMeaAnt3LFB = MyBase.Columns("MeaAnt3LFB")
            Me.columnMeaAnt3MFB = MyBase.Columns("MeaAnt3MFB")
            Me.columnMeaAnt3HFB = MyBase.Columns("MeaAnt3HFB")
            Me.columnRSSI1LFB = MyBase.Columns("RSSI1LFB")
            Me.columnEPPC1LFB = MyBase.Columns("EPPC1LFB")
            Me.columnDate1LFB = MyBase.Columns("Date1LFB")
            Me.columnRSSI1MFB = MyBase.Columns("RSSI1MFB")
            Me.columnEPPC1MFB = MyBase.Columns("EPPC1MFB")
            Me.columnDate1MFB = MyBase.Columns("Date1MFB")
            Me.columnRSSI1HFB = MyBase.Columns("RSSI1HFB")
            Me.columnEPPC1HFB = MyBase.Columns("EPPC1HFB")
            Me.columnDate1HFB = MyBase.Columns("Date1HFB")
            Me.columnRSSI2LFB = MyBase.Columns("RSSI2LFB")
            Me.columnEPPC2LFB = MyBase.Columns("EPPC2LFB")
            Me.columnDate2LFB = MyBase.Columns("Date2LFB")
            Me.columnRSSI2MFB = MyBase.Columns("RSSI2MFB")
            Me.columnEPPC2MFB = MyBase.Columns("EPPC2MFB")
            Me.columnDate2MFB = MyBase.Columns("Date2MFB")
            Me.columnRSSI2HFB = MyBase.Columns("RSSI2HFB")
            Me.columnEPPC2HFB = MyBase.Columns("EPPC2HFB")
            Me.columnDate2HFB = MyBase.Columns("Date2HFB")
            Me.columnRSSI3LFB = MyBase.Columns("RSSI3LFB")
            Me.columnEPPC3LFB = MyBase.Columns("EPPC3LFB")
            Me.columnDate3LFB = MyBase.Columns("Date3LFB")
            Me.columnRSSI3MFB = MyBase.Columns("RSSI3MFB")
            Me.columnEPPC3MFB = MyBase.Columns("EPPC3MFB")
            Me.columnDate3MFB = MyBase.Columns("Date3MFB")
            Me.columnRSSI3HFB = MyBase.Columns("RSSI3HFB")
            Me.columnEPPC3HFB = MyBase.Columns("EPPC3HFB")
            Me.columnDate3HFB = MyBase.Columns("Date3HFB")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMeaID = New Global.System.Data.DataColumn("MeaID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaID)
            Me.columnSN_HTR = New Global.System.Data.DataColumn("SN_HTR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_HTR)
            Me.columnMeaAnt1LFB = New Global.System.Data.DataColumn("MeaAnt1LFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt1LFB)
            Me.columnMeaAnt1MFB = New Global.System.Data.DataColumn("MeaAnt1MFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt1MFB)
            Me.columnMeaAnt1HFB = New Global.System.Data.DataColumn("MeaAnt1HFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt1HFB)
            Me.columnMeaAnt2LFB = New Global.System.Data.DataColumn("MeaAnt2LFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt2LFB)
            Me.columnMeaAnt2MFB = New Global.System.Data.DataColumn("MeaAnt2MFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt2MFB)
            Me.columnMeaAnt2HFB = New Global.System.Data.DataColumn("MeaAnt2HFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt2HFB)
            Me.columnMeaAnt3LFB = New Global.System.Data.DataColumn("MeaAnt3LFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt3LFB)
            Me.columnMeaAnt3MFB = New Global.System.Data.DataColumn("MeaAnt3MFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt3MFB)
            Me.columnMeaAnt3HFB = New Global.System.Data.DataColumn("MeaAnt3HFB", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaAnt3HFB)
            Me.columnRSSI1LFB = New Global.System.Data.DataColumn("RSSI1LFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI1LFB)
            Me.columnEPPC1LFB = New Global.System.Data.DataColumn("EPPC1LFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC1LFB)
            Me.columnDate1LFB = New Global.System.Data.DataColumn("Date1LFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate1LFB)
            Me.columnRSSI1MFB = New Global.System.Data.DataColumn("RSSI1MFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI1MFB)
            Me.columnEPPC1MFB = New Global.System.Data.DataColumn("EPPC1MFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC1MFB)
            Me.columnDate1MFB = New Global.System.Data.DataColumn("Date1MFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate1MFB)
            Me.columnRSSI1HFB = New Global.System.Data.DataColumn("RSSI1HFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI1HFB)
            Me.columnEPPC1HFB = New Global.System.Data.DataColumn("EPPC1HFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC1HFB)
            Me.columnDate1HFB = New Global.System.Data.DataColumn("Date1HFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate1HFB)
            Me.columnRSSI2LFB = New Global.System.Data.DataColumn("RSSI2LFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI2LFB)
            Me.columnEPPC2LFB = New Global.System.Data.DataColumn("EPPC2LFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC2LFB)
            Me.columnDate2LFB = New Global.System.Data.DataColumn("Date2LFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate2LFB)
            Me.columnRSSI2MFB = New Global.System.Data.DataColumn("RSSI2MFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI2MFB)
            Me.columnEPPC2MFB = New Global.System.Data.DataColumn("EPPC2MFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC2MFB)
            Me.columnDate2MFB = New Global.System.Data.DataColumn("Date2MFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate2MFB)
            Me.columnRSSI2HFB = New Global.System.Data.DataColumn("RSSI2HFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI2HFB)
            Me.columnEPPC2HFB = New Global.System.Data.DataColumn("EPPC2HFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC2HFB)
            Me.columnDate2HFB = New Global.System.Data.DataColumn("Date2HFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate2HFB)
            Me.columnRSSI3LFB = New Global.System.Data.DataColumn("RSSI3LFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI3LFB)
            Me.columnEPPC3LFB = New Global.System.Data.DataColumn("EPPC3LFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC3LFB)
            Me.columnDate3LFB = New Global.System.Data.DataColumn("Date3LFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate3LFB)
            Me.columnRSSI3MFB = New Global.System.Data.DataColumn("RSSI3MFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI3MFB)
            Me.columnEPPC3MFB = New Global.System.Data.DataColumn("EPPC3MFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC3MFB)
            Me.columnDate3MFB = New Global.System.Data.DataColumn("Date3MFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate3MFB)
            Me.columnRSSI3HFB = New Global.System.Data.DataColumn("RSSI3HFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRSSI3HFB)
            Me.columnEPPC3HFB = New Global.System.Data.DataColumn("EPPC3HFB", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEPPC3HFB)
            Me.columnDate3HFB = New Global.System.Data.DataColumn("Date3HFB", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDate3HFB)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnMeaID}, true))
            Me.columnMeaID.AutoIncrement = true
            Me.columnMeaID.AutoIncrementSeed = -1
            Me.columnMeaID.AutoIncrementStep = -1
            Me.columnMeaID.AllowDBNull = false
            Me.columnMeaID.Unique = true
            Me.columnRSSI1LFB.ReadOnly = true
            Me.columnEPPC1LFB.ReadOnly = true
            Me.columnDate1LFB.ReadOnly = true
            Me.columnRSSI1MFB.ReadOnly = true
            Me.columnEPPC1MFB.ReadOnly = true
            Me.columnDate1MFB.ReadOnly = true
            Me.columnRSSI1HFB.ReadOnly = true
            Me.columnEPPC1HFB.ReadOnly = true
            Me.columnDate1HFB.ReadOnly = true
            Me.columnRSSI2LFB.ReadOnly = true
            Me.columnEPPC2LFB.ReadOnly = true
            Me.columnDate2LFB.ReadOnly = true
            Me.columnRSSI2MFB.ReadOnly = true
            Me.columnEPPC2MFB.ReadOnly = true
            Me.columnDate2MFB.ReadOnly = true
            Me.columnRSSI2HFB.ReadOnly = true
            Me.columnEPPC2HFB.ReadOnly = true
            Me.columnDate2HFB.ReadOnly = true
            Me.columnRSSI3LFB.ReadOnly = true
            Me.columnEPPC3LFB.ReadOnly = true
            Me.columnDate3LFB.ReadOnly = true
            Me.columnRSSI3MFB.ReadOnly = true
            Me.columnEPPC3MFB.ReadOnly = true
            Me.columnDate3MFB.ReadOnly = true
            Me.columnRSSI3HFB.ReadOnly = true
            Me.columnEPPC3HFB.ReadOnly = true
            Me.columnDate3HFB.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewHTR_PDD_MEASURESRow() As HTR_PDD_MEASURESRow
            Return CType(Me.NewRow,HTR_PDD_MEASURESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HTR_PDD_MEASURESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HTR_PDD_MEASURESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitExpressions()
            Me.RSSI1LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1LFB).RSSI"
            Me.EPPC1LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1LFB).EPPC"
            Me.Date1LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1LFB).DateArrival"
            Me.RSSI1MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1MFB).RSSI"
            Me.EPPC1MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1MFB).EPPC"
            Me.Date1MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1MFB).DateArrival"
            Me.RSSI1HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1HFB).RSSI"
            Me.EPPC1HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1HFB).EPPC"
            Me.Date1HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES1HFB).DateArrival"
            Me.RSSI2LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2LFB).RSSI"
            Me.EPPC2LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2LFB).EPPC"
            Me.Date2LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2LFB).DateArrival"
            Me.RSSI2MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2MFB).RSSI"
            Me.EPPC2MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2MFB).EPPC"
            Me.Date2MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2MFB).DateArrival"
            Me.RSSI2HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2HFB).RSSI"
            Me.EPPC2HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2HFB).EPPC"
            Me.Date2HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES2HFB).DateArrival"
            Me.RSSI3LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3LFB).RSSI"
            Me.EPPC3LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3LFB).EPPC"
            Me.Date3LFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3LFB).DateArrival"
            Me.RSSI3MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3MFB).RSSI"
            Me.EPPC3MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3MFB).EPPC"
            Me.Date3MFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3MFB).DateArrival"
            Me.RSSI3HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3HFB).RSSI"
            Me.EPPC3HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3HFB).EPPC"
            Me.Date3HFBColumn.Expression = "Parent(PDD_MEASURES_HTR_PDD_MEASURES3HFB).DateArrival"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HTR_PDD_MEASURESRowChanged(Me, New HTR_PDD_MEASURESRowChangeEvent(CType(e.Row,HTR_PDD_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HTR_PDD_MEASURESRowChanging(Me, New HTR_PDD_MEASURESRowChangeEvent(CType(e.Row,HTR_PDD_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HTR_PDD_MEASURESRowDeleted(Me, New HTR_PDD_MEASURESRowChangeEvent(CType(e.Row,HTR_PDD_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HTR_PDD_MEASURESRowDeleting(Me, New HTR_PDD_MEASURESRowChangeEvent(CType(e.Row,HTR_PDD_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveHTR_PDD_MEASURESRow(ByVal row As HTR_PDD_MEASURESRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DS_GUI_SWG = New DS_GUI_SWG()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "HTR_PDD_MEASURESDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SAW_PHASES_DIAGSDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_PHASES_DIAGSRow)
        
        Private columnPubID As Global.System.Data.DataColumn
        
        Private columnResonatorIDX As Global.System.Data.DataColumn
        
        Private columnPhaseDataIDX As Global.System.Data.DataColumn
        
        Private columnResult As Global.System.Data.DataColumn
        
        Private columnOffset As Global.System.Data.DataColumn
        
        Private columnPowerTX As Global.System.Data.DataColumn
        
        Private columnMagDbmDiff As Global.System.Data.DataColumn
        
        Private columnMag As Global.System.Data.DataColumn
        
        Private columnFreq As Global.System.Data.DataColumn
        
        Private columnMMFR As Global.System.Data.DataColumn
        
        Private columnID_SAW As Global.System.Data.DataColumn
        
        Private columnSN_HTR As Global.System.Data.DataColumn
        
        Private columnTemp As Global.System.Data.DataColumn
        
        Private columnPathLoss As Global.System.Data.DataColumn
        
        Private columnDateArrival As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SAW_PHASES_DIAGS"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PubIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPubID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ResonatorIDXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResonatorIDX
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASES_DIAGSRowChanging As SAW_PHASES_DIAGSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASES_DIAGSRowChanged As SAW_PHASES_DIAGSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASES_DIAGSRowDeleting As SAW_PHASES_DIAGSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASES_DIAGSRowDeleted As SAW_PHASES_DIAGSRowChangeEventHandler
        
    End Class
    
End Class
