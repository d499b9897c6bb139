Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HTR_SAW_MEASURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of HTR_SAW_MEASURESRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnMeaID = New Global.System.Data.DataColumn("MeaID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaID)
            Me.columnSN_HTR = New Global.System.Data.DataColumn("SN_HTR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_HTR)
            Me.columnMeaSAW01 = New Global.System.Data.DataColumn("MeaSAW01", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW01)
            Me.columnMeaSAW02 = New Global.System.Data.DataColumn("MeaSAW02", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW02)
            Me.columnMeaSAW03 = New Global.System.Data.DataColumn("MeaSAW03", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW03)
            Me.columnMeaSAW04 = New Global.System.Data.DataColumn("MeaSAW04", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW04)
            Me.columnMeaSAW05 = New Global.System.Data.DataColumn("MeaSAW05", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW05)
            Me.columnMeaSAW06 = New Global.System.Data.DataColumn("MeaSAW06", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW06)
            Me.columnMeaSAW07 = New Global.System.Data.DataColumn("MeaSAW07", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW07)
            Me.columnMeaSAW08 = New Global.System.Data.DataColumn("MeaSAW08", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW08)
            Me.columnMeaSAW09 = New Global.System.Data.DataColumn("MeaSAW09", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW09)
            Me.columnMeaSAW10 = New Global.System.Data.DataColumn("MeaSAW10", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW10)
            Me.columnMeaSAW11 = New Global.System.Data.DataColumn("MeaSAW11", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW11)
            Me.columnMeaSAW12 = New Global.System.Data.DataColumn("MeaSAW12", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW12)
            Me.columnMeaSAW13 = New Global.System.Data.DataColumn("MeaSAW13", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW13)
            Me.columnMeaSAW14 = New Global.System.Data.DataColumn("MeaSAW14", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW14)
            Me.columnMeaSAW15 = New Global.System.Data.DataColumn("MeaSAW15", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW15)
            Me.columnMeaSAW16 = New Global.System.Data.DataColumn("MeaSAW16", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW16)
            Me.columnMeaSAW17 = New Global.System.Data.DataColumn("MeaSAW17", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW17)
            Me.columnMeaSAW18 = New Global.System.Data.DataColumn("MeaSAW18", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeaSAW18)
            Me.columnValueSAW01 = New Global.System.Data.DataColumn("ValueSAW01", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW01)
            Me.columnValueSAW02 = New Global.System.Data.DataColumn("ValueSAW02", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW02)
            Me.columnValueSAW03 = New Global.System.Data.DataColumn("ValueSAW03", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW03)
            Me.columnValueSAW04 = New Global.System.Data.DataColumn("ValueSAW04", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW04)
            Me.columnValueSAW05 = New Global.System.Data.DataColumn("ValueSAW05", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW05)
            Me.columnValueSAW06 = New Global.System.Data.DataColumn("ValueSAW06", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW06)
            Me.columnValueSAW07 = New Global.System.Data.DataColumn("ValueSAW07", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW07)
            Me.columnValueSAW08 = New Global.System.Data.DataColumn("ValueSAW08", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW08)
            Me.columnValueSAW09 = New Global.System.Data.DataColumn("ValueSAW09", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW09)
            Me.columnValueSAW10 = New Global.System.Data.DataColumn("ValueSAW10", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW10)
            Me.columnValueSAW11 = New Global.System.Data.DataColumn("ValueSAW11", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW11)
            Me.columnValueSAW12 = New Global.System.Data.DataColumn("ValueSAW12", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW12)
            Me.columnValueSAW13 = New Global.System.Data.DataColumn("ValueSAW13", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW13)
            Me.columnValueSAW14 = New Global.System.Data.DataColumn("ValueSAW14", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW14)
            Me.columnValueSAW15 = New Global.System.Data.DataColumn("ValueSAW15", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW15)
            Me.columnValueSAW16 = New Global.System.Data.DataColumn("ValueSAW16", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW16)
            Me.columnValueSAW17 = New Global.System.Data.DataColumn("ValueSAW17", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW17)
            Me.columnValueSAW18 = New Global.System.Data.DataColumn("ValueSAW18", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValueSAW18)
            Me.columnDateSAW01 = New Global.System.Data.DataColumn("DateSAW01", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW01)
            Me.columnDateSAW02 = New Global.System.Data.DataColumn("DateSAW02", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW02)
            Me.columnDateSAW03 = New Global.System.Data.DataColumn("DateSAW03", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW03)
            Me.columnDateSAW04 = New Global.System.Data.DataColumn("DateSAW04", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW04)
            Me.columnDateSAW05 = New Global.System.Data.DataColumn("DateSAW05", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW05)
            Me.columnDateSAW06 = New Global.System.Data.DataColumn("DateSAW06", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW06)
            Me.columnDateSAW07 = New Global.System.Data.DataColumn("DateSAW07", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW07)
            Me.columnDateSAW08 = New Global.System.Data.DataColumn("DateSAW08", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW08)
            Me.columnDateSAW09 = New Global.System.Data.DataColumn("DateSAW09", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW09)
            Me.columnDateSAW10 = New Global.System.Data.DataColumn("DateSAW10", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW10)
            Me.columnDateSAW11 = New Global.System.Data.DataColumn("DateSAW11", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW11)
            Me.columnDateSAW12 = New Global.System.Data.DataColumn("DateSAW12", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW12)
            Me.columnDateSAW13 = New Global.System.Data.DataColumn("DateSAW13", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW13)
            Me.columnDateSAW14 = New Global.System.Data.DataColumn("DateSAW14", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW14)
            Me.columnDateSAW15 = New Global.System.Data.DataColumn("DateSAW15", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW15)
            Me.columnDateSAW16 = New Global.System.Data.DataColumn("DateSAW16", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW16)
            Me.columnDateSAW17 = New Global.System.Data.DataColumn("DateSAW17", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW17)
            Me.columnDateSAW18 = New Global.System.Data.DataColumn("DateSAW18", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateSAW18)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnMeaID}, true))
            Me.columnMeaID.AutoIncrement = true
            Me.columnMeaID.AutoIncrementSeed = -1
            Me.columnMeaID.AutoIncrementStep = -1
            Me.columnMeaID.AllowDBNull = false
            Me.columnMeaID.Unique = true
            Me.columnValueSAW01.ReadOnly = true
            Me.columnValueSAW02.ReadOnly = true
            Me.columnValueSAW03.ReadOnly = true
            Me.columnValueSAW04.ReadOnly = true
            Me.columnValueSAW05.ReadOnly = true
            Me.columnValueSAW06.ReadOnly = true
            Me.columnValueSAW07.ReadOnly = true
            Me.columnValueSAW08.ReadOnly = true
            Me.columnValueSAW09.ReadOnly = true
            Me.columnValueSAW10.ReadOnly = true
            Me.columnValueSAW11.ReadOnly = true
            Me.columnValueSAW12.ReadOnly = true
            Me.columnValueSAW13.ReadOnly = true
            Me.columnValueSAW14.ReadOnly = true
            Me.columnValueSAW15.ReadOnly = true
            Me.columnValueSAW16.ReadOnly = true
            Me.columnValueSAW17.ReadOnly = true
            Me.columnValueSAW18.ReadOnly = true
            Me.columnDateSAW01.ReadOnly = true
            Me.columnDateSAW02.ReadOnly = true
            Me.columnDateSAW03.ReadOnly = true
            Me.columnDateSAW04.ReadOnly = true
            Me.columnDateSAW05.ReadOnly = true
            Me.columnDateSAW06.ReadOnly = true
            Me.columnDateSAW07.ReadOnly = true
            Me.columnDateSAW08.ReadOnly = true
            Me.columnDateSAW09.ReadOnly = true
            Me.columnDateSAW10.ReadOnly = true
            Me.columnDateSAW11.ReadOnly = true
            Me.columnDateSAW12.ReadOnly = true
            Me.columnDateSAW13.ReadOnly = true
            Me.columnDateSAW14.ReadOnly = true
            Me.columnDateSAW15.ReadOnly = true
            Me.columnDateSAW16.ReadOnly = true
            Me.columnDateSAW17.ReadOnly = true
            Me.columnDateSAW18.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewHTR_SAW_MEASURESRow() As HTR_SAW_MEASURESRow
            Return CType(Me.NewRow,HTR_SAW_MEASURESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HTR_SAW_MEASURESRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HTR_SAW_MEASURESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitExpressions()
            Me.ValueSAW01Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES01).ValueMeasure"
            Me.ValueSAW02Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES02).ValueMeasure"
            Me.ValueSAW03Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES03).ValueMeasure"
            Me.ValueSAW04Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES04).ValueMeasure"
            Me.ValueSAW05Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES05).ValueMeasure"
            Me.ValueSAW06Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES06).ValueMeasure"
            Me.ValueSAW07Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES07).ValueMeasure"
            Me.ValueSAW08Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES08).ValueMeasure"
            Me.ValueSAW09Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES09).ValueMeasure"
            Me.ValueSAW10Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES10).ValueMeasure"
            Me.ValueSAW11Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES11).ValueMeasure"
            Me.ValueSAW12Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES12).ValueMeasure"
            Me.ValueSAW13Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES13).ValueMeasure"
            Me.ValueSAW14Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES14).ValueMeasure"
            Me.ValueSAW15Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES15).ValueMeasure"
            Me.ValueSAW16Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES16).ValueMeasure"
            Me.ValueSAW17Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES17).ValueMeasure"
            Me.ValueSAW18Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES18).ValueMeasure"
            Me.DateSAW01Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES01).Date_Time"
            Me.DateSAW02Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES02).Date_Time"
            Me.DateSAW03Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES03).Date_Time"
            Me.DateSAW04Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES04).Date_Time"
            Me.DateSAW05Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES05).Date_Time"
            Me.DateSAW06Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES06).Date_Time"
            Me.DateSAW07Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES07).Date_Time"
            Me.DateSAW08Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES08).Date_Time"
            Me.DateSAW09Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES09).Date_Time"
            Me.DateSAW10Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES10).Date_Time"
            Me.DateSAW11Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES11).Date_Time"
            Me.DateSAW12Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES12).Date_Time"
            Me.DateSAW13Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES13).Date_Time"
            Me.DateSAW14Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES14).Date_Time"
            Me.DateSAW15Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES15).Date_Time"
            Me.DateSAW16Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES16).Date_Time"
            Me.DateSAW17Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES17).Date_Time"
            Me.DateSAW18Column.Expression = "Parent(SAW_MEASURES_HTR_SAW_MEASURES18).Date_Time"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HTR_SAW_MEASURESRowChanged(Me, New HTR_SAW_MEASURESRowChangeEvent(CType(e.Row,HTR_SAW_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HTR_SAW_MEASURESRowChanging(Me, New HTR_SAW_MEASURESRowChangeEvent(CType(e.Row,HTR_SAW_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HTR_SAW_MEASURESRowDeleted(Me, New HTR_SAW_MEASURESRowChangeEvent(CType(e.Row,HTR_SAW_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HTR_SAW_MEASURESRowDeleting(Me, New HTR_SAW_MEASURESRowChangeEvent(CType(e.Row,HTR_SAW_MEASURESRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveHTR_SAW_MEASURESRow(ByVal row As HTR_SAW_MEASURESRow)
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
            attribute2.FixedValue = "HTR_SAW_MEASURESDataTable"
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
        
        Public Function SetMeasure(ByVal snHTR_ As Integer, ByVal idSAW_ As Byte, ByVal idMea_ As Integer) As Boolean
            Dim row As HTR_SAW_MEASURESRow = Nothing
            Dim idMeaPrev As Integer
            Dim strColName As String = "MeaSAW"
            Try 
                strColName = (strColName + idSAW_.ToString("00"))
                idMeaPrev = Me.IDLastMeasure(snHTR_)
                If (idMeaPrev <> 0) Then
                    row = Me.FindByMeaID(idMeaPrev)
                End If
                If ((row Is Nothing)  _
                            OrElse Not (row.IsNull(strColName))) Then
                    row = Me.NewHTR_SAW_MEASURESRow
                    row.SN_HTR = snHTR_
                    Me.AddHTR_SAW_MEASURESRow(row)
                    CheckTableSize
                End If
                row(strColName) = idMea_
                Me.AcceptChanges
                Return true
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
            Return false
        End Function
        
        Protected Sub CheckTableSize()
            Try 
                If (Me.Count < NB_MAX_MEASURES_STORED) Then
                    Return
                End If
                Dim rows() As HTR_SAW_MEASURESRow = CType(Me.[Select]("MeaID < 0", "MeaID desc"),HTR_SAW_MEASURESRow())
                If ((rows Is Nothing)  _
                            OrElse (rows.Length < NB_MAX_MEASURES_STORED)) Then
                End If
                ReDim Preserve rows(Math.Max(Math.Min(50, rows.Length - 2), -1))
                Dim i As Integer
                Dim myrows() As HTR_SAW_MEASURESRow = rows 
                For i = 0 To myrows.Length - 1 
                    Dim row As HTR_SAW_MEASURESRow = myrows(i)
                    Me.RemoveHTR_SAW_MEASURESRow(row)
                Next 
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
        End Sub
        
        Public Sub PurgeMeasures(ByVal snHTR_ As Integer)
            Try 
                Dim rows() As HTR_SAW_MEASURESRow = CType(Me.[Select](DS_GUI_SWG.HTRFilter(snHTR_)),HTR_SAW_MEASURESRow())
                Dim myrows() As HTR_SAW_MEASURESRow = rows 
                For i As Integer = 0 To myrows.Length - 1 
                    Dim row As HTR_SAW_MEASURESRow = myrows(i)
                    Me.RemoveHTR_SAW_MEASURESRow(row)
                Next 
                Me.AcceptChanges
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
        End Sub
        
        Public ReadOnly Property RowLastMeasure(ByVal snHTR_ As Integer) As HTR_SAW_MEASURESRow
            Get
                Try 
                    Dim rows() As HTR_SAW_MEASURESRow = CType(Me.[Select](DS_GUI_SWG.HTRFilter(snHTR_), "MeaID desc"),HTR_SAW_MEASURESRow())
                    If ((Not (rows) Is Nothing)  _
                                AndAlso (rows.Length > 0)) Then
                        Return rows(0)
                    End If
                Catch ex As Exception
                    Core.ErrorManager.ProcessError(ex, "")
                End Try
                Return Nothing
            End Get
        End Property
        
        Public ReadOnly Property IDLastMeasure(ByVal snHTR_ As Integer) As Integer
            Get
                Return DS_GUI_SWG.IDLastMeasure(Me, snHTR_)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PHASESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PHASESRow)
        
        Private columnID_PHASE As Global.System.Data.DataColumn
        
        Private columnPHASE_NAME As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PHASESRowChanging As PHASESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PHASESRowChanged As PHASESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PHASESRowDeleting As PHASESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PHASESRowDeleted As PHASESRowChangeEventHandler
        
    End Class
    
End Class
