' Defines two typed tables of the DS_GUI_SWG dataset: a GROUP table keyed by the pair (ID,
' SN_HTR), and the start of an HTR_SAW table with its column fields, constructors and column
' accessors. Group rows are added one at a time through AddGROUPRow, or six at a time by
' DefaultInit, which also adds two GROUP_PARAM rows per group and stores their IDs in Over and
' Dev. Configure picks a group of a heater through FirstAvailableID, finds it by key and flags it
' Configured. The ColumnChanging handler forwards AntPair changes to the row and marks unchanged
' rows modified. The protected booAntiKickDown flag turns that handler off while it runs and while
' DefaultInit or Configure edit rows.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet

    Partial Public Class GROUPDataTable
        Inherits Global.System.Data.TypedTableBase(Of GROUPRow)

        ''' <summary>
        ''' Column fields are filled by InitClass when the schema is built and by InitVars when an
        ''' existing table is rebound. Accessors such as AntPairColumn read them.
        ''' </summary>
        Private columnID As Global.System.Data.DataColumn

        Private columnSN_HTR As Global.System.Data.DataColumn

        Private columnConfigured As Global.System.Data.DataColumn

        Private columnName As Global.System.Data.DataColumn

        Private columnAntPair As Global.System.Data.DataColumn

        Private columnGroupType As Global.System.Data.DataColumn

        Private columnOver As Global.System.Data.DataColumn

        Private columnDev As Global.System.Data.DataColumn

        Private columnAvgMeasTemp As Global.System.Data.DataColumn

        Private columnAvgDiagTemp As Global.System.Data.DataColumn

        ''' <summary>
        ''' The flag is set by the ColumnChanging handler, DefaultInit and Configure. While it is
        ''' True, the handler returns at once, so edits made inside those methods skip the AntPair
        ''' forwarding and the SetModified step. It starts as the Boolean default, False.
        ''' </summary>
        Protected booAntiKickDown As Boolean

        ''' <summary>
        ''' Each typed event is raised by its row-change override only after the base DataTable
        ''' handler has run. Subscribers get the row already cast to GROUPRow together with the
        ''' original DataRowAction.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event GROUPRowChanged As GROUPRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event GROUPRowDeleting As GROUPRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event GROUPRowDeleted As GROUPRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddGROUPRow(ByVal row As GROUPRow)
            ' Rows.Add fires the row-change events and enforces the (ID, SN_HTR) primary key.
            ' Adding a row whose pair is already present throws a ConstraintException.
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddGROUPRow( _
                    ByVal ID As Byte,  _
                    ByVal SN_HTR As Integer,  _
                    ByVal Configured As Boolean,  _
                    ByVal Name As String,  _
                    ByVal AntPair As Byte,  _
                    ByVal GroupType As Byte,  _
                    ByVal Over As Integer,  _
                    ByVal Dev As Integer,  _
                    ByVal AvgMeasTemp As Single,  _
                    ByVal AvgDiagTemp As Single) As GROUPRow
            ' NewRow goes through NewRowFromBuilder, which builds a GROUPRow, so this cast holds.
            ' The row starts detached, with the column defaults set in InitClass.
            Dim rowGROUPRow As GROUPRow = CType(Me.NewRow,GROUPRow)
            ' The array order must match the column order built in InitClass: ID, SN_HTR,
            ' Configured, Name, AntPair, GroupType, Over, Dev, AvgMeasTemp, AvgDiagTemp. Swapping
            ' two same-typed entries, such as Over and Dev, would store them silently in the wrong
            ' columns.
            Dim columnValuesArray() As Object = New Object() {ID, SN_HTR, Configured, Name, AntPair, GroupType, Over, Dev, AvgMeasTemp, AvgDiagTemp}
            rowGROUPRow.ItemArray = columnValuesArray
            ' Rows.Add runs the key check, so calling AddGROUPRow(1, 100, ...) twice throws on the
            ' second call. When that happens the row is never returned to the caller.
            Me.Rows.Add(rowGROUPRow)
            Return rowGROUPRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByIDSN_HTR(ByVal ID As Byte, ByVal SN_HTR As Integer) As GROUPRow
            ' The key values must be given in primary-key order, ID first and then SN_HTR. For
            ' example, FindByIDSN_HTR(3, 100) returns group 3 of heater 100, or Nothing when no
            ' such row exists.
            Return CType(Me.Rows.Find(New Object() {ID, SN_HTR}),GROUPRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone creates the new table through CreateInstance and copies the schema
            ' into it. InitVars then points the column fields at the clone's own columns, looking
            ' each one up by name.
            Dim cln As GROUPDataTable = CType(MyBase.Clone,GROUPDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base DataTable calls this when it needs a fresh instance, for example inside
            ' Clone, so that copies stay GROUPDataTable instances.
            Return New GROUPDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            ' Each field is found by column name. If a name is missing from Columns, the indexer
            ' returns Nothing and the matching accessor returns Nothing too.
            Me.columnID = MyBase.Columns("ID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnConfigured = MyBase.Columns("Configured")
            Me.columnName = MyBase.Columns("Name")
            Me.columnAntPair = MyBase.Columns("AntPair")
            Me.columnGroupType = MyBase.Columns("GroupType")
            Me.columnOver = MyBase.Columns("Over")
            Me.columnDev = MyBase.Columns("Dev")
            Me.columnAvgMeasTemp = MyBase.Columns("AvgMeasTemp")
            Me.columnAvgDiagTemp = MyBase.Columns("AvgDiagTemp")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            ' Columns are added in the same order that the ItemArray in AddGROUPRow relies on.
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSN_HTR = New Global.System.Data.DataColumn("SN_HTR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSN_HTR)
            Me.columnConfigured = New Global.System.Data.DataColumn("Configured", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfigured)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnAntPair = New Global.System.Data.DataColumn("AntPair", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAntPair)
            Me.columnGroupType = New Global.System.Data.DataColumn("GroupType", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupType)
            Me.columnOver = New Global.System.Data.DataColumn("Over", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOver)
            Me.columnDev = New Global.System.Data.DataColumn("Dev", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDev)
            Me.columnAvgMeasTemp = New Global.System.Data.DataColumn("AvgMeasTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgMeasTemp)
            Me.columnAvgDiagTemp = New Global.System.Data.DataColumn("AvgDiagTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvgDiagTemp)
            ' The final True makes (ID, SN_HTR) the table's primary key. Rows.Find in
            ' FindByIDSN_HTR depends on that key, and Rows.Add enforces it.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID, Me.columnSN_HTR}, true))
            ' Both key columns reject DBNull. Their zero defaults let a row from NewGROUPRow be
            ' added without setting them, but then only one such (0, 0) row can exist.
            Me.columnID.AllowDBNull = false
            Me.columnID.DefaultValue = CType(0,Byte)
            Me.columnSN_HTR.AllowDBNull = false
            Me.columnSN_HTR.DefaultValue = CType(0,Integer)
            Me.columnConfigured.DefaultValue = false
            Me.columnName.DefaultValue = CType("",String)
            ' Assigning a Name longer than 255 characters throws instead of truncating the value.
            Me.columnName.MaxLength = 255
            Me.columnAntPair.DefaultValue = CType(0,Byte)
            ' GroupType defaults to 5, the same value DefaultInit passes explicitly for every
            ' group it creates.
            Me.columnGroupType.DefaultValue = CType(5,Byte)
            Me.columnOver.DefaultValue = CType(0,Integer)
            Me.columnDev.DefaultValue = CType(0,Integer)
            Me.columnAvgMeasTemp.DefaultValue = CType(0,Single)
            Me.columnAvgDiagTemp.DefaultValue = CType(0,Single)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewGROUPRow() As GROUPRow
            ' This returns a detached row. It joins the table only after being passed to
            ' AddGROUPRow(row).
            Return CType(Me.NewRow,GROUPRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' NewRow calls this override, which is why every row of the table is a GROUPRow.
            Return New GROUPRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(GROUPRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, and only then is the typed event raised, so typed
            ' subscribers always run after the untyped RowChanged handlers.
            MyBase.OnRowChanged(e)
            RaiseEvent GROUPRowChanged(Me, New GROUPRowChangeEvent(CType(e.Row,GROUPRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            ' The typed changing event is raised after the base handler, with the same row and
            ' action.
            RaiseEvent GROUPRowChanging(Me, New GROUPRowChangeEvent(CType(e.Row,GROUPRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            ' The row passed here is already in the Deleted state, so reading its current values
            ' would throw. Any handler should read only original versions or the key.
            RaiseEvent GROUPRowDeleted(Me, New GROUPRowChangeEvent(CType(e.Row,GROUPRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            ' The typed deleting event is raised while the row can still be read, before the
            ' deletion completes.
            RaiseEvent GROUPRowDeleting(Me, New GROUPRowChangeEvent(CType(e.Row,GROUPRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveGROUPRow(ByVal row As GROUPRow)
            ' Rows.Remove deletes the row and accepts the change at once. The row leaves the table
            ' with no Deleted state left to push to a data store, though the deleting and deleted
            ' events still fire.
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DS_GUI_SWG = New DS_GUI_SWG()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The first wildcard accepts zero or more elements from the XML Schema namespace,
            ' checked laxly. It carries the inline schema.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            ' The second wildcard requires at least one element from the diffgram namespace,
            ' checked laxly. It carries the row data.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed namespace attribute and the fixed tableTypeName attribute let a reader map
            ' the type back to this dataset and this table class.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "GROUPDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' The dataset schema is added to xs only when xs does not already hold an equivalent
            ' one for the same target namespace. Each candidate is compared with it byte by byte.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' s2 is emptied before each candidate is written into it, so a longer
                        ' earlier candidate leaves no trailing bytes. Streams of different length
                        ' are skipped without reading.
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams are read in step while their bytes agree. Reaching the
                            ' end of s1 counts as a match, and then the type is returned without
                            ' adding the schema again.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block also runs on the early Return inside the loop, so both
                    ' memory streams are closed on every path.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' This is reached when no equal schema was found, or when xs had nothing for this
            ' namespace.
            xs.Add(dsSchema)
            Return type
        End Function

        ''' <summary>
        ''' ColumnChanging fires before the proposed value is stored, so e.ProposedValue holds the
        ''' new value while the row still holds the old one.
        ''' </summary>
        Private Sub GROUPDataTable_ColumnChanging(sender As System.Object, e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' This guard keeps the handler from re-entering itself if the work below changes a
            ' column of this table, and it lets DefaultInit and Configure turn the handler off.
            If Me.booAntiKickDown Then
                Exit Sub
            Else
                Me.booAntiKickDown = True
            End If
            Try
                Dim row As GROUPRow = CType(e.Row, GROUPRow)
                '--> conditionnal logic
                If e.Column.ColumnName = Me.AntPairColumn.ColumnName Then
                    ' Only changes to AntPair are forwarded. The new value goes to the row's
                    ' ReportAntPairOnSAWs before it is stored.
                    row.ReportAntPairOnSAWs(e.ProposedValue)
                End If
                ' SetModified is only valid on Unchanged rows. Added rows, which are new and
                ' detached, therefore keep their state, and rows that are already Modified need
                ' nothing.
                If row.RowState = DataRowState.Unchanged Then
                    row.SetModified()
                End If
            Catch ex As Exception
                ' Any exception is passed to the error manager and swallowed, so the column change
                ' still goes ahead and the flag reset below always runs.
                Core.ErrorManager.ProcessError(ex, "")
            End Try
            Me.booAntiKickDown = False
        End Sub

        ''' <summary>
        ''' This creates groups 1 to 6 for heater snHTR_, each with two new GROUP_PARAM rows.
        ''' Calling it twice for the same heater hits the primary key on group 1: the exception is
        ''' reported, and the two parameter rows already added in that pass stay in GROUP_PARAM.
        ''' </summary>
        Public Sub DefaultInit(snHTR_ As Integer)

            ' The flag is set for the whole batch, so the ColumnChanging handler does nothing
            ' while these rows are built.
            Me.booAntiKickDown = True

            Try
                For vId As Byte = 1 To 6
                    ' Create alarm parameters
                    Dim theAlarmTempParamRow As GROUP_PARAMRow = DSController.DtsGUI.GROUP_PARAM.NewGROUP_PARAMRow
                    ' In each pass the first parameter row gets GPT_ID 0 and the second gets
                    ' GPT_ID 1. Their ID values, read after they are added, become the Over and
                    ' Dev links of the group.
                    theAlarmTempParamRow.GPT_ID = 0
                    DSController.DtsGUI.GROUP_PARAM.AddGROUP_PARAMRow(theAlarmTempParamRow)

                    Dim theAlarmTempRiseSpeedParamRow As GROUP_PARAMRow = DSController.DtsGUI.GROUP_PARAM.NewGROUP_PARAMRow
                    theAlarmTempRiseSpeedParamRow.GPT_ID = 1
                    DSController.DtsGUI.GROUP_PARAM.AddGROUP_PARAMRow(theAlarmTempRiseSpeedParamRow)

                    ' create group
                    AddGROUPRow(vId, snHTR_, False, DefaultGroupName(vId), DefaultGroupAntPair(vId), CByte(5), theAlarmTempParamRow.ID, theAlarmTempRiseSpeedParamRow.ID, 0, 0)
                Next
            Catch ex As Exception
                ' If a pass fails, the groups and parameter rows created before it remain. Only
                ' the rest of the loop is skipped.
                Core.ErrorManager.ProcessError(ex, "")
            End Try

            Me.booAntiKickDown = False

        End Sub

        ''' <summary>
        ''' This returns the group that was marked Configured. It returns Nothing when
        ''' FindByIDSN_HTR finds no row for the chosen ID or when an exception occurs.
        ''' </summary>
        Public Function Configure(snHTR_ As Integer) As GROUPRow

            Dim theRow As GROUPRow = Nothing
            Dim vId As Byte

            ' The flag is raised so that setting Configured and the default name does not go
            ' through the ColumnChanging handler.
            Me.booAntiKickDown = True

            Try
                ' get first disabled simulated group ID for a given heater SN
                vId = Me.FirstAvailableID(snHTR_)
                ' retreives corresponding group in this heater and mark it as configured
                theRow = Me.FindByIDSN_HTR(vId, snHTR_)
                ' Only an existing row is changed. Without this check, an ID with no matching row
                ' would lead to a null dereference.
                If (theRow Is Nothing) = False Then
                    theRow.Configured = True
                    theRow.InitDefaultName()
                End If
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try

            Me.booAntiKickDown = False

            Return theRow

        End Function

        Public ReadOnly Property FirstAvailableID(snHTR_ As Integer) As Byte
            Get
                ' This delegates to the shared DS_GUI_SWG.FirstAvailableID, passing this table and
                ' the heater serial number.
                FirstAvailableID = DS_GUI_SWG.FirstAvailableID(Me, snHTR_)
            End Get
        End Property

        Public ReadOnly Property NbGroupsPerAnt(antPair_ As Byte) As Integer
            Get
                Try
                    ' Compute evaluates the aggregate in FML_NB_IDS over the rows chosen by the
                    ' filter FMT_ANT_FILTER built with antPair_. If the result is DBNull or cannot
                    ' be converted, CInt throws and the Catch reports the error.
                    NbGroupsPerAnt = CInt(Compute(FML_NB_IDS, String.Format(FMT_ANT_FILTER, antPair_)))
                Catch ex As Exception
                    Core.ErrorManager.ProcessError(ex, "")
                    ' Nothing converts to an Integer as 0, so a failed count reads the same as a
                    ' pair with no groups.
                    Return Nothing
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Create a data table to receive:
        '''     - 1 column for all configured' anteennas pairs
        '''     - 1 column for the number of groups for each antenna pair
        ''' </summary>
        <Description("Get a data table with all antennna pair used by configured groups and the number of groups per antenna pair used.")> _
        Public ReadOnly Property GroupsPerAnt() As DataTable
            Get
                Try
                    ' A new table is built on every read, so changes to the result never affect
                    ' the dataset. Each row pairs an antenna pair with its count.
                    GroupsPerAnt = New DataTable(GROUPS_PER_ANT)
                    GroupsPerAnt.Columns.AddRange(New DataColumn() {New DataColumn(Me.AntPairColumn.ColumnName, GetType(Integer)), New DataColumn(NB_GROUPS, GetType(Integer))})
                    Dim theAntPair As ANTENNAPAIRRow = Nothing
                    ' The loop walks every ANTENNAPAIR row, so pairs with no matching groups still
                    ' get a row, with whatever NbGroupsPerAnt returns, usually 0.
                    For Each theAntPair In DSController.DtsGUI.ANTENNAPAIR.Rows
                        GroupsPerAnt.Rows.Add(theAntPair.AntPair, Me.NbGroupsPerAnt(theAntPair.AntPair))
                    Next
                Catch ex As Exception
                    Core.ErrorManager.ProcessError(ex, "")
                    ' On failure, rows built so far are dropped and an empty table with the same
                    ' column names is returned. Here the AntPair column takes AntPairColumn's Byte
                    ' type rather than Integer.
                    GroupsPerAnt = New DataTable With {.TableName = GROUPS_PER_ANT}
                    GroupsPerAnt.Columns.AddRange(New DataColumn() {New DataColumn(Me.AntPairColumn.ColumnName, Me.AntPairColumn.DataType), New DataColumn(NB_GROUPS, GetType(Integer))})
                End Try
            End Get
        End Property

        Public ReadOnly Property HasParamWithID(idParam_ As Integer) As GROUPRow
            Get
                Try
                    ' The filter comes from FMT_GROUP_ALARM filled with idParam_. Only the first
                    ' row of the Select result is returned, or Nothing when nothing matches or the
                    ' query fails.
                    Dim theRows() As GROUPRow = Me.Select(String.Format(FMT_GROUP_ALARM, idParam_))
                    If (theRows Is Nothing) = False AndAlso theRows.Length > 0 Then
                        Return theRows(0)
                    End If
                Catch ex As Exception
                    Core.ErrorManager.ProcessError(ex, "")
                End Try
                Return Nothing
            End Get
        End Property

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class HTR_SAWDataTable
        Inherits Global.System.Data.TypedTableBase(Of HTR_SAWRow)

        ''' <summary>
        ''' Column fields are set by the InitClass or InitVars calls made in the constructors.
        ''' </summary>
        Private columnSN_HTR As Global.System.Data.DataColumn

        Private columnID As Global.System.Data.DataColumn

        Private columnSN_SAW As Global.System.Data.DataColumn

        Private columnAntPair As Global.System.Data.DataColumn

        Private columnConfigured As Global.System.Data.DataColumn

        Private columnSAWName As Global.System.Data.DataColumn

        Private columnProductID As Global.System.Data.DataColumn

        Private columnPhaseCode As Global.System.Data.DataColumn

        Private columnPhaseOverride As Global.System.Data.DataColumn

        Private columnPhaseCommit As Global.System.Data.DataColumn

        Private columnPhaseOffset As Global.System.Data.DataColumn

        Private columnCommissioned As Global.System.Data.DataColumn

        Private columnForcedPhase As Global.System.Data.DataColumn

        Private columnRsn0f0 As Global.System.Data.DataColumn

        Private columnRsn0CTF1 As Global.System.Data.DataColumn

        Private columnRsn0CTF2 As Global.System.Data.DataColumn

        Private columnRsn1f0 As Global.System.Data.DataColumn

        Private columnRsn1CTF1 As Global.System.Data.DataColumn

        Private columnRsn1CTF2 As Global.System.Data.DataColumn

        Private columnOffsetTemp As Global.System.Data.DataColumn

        Private columnMeasTemp As Global.System.Data.DataColumn

        Private columnDiagTemp As Global.System.Data.DataColumn

        Private columnDiagResult As Global.System.Data.DataColumn

        Private columnFastAlgo As Global.System.Data.DataColumn

        Private columnDateLastPub As Global.System.Data.DataColumn

        Private columnDiagImage As Global.System.Data.DataColumn

        Private columnDiagRefreshImage As Global.System.Data.DataColumn

        Private columnPhaseChosen As Global.System.Data.DataColumn

        Private columnPhaseDegree As Global.System.Data.DataColumn

        Private columnPhaseToSet As Global.System.Data.DataColumn

        Private columnGroupID As Global.System.Data.DataColumn

        Private columnModbusAddress As Global.System.Data.DataColumn

        Private columnCommitStatus As Global.System.Data.DataColumn

        ''' <summary>
        ''' This table's flag is set to False explicitly, where the GROUP table's flag relies on the
        ''' Boolean default.
        ''' </summary>
        Protected booAntiKickDown As Boolean = False

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            ' The parameterless constructor skips InitExpressions, so expression columns are built
            ' but not yet given their expressions.
            Me.New(False)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            Me.TableName = "HTR_SAW"
            ' BeginInit and EndInit surround the schema setup, so constraints and expressions are
            ' only applied once all columns exist.
            Me.BeginInit
            Me.InitClass
            If (initExpressions = true) Then
                Me.InitExpressions
            End If
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' table.DataSet must not be Nothing here, since it is read directly. Case sensitivity,
            ' locale and namespace are copied only when the source table overrides its dataset's
            ' values.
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
            ' This constructor copies table settings only and creates no columns, so the column
            ' fields stay Nothing until InitVars runs.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the columns from the serialized data, and InitVars
            ' then binds the column fields to them by name.
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SN_HTRColumn() As Global.System.Data.DataColumn
            Get
                ' Each accessor returns the bound field. It returns Nothing if the matching column
                ' was not found when the fields were bound.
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
        Public ReadOnly Property SN_SAWColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSN_SAW
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property AntPairColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAntPair
            End Get
        End Property

    End Class

End Class
