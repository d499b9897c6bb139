Option Strict Off
Option Explicit On

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SAW_DIAGNOSTICDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_DIAGNOSTICRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function AddSAW_DIAGNOSTICRow(ByVal SN_HTR As Integer, ByVal ID As Byte, ByVal parentSAW_DIAG_RESULTRowBySAW_DIAG_RESULT_SAW_DIAGNOSTIC As SAW_DIAG_RESULTRow, ByVal Measure As Double, ByVal Rsn0PhaseSelected As Short, ByVal Rsn0NbPhasesDetected As Short, ByVal Rsn0FrequencyStDev As Double, ByVal Rsn0MMFRMean As Double, ByVal Rsn0PowerTx As Single, ByVal Rsn0MinFreq As Single, ByVal Rsn0MaxFreq As Single, ByVal Rsn0f0 As Double, ByVal Rsn1PhaseSelected As Short, ByVal Rsn1NbPhasesDetected As Short, ByVal Rsn1FrequencyStDev As Double, ByVal Rsn1MMFRMean As Double, ByVal Rsn1PowerTx As Single, ByVal Rsn1MinFreq As Single, ByVal Rsn1MaxFreq As Single, ByVal Rsn1f0 As Double, ByVal DateArrival As Date, ByVal LocalTemp As Single, ByVal TempPh1 As Double, ByVal TempPh2 As Double, ByVal TempPh3 As Double, ByVal TempPh4 As Double, ByVal TempPh5 As Double, ByVal TempPh6 As Double, ByVal TempPh7 As Double, ByVal TempPh8 As Double) As SAW_DIAGNOSTICRow
            Dim rowSAW_DIAGNOSTICRow As SAW_DIAGNOSTICRow = CType(Me.NewRow,SAW_DIAGNOSTICRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, SN_HTR, ID, Nothing, Measure, Rsn0PhaseSelected, Rsn0NbPhasesDetected, Rsn0FrequencyStDev, Rsn0MMFRMean, Rsn0PowerTx, Rsn0MinFreq, Rsn0MaxFreq, Rsn0f0, Rsn1PhaseSelected, Rsn1NbPhasesDetected, Rsn1FrequencyStDev, Rsn1MMFRMean, Rsn1PowerTx, Rsn1MinFreq, Rsn1MaxFreq, Rsn1f0, DateArrival, LocalTemp, TempPh1, TempPh2, TempPh3, TempPh4, TempPh5, TempPh6, TempPh7, TempPh8, Nothing}
            If (Not (parentSAW_DIAG_RESULTRowBySAW_DIAG_RESULT_SAW_DIAGNOSTIC) Is Nothing) Then
                columnValuesArray(3) = parentSAW_DIAG_RESULTRowBySAW_DIAG_RESULT_SAW_DIAGNOSTIC(0)
            End If
            rowSAW_DIAGNOSTICRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSAW_DIAGNOSTICRow)
            Return rowSAW_DIAGNOSTICRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByPubID(ByVal PubID As Integer) As SAW_DIAGNOSTICRow
            Return CType(Me.Rows.Find(New Object() {PubID}),SAW_DIAGNOSTICRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SAW_DIAGNOSTICDataTable = CType(MyBase.Clone,SAW_DIAGNOSTICDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SAW_DIAGNOSTICDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnPubID = MyBase.Columns("PubID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnID = MyBase.Columns("ID")
            Me.columnResult = MyBase.Columns("Result")
            Me.columnMeasure = MyBase.Columns("Measure")
            Me.columnRsn0PhaseSelected = MyBase.Columns("Rsn0PhaseSelected")
            Me.columnRsn0NbPhasesDetected = MyBase.Columns("Rsn0NbPhasesDetected")
            Me.columnRsn0FrequencyStDev = MyBase.Columns("Rsn0FrequencyStDev")
            Me.columnRsn0MMFRMean = MyBase.Columns("Rsn0MMFRMean")
            Me.columnRsn0PowerTx = MyBase.Columns("Rsn0PowerTx")
            Me.columnRsn0MinFreq = MyBase.Columns("Rsn0MinFreq")
            Me.columnRsn0MaxFreq = MyBase.Columns("Rsn0MaxFreq")
            Me.columnRsn0f0 = MyBase.Columns("Rsn0f0")
            Me.columnRsn1PhaseSelected = MyBase.Columns("Rsn1PhaseSelected")
            Me.columnRsn1NbPhasesDetected = MyBase.Columns("Rsn1NbPhasesDetected")
            Me.columnRsn1FrequencyStDev = MyBase.Columns("Rsn1FrequencyStDev")
            Me.columnRsn1MMFRMean = MyBase.Columns("Rsn1MMFRMean")
            Me.columnRsn1PowerTx = MyBase.Columns("Rsn1PowerTx")
            Me.columnRsn1MinFreq = MyBase.Columns("Rsn1MinFreq")
            Me.columnRsn1MaxFreq = MyBase.Columns("Rsn1MaxFreq")
            Me.columnRsn1f0 = MyBase.Columns("Rsn1f0")
            Me.columnDateArrival = MyBase.Columns("DateArrival")
            Me.columnLocalTemp = MyBase.Columns("LocalTemp")
            Me.columnTempPh1 = MyBase.Columns("TempPh1")
            Me.columnTempPh2 = MyBase.Columns("TempPh2")
            Me.columnTempPh3 = MyBase.Columns("TempPh3")
            Me.columnTempPh4 = MyBase.Columns("TempPh4")
            Me.columnTempPh5 = MyBase.Columns("TempPh5")
            Me.columnTempPh6 = MyBase.Columns("TempPh6")
            Me.columnTempPh7 = MyBase.Columns("TempPh7")
            Me.columnTempPh8 = MyBase.Columns("TempPh8")
            Me.columnResultName = MyBase.Columns("ResultName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnPubID = New Global.System.Data.DataColumn("PubID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPubID)
            Me.columnSN_HTR = New Global.System.Data.DataColumn("SN_HTR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_HTR)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnResult = New Global.System.Data.DataColumn("Result", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResult)
            Me.columnMeasure = New Global.System.Data.DataColumn("Measure", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMeasure)
            Me.columnRsn0PhaseSelected = New Global.System.Data.DataColumn("Rsn0PhaseSelected", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0PhaseSelected)
            Me.columnRsn0NbPhasesDetected = New Global.System.Data.DataColumn("Rsn0NbPhasesDetected", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0NbPhasesDetected)
            Me.columnRsn0FrequencyStDev = New Global.System.Data.DataColumn("Rsn0FrequencyStDev", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0FrequencyStDev)
            Me.columnRsn0MMFRMean = New Global.System.Data.DataColumn("Rsn0MMFRMean", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0MMFRMean)
            Me.columnRsn0PowerTx = New Global.System.Data.DataColumn("Rsn0PowerTx", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0PowerTx)
            Me.columnRsn0MinFreq = New Global.System.Data.DataColumn("Rsn0MinFreq", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0MinFreq)
            Me.columnRsn0MaxFreq = New Global.System.Data.DataColumn("Rsn0MaxFreq", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0MaxFreq)
            Me.columnRsn0f0 = New Global.System.Data.DataColumn("Rsn0f0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn0f0)
            Me.columnRsn1PhaseSelected = New Global.System.Data.DataColumn("Rsn1PhaseSelected", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1PhaseSelected)
            Me.columnRsn1NbPhasesDetected = New Global.System.Data.DataColumn("Rsn1NbPhasesDetected", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1NbPhasesDetected)
            Me.columnRsn1FrequencyStDev = New Global.System.Data.DataColumn("Rsn1FrequencyStDev", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1FrequencyStDev)
            Me.columnRsn1MMFRMean = New Global.System.Data.DataColumn("Rsn1MMFRMean", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1MMFRMean)
            Me.columnRsn1PowerTx = New Global.System.Data.DataColumn("Rsn1PowerTx", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1PowerTx)
            Me.columnRsn1MinFreq = New Global.System.Data.DataColumn("Rsn1MinFreq", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1MinFreq)
            Me.columnRsn1MaxFreq = New Global.System.Data.DataColumn("Rsn1MaxFreq", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1MaxFreq)
            Me.columnRsn1f0 = New Global.System.Data.DataColumn("Rsn1f0", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRsn1f0)
            Me.columnDateArrival = New Global.System.Data.DataColumn("DateArrival", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateArrival)
            Me.columnLocalTemp = New Global.System.Data.DataColumn("LocalTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalTemp)
            Me.columnTempPh1 = New Global.System.Data.DataColumn("TempPh1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh1)
            Me.columnTempPh2 = New Global.System.Data.DataColumn("TempPh2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh2)
            Me.columnTempPh3 = New Global.System.Data.DataColumn("TempPh3", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh3)
            Me.columnTempPh4 = New Global.System.Data.DataColumn("TempPh4", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh4)
            Me.columnTempPh5 = New Global.System.Data.DataColumn("TempPh5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh5)
            Me.columnTempPh6 = New Global.System.Data.DataColumn("TempPh6", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh6)
            Me.columnTempPh7 = New Global.System.Data.DataColumn("TempPh7", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh7)
            Me.columnTempPh8 = New Global.System.Data.DataColumn("TempPh8", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTempPh8)
            Me.columnResultName = New Global.System.Data.DataColumn("ResultName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResultName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnPubID}, true))
            Me.columnPubID.AutoIncrement = true
            Me.columnPubID.AutoIncrementSeed = 1
            Me.columnPubID.AutoIncrementStep = 1
            Me.columnPubID.AllowDBNull = false
            Me.columnPubID.Unique = true
            Me.columnResult.DefaultValue = CType(7,Byte)
            Me.columnMeasure.DefaultValue = CType(Global.System.Double.NaN,Double)
            Me.columnRsn0PhaseSelected.DefaultValue = CType(0,Short)
            Me.columnRsn0NbPhasesDetected.DefaultValue = CType(0,Short)
            Me.columnRsn0MMFRMean.DefaultValue = CType(0,Double)
            Me.columnRsn0PowerTx.DefaultValue = CType(0,Single)
            Me.columnRsn0MinFreq.DefaultValue = CType(0,Single)
            Me.columnRsn0MaxFreq.DefaultValue = CType(0,Single)
            Me.columnRsn0f0.DefaultValue = CType(Global.System.Double.NaN,Double)
            Me.columnRsn1PhaseSelected.DefaultValue = CType(0,Short)
            Me.columnRsn1NbPhasesDetected.DefaultValue = CType(0,Short)
            Me.columnRsn1FrequencyStDev.DefaultValue = CType(0,Double)
            Me.columnRsn1MMFRMean.DefaultValue = CType(0,Double)
            Me.columnRsn1PowerTx.DefaultValue = CType(0,Single)
            Me.columnRsn1MinFreq.DefaultValue = CType(0,Single)
            Me.columnRsn1MaxFreq.DefaultValue = CType(0,Single)
            Me.columnRsn1f0.DefaultValue = CType(Global.System.Double.NaN,Double)
            Me.columnLocalTemp.DefaultValue = CType(0,Single)
            Me.columnTempPh1.DefaultValue = CType(0,Double)
            Me.columnTempPh2.DefaultValue = CType(0,Double)
            Me.columnTempPh3.DefaultValue = CType(0,Double)
            Me.columnTempPh4.DefaultValue = CType(0,Double)
            Me.columnTempPh5.DefaultValue = CType(0,Double)
            Me.columnTempPh6.DefaultValue = CType(0,Double)
            Me.columnTempPh7.DefaultValue = CType(0,Double)
            Me.columnTempPh8.DefaultValue = CType(0,Double)
            Me.columnResultName.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSAW_DIAGNOSTICRow() As SAW_DIAGNOSTICRow
            Return CType(Me.NewRow,SAW_DIAGNOSTICRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SAW_DIAGNOSTICRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SAW_DIAGNOSTICRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitExpressions()
            Me.ResultNameColumn.Expression = "PARENT(SAW_DIAG_RESULT_SAW_DIAGNOSTIC).ResultName"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SAW_DIAGNOSTICRowChanged(Me, New SAW_DIAGNOSTICRowChangeEvent(CType(e.Row,SAW_DIAGNOSTICRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SAW_DIAGNOSTICRowChanging(Me, New SAW_DIAGNOSTICRowChangeEvent(CType(e.Row,SAW_DIAGNOSTICRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SAW_DIAGNOSTICRowDeleted(Me, New SAW_DIAGNOSTICRowChangeEvent(CType(e.Row,SAW_DIAGNOSTICRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SAW_DIAGNOSTICRowDeleting(Me, New SAW_DIAGNOSTICRowChangeEvent(CType(e.Row,SAW_DIAGNOSTICRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSAW_DIAGNOSTICRow(ByVal row As SAW_DIAGNOSTICRow)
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
            attribute2.FixedValue = "SAW_DIAGNOSTICDataTable"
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
        
        Public Function SAWStats(ByVal snHTR_ As Integer, ByVal idSAW_ As Integer, ByRef nbTested_ As Integer, ByRef nbFound_ As Integer) As Boolean
            Try
                Dim filter As String = DS_GUI_SWG.FilterOnHTRSAW(snHTR_, idSAW_)
                nbTested_ = CInt(Me.Compute(FML_NB_PUBS, filter))
                filter &= " AND ResultName = 'FOUND'"
                nbFound_ = CInt(Me.Compute(FML_NB_PUBS, filter))
                Return True
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
            Return False
        End Function
        
        Public Sub SetDiagPhaseTemp(ByVal pubID_ As Integer, ByVal iPhase_ As Byte, ByVal temp_ As Double)
            Try
                Dim row As SAW_DIAGNOSTICRow = FindByPubID(pubID_)
                If row Is Nothing Then Return
                If Double.IsNaN(temp_) Then
                    row("TempPh" & iPhase_.ToString()) = DBNull.Value
                Else
                    row("TempPh" & iPhase_.ToString()) = temp_
                End If
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class SAW_PHASESDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_PHASESRow)
        
        Private columnPubID As Global.System.Data.DataColumn
        
        Private columnValueIndex As Global.System.Data.DataColumn
        
        Private columnSN_HTR As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase0 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase0 As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase1 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase1 As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase2 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase2 As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase3 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase3 As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase4 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase4 As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase5 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase5 As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase6 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase6 As Global.System.Data.DataColumn
        
        Private columnRsn0FreqPhase7 As Global.System.Data.DataColumn
        
        Private columnRsn0OrdoPhase7 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase0 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase0 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase1 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase1 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase2 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase2 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase3 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase3 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase4 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase4 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase5 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase5 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase6 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase6 As Global.System.Data.DataColumn
        
        Private columnRsn1FreqPhase7 As Global.System.Data.DataColumn
        
        Private columnRsn1OrdoPhase7 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SAW_PHASES"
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
        Public ReadOnly Property ValueIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValueIndex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SN_HTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Rsn0FreqPhase0Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnRsn0FreqPhase0
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASESRowChanging As SAW_PHASESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASESRowChanged As SAW_PHASESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASESRowDeleting As SAW_PHASESRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SAW_PHASESRowDeleted As SAW_PHASESRowChangeEventHandler
        
    End Class
    
End Class
