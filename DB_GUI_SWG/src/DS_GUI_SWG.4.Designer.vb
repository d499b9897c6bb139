Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HTR_SAW_MEASURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of HTR_SAW_MEASURESRow)
        
        Private columnMeaID As Global.System.Data.DataColumn
        
        Private columnSN_HTR As Global.System.Data.DataColumn
        
        Private columnMeaSAW01 As Global.System.Data.DataColumn
        
        Private columnMeaSAW02 As Global.System.Data.DataColumn
        
        Private columnMeaSAW03 As Global.System.Data.DataColumn
        
        Private columnMeaSAW04 As Global.System.Data.DataColumn
        
        Private columnMeaSAW05 As Global.System.Data.DataColumn
        
        Private columnMeaSAW06 As Global.System.Data.DataColumn
        
        Private columnMeaSAW07 As Global.System.Data.DataColumn
        
        Private columnMeaSAW08 As Global.System.Data.DataColumn
        
        Private columnMeaSAW09 As Global.System.Data.DataColumn
        
        Private columnMeaSAW10 As Global.System.Data.DataColumn
        
        Private columnMeaSAW11 As Global.System.Data.DataColumn
        
        Private columnMeaSAW12 As Global.System.Data.DataColumn
        
        Private columnMeaSAW13 As Global.System.Data.DataColumn
        
        Private columnMeaSAW14 As Global.System.Data.DataColumn
        
        Private columnMeaSAW15 As Global.System.Data.DataColumn
        
        Private columnMeaSAW16 As Global.System.Data.DataColumn
        
        Private columnMeaSAW17 As Global.System.Data.DataColumn
        
        Private columnMeaSAW18 As Global.System.Data.DataColumn
        
        Private columnValueSAW01 As Global.System.Data.DataColumn
        
        Private columnValueSAW02 As Global.System.Data.DataColumn
        
        Private columnValueSAW03 As Global.System.Data.DataColumn
        
        Private columnValueSAW04 As Global.System.Data.DataColumn
        
        Private columnValueSAW05 As Global.System.Data.DataColumn
        
        Private columnValueSAW06 As Global.System.Data.DataColumn
        
        Private columnValueSAW07 As Global.System.Data.DataColumn
        
        Private columnValueSAW08 As Global.System.Data.DataColumn
        
        Private columnValueSAW09 As Global.System.Data.DataColumn
        
        Private columnValueSAW10 As Global.System.Data.DataColumn
        
        Private columnValueSAW11 As Global.System.Data.DataColumn
        
        Private columnValueSAW12 As Global.System.Data.DataColumn
        
        Private columnValueSAW13 As Global.System.Data.DataColumn
        
        Private columnValueSAW14 As Global.System.Data.DataColumn
        
        Private columnValueSAW15 As Global.System.Data.DataColumn
        
        Private columnValueSAW16 As Global.System.Data.DataColumn
        
        Private columnValueSAW17 As Global.System.Data.DataColumn
        
        Private columnValueSAW18 As Global.System.Data.DataColumn
        
        Private columnDateSAW01 As Global.System.Data.DataColumn
        
        Private columnDateSAW02 As Global.System.Data.DataColumn
        
        Private columnDateSAW03 As Global.System.Data.DataColumn
        
        Private columnDateSAW04 As Global.System.Data.DataColumn
        
        Private columnDateSAW05 As Global.System.Data.DataColumn
        
        Private columnDateSAW06 As Global.System.Data.DataColumn
        
        Private columnDateSAW07 As Global.System.Data.DataColumn
        
        Private columnDateSAW08 As Global.System.Data.DataColumn
        
        Private columnDateSAW09 As Global.System.Data.DataColumn
        
        Private columnDateSAW10 As Global.System.Data.DataColumn
        
        Private columnDateSAW11 As Global.System.Data.DataColumn
        
        Private columnDateSAW12 As Global.System.Data.DataColumn
        
        Private columnDateSAW13 As Global.System.Data.DataColumn
        
        Private columnDateSAW14 As Global.System.Data.DataColumn
        
        Private columnDateSAW15 As Global.System.Data.DataColumn
        
        Private columnDateSAW16 As Global.System.Data.DataColumn
        
        Private columnDateSAW17 As Global.System.Data.DataColumn
        
        Private columnDateSAW18 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddHTR_SAW_MEASURESRow(ByVal parentHTRRowByHTR_HTR_SAW_MEASURES As HTRRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES01 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES02 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES03 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES04 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES05 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES06 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES07 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES08 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES09 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES10 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES11 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES12 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES13 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES14 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES15 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES16 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES17 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES18 As SAW_MEASURESRow, ByVal ValueSAW01 As Single, ByVal ValueSAW02 As Single, ByVal ValueSAW03 As Single, ByVal ValueSAW04 As Single, ByVal ValueSAW05 As Single, ByVal ValueSAW06 As Single, ByVal ValueSAW07 As Single, ByVal ValueSAW08 As Single, ByVal ValueSAW09 As Single, ByVal ValueSAW10 As Single, ByVal ValueSAW11 As Single, ByVal ValueSAW12 As Single, ByVal ValueSAW13 As Single, ByVal ValueSAW14 As Single, ByVal ValueSAW15 As Single, ByVal ValueSAW16 As Single, ByVal ValueSAW17 As Single, ByVal ValueSAW18 As Single, ByVal DateSAW01 As Date, ByVal DateSAW02 As Date, ByVal DateSAW03 As Date, ByVal DateSAW04 As Date, ByVal DateSAW05 As Date, ByVal DateSAW06 As Date, ByVal DateSAW07 As Date, ByVal DateSAW08 As Date, ByVal DateSAW09 As Date, ByVal DateSAW10 As Date, ByVal DateSAW11 As Date, ByVal DateSAW12 As Date, ByVal DateSAW13 As Date, ByVal DateSAW14 As Date, ByVal DateSAW15 As Date, ByVal DateSAW16 As Date, ByVal DateSAW17 As Date, ByVal DateSAW18 As Date) As HTR_SAW_MEASURESRow
            Dim rowHTR_SAW_MEASURESRow As HTR_SAW_MEASURESRow = CType(Me.NewRow,HTR_SAW_MEASURESRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                ValueSAW01, ValueSAW02, ValueSAW03, ValueSAW04, ValueSAW05, ValueSAW06, ValueSAW07, ValueSAW08, ValueSAW09, ValueSAW10, ValueSAW11, ValueSAW12, ValueSAW13, ValueSAW14, ValueSAW15, ValueSAW16, ValueSAW17, ValueSAW18, _
                DateSAW01, DateSAW02, DateSAW03, DateSAW04, DateSAW05, DateSAW06, DateSAW07, DateSAW08, DateSAW09, DateSAW10, DateSAW11, DateSAW12, DateSAW13, DateSAW14, DateSAW15, DateSAW16, DateSAW17, DateSAW18}
            If (Not (parentHTRRowByHTR_HTR_SAW_MEASURES) Is Nothing) Then
                columnValuesArray(1) = parentHTRRowByHTR_HTR_SAW_MEASURES(4)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES01) Is Nothing) Then
                columnValuesArray(2) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES01(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES02) Is Nothing) Then
                columnValuesArray(3) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES02(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES03) Is Nothing) Then
                columnValuesArray(4) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES03(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES04) Is Nothing) Then
                columnValuesArray(5) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES04(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES05) Is Nothing) Then
                columnValuesArray(6) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES05(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES06) Is Nothing) Then
                columnValuesArray(7) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES06(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES07) Is Nothing) Then
                columnValuesArray(8) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES07(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES08) Is Nothing) Then
                columnValuesArray(9) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES08(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES09) Is Nothing) Then
                columnValuesArray(10) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES09(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES10) Is Nothing) Then
                columnValuesArray(11) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES10(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES11) Is Nothing) Then
                columnValuesArray(12) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES11(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES12) Is Nothing) Then
                columnValuesArray(13) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES12(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES13) Is Nothing) Then
                columnValuesArray(14) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES13(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES14) Is Nothing) Then
                columnValuesArray(15) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES14(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES15) Is Nothing) Then
                columnValuesArray(16) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES15(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES16) Is Nothing) Then
                columnValuesArray(17) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES16(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES17) Is Nothing) Then
                columnValuesArray(18) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES17(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES18) Is Nothing) Then
                columnValuesArray(19) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES18(0)
            End If
            rowHTR_SAW_MEASURESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHTR_SAW_MEASURESRow)
            Return rowHTR_SAW_MEASURESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddHTR_SAW_MEASURESRow(ByVal parentHTRRowByHTR_HTR_SAW_MEASURES As HTRRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES01 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES02 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES03 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES04 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES05 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES06 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES07 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES08 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES09 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES10 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES11 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES12 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES13 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES14 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES15 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES16 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES17 As SAW_MEASURESRow, ByVal parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES18 As SAW_MEASURESRow) As HTR_SAW_MEASURESRow
            Dim rowHTR_SAW_MEASURESRow As HTR_SAW_MEASURESRow = CType(Me.NewRow,HTR_SAW_MEASURESRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}
            If (Not (parentHTRRowByHTR_HTR_SAW_MEASURES) Is Nothing) Then
                columnValuesArray(1) = parentHTRRowByHTR_HTR_SAW_MEASURES(4)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES01) Is Nothing) Then
                columnValuesArray(2) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES01(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES02) Is Nothing) Then
                columnValuesArray(3) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES02(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES03) Is Nothing) Then
                columnValuesArray(4) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES03(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES04) Is Nothing) Then
                columnValuesArray(5) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES04(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES05) Is Nothing) Then
                columnValuesArray(6) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES05(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES06) Is Nothing) Then
                columnValuesArray(7) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES06(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES07) Is Nothing) Then
                columnValuesArray(8) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES07(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES08) Is Nothing) Then
                columnValuesArray(9) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES08(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES09) Is Nothing) Then
                columnValuesArray(10) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES09(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES10) Is Nothing) Then
                columnValuesArray(11) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES10(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES11) Is Nothing) Then
                columnValuesArray(12) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES11(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES12) Is Nothing) Then
                columnValuesArray(13) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES12(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES13) Is Nothing) Then
                columnValuesArray(14) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES13(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES14) Is Nothing) Then
                columnValuesArray(15) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES14(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES15) Is Nothing) Then
                columnValuesArray(16) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES15(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES16) Is Nothing) Then
                columnValuesArray(17) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES16(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES17) Is Nothing) Then
                columnValuesArray(18) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES17(0)
            End If
            If (Not (parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES18) Is Nothing) Then
                columnValuesArray(19) = parentSAW_MEASURESRowBySAW_MEASURES_HTR_SAW_MEASURES18(0)
            End If
            rowHTR_SAW_MEASURESRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHTR_SAW_MEASURESRow)
            Return rowHTR_SAW_MEASURESRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByMeaID(ByVal MeaID As Integer) As HTR_SAW_MEASURESRow
            Return CType(Me.Rows.Find(New Object() {MeaID}),HTR_SAW_MEASURESRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HTR_SAW_MEASURESDataTable = CType(MyBase.Clone,HTR_SAW_MEASURESDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HTR_SAW_MEASURESDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnMeaID = MyBase.Columns("MeaID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnMeaSAW01 = MyBase.Columns("MeaSAW01")
            Me.columnMeaSAW02 = MyBase.Columns("MeaSAW02")
            Me.columnMeaSAW03 = MyBase.Columns("MeaSAW03")
            Me.columnMeaSAW04 = MyBase.Columns("MeaSAW04")
            Me.columnMeaSAW05 = MyBase.Columns("MeaSAW05")
            Me.columnMeaSAW06 = MyBase.Columns("MeaSAW06")
            Me.columnMeaSAW07 = MyBase.Columns("MeaSAW07")
            Me.columnMeaSAW08 = MyBase.Columns("MeaSAW08")
            Me.columnMeaSAW09 = MyBase.Columns("MeaSAW09")
            Me.columnMeaSAW10 = MyBase.Columns("MeaSAW10")
            Me.columnMeaSAW11 = MyBase.Columns("MeaSAW11")
            Me.columnMeaSAW12 = MyBase.Columns("MeaSAW12")
            Me.columnMeaSAW13 = MyBase.Columns("MeaSAW13")
            Me.columnMeaSAW14 = MyBase.Columns("MeaSAW14")
            Me.columnMeaSAW15 = MyBase.Columns("MeaSAW15")
            Me.columnMeaSAW16 = MyBase.Columns("MeaSAW16")
            Me.columnMeaSAW17 = MyBase.Columns("MeaSAW17")
            Me.columnMeaSAW18 = MyBase.Columns("MeaSAW18")
            Me.columnValueSAW01 = MyBase.Columns("ValueSAW01")
            Me.columnValueSAW02 = MyBase.Columns("ValueSAW02")
            Me.columnValueSAW03 = MyBase.Columns("ValueSAW03")
            Me.columnValueSAW04 = MyBase.Columns("ValueSAW04")
            Me.columnValueSAW05 = MyBase.Columns("ValueSAW05")
            Me.columnValueSAW06 = MyBase.Columns("ValueSAW06")
            Me.columnValueSAW07 = MyBase.Columns("ValueSAW07")
            Me.columnValueSAW08 = MyBase.Columns("ValueSAW08")
            Me.columnValueSAW09 = MyBase.Columns("ValueSAW09")
            Me.columnValueSAW10 = MyBase.Columns("ValueSAW10")
            Me.columnValueSAW11 = MyBase.Columns("ValueSAW11")
            Me.columnValueSAW12 = MyBase.Columns("ValueSAW12")
            Me.columnValueSAW13 = MyBase.Columns("ValueSAW13")
            Me.columnValueSAW14 = MyBase.Columns("ValueSAW14")
            Me.columnValueSAW15 = MyBase.Columns("ValueSAW15")
            Me.columnValueSAW16 = MyBase.Columns("ValueSAW16")
            Me.columnValueSAW17 = MyBase.Columns("ValueSAW17")
            Me.columnValueSAW18 = MyBase.Columns("ValueSAW18")
            Me.columnDateSAW01 = MyBase.Columns("DateSAW01")
            Me.columnDateSAW02 = MyBase.Columns("DateSAW02")
            Me.columnDateSAW03 = MyBase.Columns("DateSAW03")
            Me.columnDateSAW04 = MyBase.Columns("DateSAW04")
            Me.columnDateSAW05 = MyBase.Columns("DateSAW05")
            Me.columnDateSAW06 = MyBase.Columns("DateSAW06")
            Me.columnDateSAW07 = MyBase.Columns("DateSAW07")
            Me.columnDateSAW08 = MyBase.Columns("DateSAW08")
            Me.columnDateSAW09 = MyBase.Columns("DateSAW09")
            Me.columnDateSAW10 = MyBase.Columns("DateSAW10")
            Me.columnDateSAW11 = MyBase.Columns("DateSAW11")
            Me.columnDateSAW12 = MyBase.Columns("DateSAW12")
            Me.columnDateSAW13 = MyBase.Columns("DateSAW13")
            Me.columnDateSAW14 = MyBase.Columns("DateSAW14")
            Me.columnDateSAW15 = MyBase.Columns("DateSAW15")
            Me.columnDateSAW16 = MyBase.Columns("DateSAW16")
            Me.columnDateSAW17 = MyBase.Columns("DateSAW17")
            Me.columnDateSAW18 = MyBase.Columns("DateSAW18")
        End Sub
        
    End Class
    
End Class
