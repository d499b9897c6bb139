Option Strict Off
Option Explicit On

Imports Core

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SESSIONDataTable
        Inherits Global.System.Data.TypedTableBase(Of SESSIONRow)

        ''' <summary>
        ''' Typed handles to this table's columns. InitClass sets them when the table is built from
        ''' nothing, and InitVars rebinds them by name after a clone or a schema read. The ...Column
        ''' accessors below only return these fields, so they give Nothing until one of the two has
        ''' run.
        ''' </summary>
        Private columnID_SESSION As DataColumn
        Private columnID_USER As DataColumn
        Private columnID_SITE As DataColumn
        Private columnDATE_OPEN As DataColumn
        Private columnDATE_CLOSE As DataColumn

        ''' <summary>
        ''' Typed versions of the four base row events. The On... overrides at the end of the class
        ''' raise each one right after its base event, and they pass the row already cast to
        ''' SESSIONRow.
        ''' </summary>
        Public Event SESSIONRowChanging As SESSIONRowChangeEventHandler
        Public Event SESSIONRowChanged As SESSIONRowChangeEventHandler
        Public Event SESSIONRowDeleting As SESSIONRowChangeEventHandler
        Public Event SESSIONRowDeleted As SESSIONRowChangeEventHandler

        ''' <summary>
        ''' Builds the table from nothing: it names the table, creates its columns and sets its key.
        ''' BeginInit and EndInit wrap InitClass so the whole setup runs as one initialization
        ''' before the table is used.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SESSION"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Used when the table is rebuilt from a stored schema. It copies table settings only and
        ''' adds no column, so every column field stays Nothing until InitVars binds it to a column
        ''' the schema supplied.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property ID_SESSIONColumn() As DataColumn
            Get
                Return Me.columnID_SESSION
            End Get
        End Property

        Public ReadOnly Property ID_USERColumn() As DataColumn
            Get
                Return Me.columnID_USER
            End Get
        End Property

        Public ReadOnly Property ID_SITEColumn() As DataColumn
            Get
                Return Me.columnID_SITE
            End Get
        End Property

        Public ReadOnly Property DATE_OPENColumn() As DataColumn
            Get
                Return Me.columnDATE_OPEN
            End Get
        End Property

        Public ReadOnly Property DATE_CLOSEColumn() As DataColumn
            Get
                Return Me.columnDATE_CLOSE
            End Get
        End Property

        ''' <summary>
        ''' MyBase.Clone gets the new table from CreateInstance and copies the schema into it.
        ''' InitVars then points the clone's fields at the clone's own columns, so its typed
        ''' accessors never return columns of this table.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SESSIONDataTable = CType(MyBase.Clone, SESSIONDataTable)
            cln.InitVars
            Return cln
        End Function

        ''' <summary>
        ''' The base class calls this when it clones or copies, so the copy is a SESSIONDataTable
        ''' with its typed members and not a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New SESSIONDataTable()
        End Function

        ''' <summary>
        ''' Each lookup is by exact column name. A column missing under that name leaves its field
        ''' Nothing instead of failing here, and the failure only shows later, where the field is
        ''' used.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID_SESSION = MyBase.Columns("ID_SESSION")
            Me.columnID_USER = MyBase.Columns("ID_USER")
            Me.columnID_SITE = MyBase.Columns("ID_SITE")
            Me.columnDATE_OPEN = MyBase.Columns("DATE_OPEN")
            Me.columnDATE_CLOSE = MyBase.Columns("DATE_CLOSE")
        End Sub

        ''' <summary>
        ''' The order of the columns here fixes the order of ItemArray and of the values passed to
        ''' Rows.Add(values...). The True argument of the unique constraint makes ID_SESSION the
        ''' primary key, and Rows.Find searches that key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID_SESSION = DS_GUI_SWG.NewColumn(Me, "ID_SESSION", GetType(Integer))
            Me.columnID_USER = DS_GUI_SWG.NewColumn(Me, "ID_USER", GetType(Integer))
            Me.columnID_SITE = DS_GUI_SWG.NewColumn(Me, "ID_SITE", GetType(Integer))
            Me.columnDATE_OPEN = DS_GUI_SWG.NewColumn(Me, "DATE_OPEN", GetType(Date))
            Me.columnDATE_CLOSE = DS_GUI_SWG.NewColumn(Me, "DATE_CLOSE", GetType(Date))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID_SESSION}, True))
            ' Rows added without an ID are numbered -1, -2, -3 and so on, in the order they are
            ' added. An ID given explicitly is kept as given, and the key still rejects a value
            ' that is already there.
            Me.columnID_SESSION.AutoIncrement = True
            Me.columnID_SESSION.AutoIncrementSeed = -1
            Me.columnID_SESSION.AutoIncrementStep = -1
            Me.columnID_SESSION.AllowDBNull = False
            Me.columnID_SESSION.Unique = True
        End Sub

        ''' <summary>
        ''' The base class calls this for each new row, from NewRow or from loading, so each row of
        ''' this table is a SESSIONRow. The casts in the event overrides below depend on that.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SESSIONRow(builder)
        End Function

        ''' <summary>
        ''' The row type reported here is the type of the arrays that Select and similar calls
        ''' return, which is what lets such an array be cast to SESSIONRow().
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(SESSIONRow)
        End Function

        ''' <summary>
        ''' MyBase.OnRowChanged raises the plain RowChanged event first, so handlers of
        ''' SESSIONRowChanged run after any handler attached to the base event. e.Action tells
        ''' whether the row was added, changed, committed or rolled back.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SESSIONRowChanged(Me, New SESSIONRowChangeEvent(CType(e.Row, SESSIONRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the change is applied. An exception thrown by a handler stops the change
        ''' and reaches the code that tried to change the row.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SESSIONRowChanging(Me, New SESSIONRowChangeEvent(CType(e.Row, SESSIONRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised after the row is deleted. The row passed here is in the Deleted state, so reading
        ''' its current values throws; only its original version can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SESSIONRowDeleted(Me, New SESSIONRowChangeEvent(CType(e.Row, SESSIONRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before the deletion, while the row's values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SESSIONRowDeleting(Me, New SESSIONRowChangeEvent(CType(e.Row, SESSIONRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SITESDataTable
        Inherits Global.System.Data.TypedTableBase(Of SITESRow)

        ''' <summary>
        ''' Six columns. Only ID_SITE has a constraint, so the name and address columns may all hold
        ''' null.
        ''' </summary>
        Private columnID_SITE As DataColumn
        Private columnSITE_NAME As DataColumn
        Private columnADDRESS As DataColumn
        Private columnCITY As DataColumn
        Private columnPROVINCE As DataColumn
        Private columnCOUNTRY As DataColumn

        Public Event SITESRowChanging As SITESRowChangeEventHandler
        Public Event SITESRowChanged As SITESRowChangeEventHandler
        Public Event SITESRowDeleting As SITESRowChangeEventHandler
        Public Event SITESRowDeleted As SITESRowChangeEventHandler

        ''' <summary>
        ''' Same construction as the other tables: name, then columns and key inside BeginInit and
        ''' EndInit.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SITES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies only the schema's table settings. InitVars must then bind the six column fields.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property ID_SITEColumn() As DataColumn
            Get
                Return Me.columnID_SITE
            End Get
        End Property

        Public ReadOnly Property SITE_NAMEColumn() As DataColumn
            Get
                Return Me.columnSITE_NAME
            End Get
        End Property

        Public ReadOnly Property ADDRESSColumn() As DataColumn
            Get
                Return Me.columnADDRESS
            End Get
        End Property

        Public ReadOnly Property CITYColumn() As DataColumn
            Get
                Return Me.columnCITY
            End Get
        End Property

        Public ReadOnly Property PROVINCEColumn() As DataColumn
            Get
                Return Me.columnPROVINCE
            End Get
        End Property

        Public ReadOnly Property COUNTRYColumn() As DataColumn
            Get
                Return Me.columnCOUNTRY
            End Get
        End Property

        ''' <summary>
        ''' The clone keeps the columns and key but no rows. InitVars repoints the clone's fields at
        ''' its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SITESDataTable = CType(MyBase.Clone, SITESDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SITESDataTable()
        End Function

        ''' <summary>
        ''' Binds the six fields by name. After a schema read, a column with another spelling leaves
        ''' its field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID_SITE = MyBase.Columns("ID_SITE")
            Me.columnSITE_NAME = MyBase.Columns("SITE_NAME")
            Me.columnADDRESS = MyBase.Columns("ADDRESS")
            Me.columnCITY = MyBase.Columns("CITY")
            Me.columnPROVINCE = MyBase.Columns("PROVINCE")
            Me.columnCOUNTRY = MyBase.Columns("COUNTRY")
        End Sub

        ''' <summary>
        ''' ID_SITE is the primary key and is numbered downward from -1, as in SESSION. The string
        ''' columns have no default and accept null.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID_SITE = DS_GUI_SWG.NewColumn(Me, "ID_SITE", GetType(Integer))
            Me.columnSITE_NAME = DS_GUI_SWG.NewColumn(Me, "SITE_NAME", GetType(String))
            Me.columnADDRESS = DS_GUI_SWG.NewColumn(Me, "ADDRESS", GetType(String))
            Me.columnCITY = DS_GUI_SWG.NewColumn(Me, "CITY", GetType(String))
            Me.columnPROVINCE = DS_GUI_SWG.NewColumn(Me, "PROVINCE", GetType(String))
            Me.columnCOUNTRY = DS_GUI_SWG.NewColumn(Me, "COUNTRY", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID_SITE}, True))
            ' Auto-numbering only applies when a row is added without an ID. A row loaded with a
            ' positive ID keeps it, and the key checks both kinds against each other.
            Me.columnID_SITE.AutoIncrement = True
            Me.columnID_SITE.AutoIncrementSeed = -1
            Me.columnID_SITE.AutoIncrementStep = -1
            Me.columnID_SITE.AllowDBNull = False
            Me.columnID_SITE.Unique = True
        End Sub

        ''' <summary>
        ''' Makes each row created by this table a SITESRow, so the casts in the event overrides
        ''' hold.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SITESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(SITESRow)
        End Function

        ''' <summary>
        ''' Base RowChanged handlers run first, then SITESRowChanged, with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SITESRowChanged(Me, New SITESRowChangeEvent(CType(e.Row, SITESRow), e.Action))
        End Sub

        ''' <summary>
        ''' A handler that throws here stops the pending change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SITESRowChanging(Me, New SITESRowChangeEvent(CType(e.Row, SITESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row given to handlers is already in the Deleted state.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SITESRowDeleted(Me, New SITESRowChangeEvent(CType(e.Row, SITESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row's values can still be read at this point.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SITESRowDeleting(Me, New SITESRowChangeEvent(CType(e.Row, SITESRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class USERDataTable
        Inherits Global.System.Data.TypedTableBase(Of USERRow)

        ''' <summary>
        ''' The table's only column. USERRow adds no property, so other code reads ID_USER through
        ''' the row indexer.
        ''' </summary>
        Private columnID_USER As DataColumn

        Public Event USERRowChanging As USERRowChangeEventHandler
        Public Event USERRowChanged As USERRowChangeEventHandler
        Public Event USERRowDeleting As USERRowChangeEventHandler
        Public Event USERRowDeleted As USERRowChangeEventHandler

        ''' <summary>
        ''' Builds the one-column table with its key.
        ''' </summary>
        Public Sub New()
            Me.TableName = "USER"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Adds no column. ID_USER comes from the schema and InitVars binds it.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' The clone rebinds its single field through InitVars.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As USERDataTable = CType(MyBase.Clone, USERDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New USERDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnID_USER = MyBase.Columns("ID_USER")
        End Sub

        ''' <summary>
        ''' ID_USER is both the only column and the primary key, numbered -1, -2 and so on for rows
        ''' added without an ID. A new row therefore needs no value at all to be added.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID_USER = DS_GUI_SWG.NewColumn(Me, "ID_USER", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID_USER}, True))
            Me.columnID_USER.AutoIncrement = True
            Me.columnID_USER.AutoIncrementSeed = -1
            Me.columnID_USER.AutoIncrementStep = -1
            Me.columnID_USER.AllowDBNull = False
            Me.columnID_USER.Unique = True
        End Sub

        ''' <summary>
        ''' Each new row of this table is a USERRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New USERRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(USERRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then USERRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent USERRowChanged(Me, New USERRowChangeEvent(CType(e.Row, USERRow), e.Action))
        End Sub

        ''' <summary>
        ''' Throwing from a handler here cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent USERRowChanging(Me, New USERRowChangeEvent(CType(e.Row, USERRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row passed has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent USERRowDeleted(Me, New USERRowChangeEvent(CType(e.Row, USERRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent USERRowDeleting(Me, New USERRowChangeEvent(CType(e.Row, USERRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class GROUP_PARAM_TYPEDataTable
        Inherits Global.System.Data.TypedTableBase(Of GROUP_PARAM_TYPERow)

        ''' <summary>
        ''' GPT_ID is the alarm kind and GPT_Name its label. GROUP_PARAM rows refer to a kind
        ''' through their own GPT_ID.
        ''' </summary>
        Private columnGPT_ID As DataColumn
        Private columnGPT_Name As DataColumn

        Public Event GROUP_PARAM_TYPERowChanging As GROUP_PARAM_TYPERowChangeEventHandler
        Public Event GROUP_PARAM_TYPERowChanged As GROUP_PARAM_TYPERowChangeEventHandler
        Public Event GROUP_PARAM_TYPERowDeleting As GROUP_PARAM_TYPERowChangeEventHandler
        Public Event GROUP_PARAM_TYPERowDeleted As GROUP_PARAM_TYPERowChangeEventHandler

        ''' <summary>
        ''' Builds the table. AutoFill gives it its two rows.
        ''' </summary>
        Public Sub New()
            Me.TableName = "GROUP_PARAM_TYPE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds GPT_ID and GPT_Name afterwards.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' A clone has the columns and key but no rows until AutoFill or a copy fills it.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As GROUP_PARAM_TYPEDataTable = CType(MyBase.Clone, GROUP_PARAM_TYPEDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New GROUP_PARAM_TYPEDataTable()
        End Function

        ''' <summary>
        ''' Binds both fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnGPT_ID = MyBase.Columns("GPT_ID")
            Me.columnGPT_Name = MyBase.Columns("GPT_Name")
        End Sub

        ''' <summary>
        ''' GPT_ID is the primary key but is not auto-numbered, so each row must carry its ID.
        ''' Adding a second row with ID 0 through Rows.Add throws a ConstraintException, while
        ''' AutoFill updates the existing row.
        ''' </summary>
        Private Sub InitClass()
            Me.columnGPT_ID = DS_GUI_SWG.NewColumn(Me, "GPT_ID", GetType(Integer))
            Me.columnGPT_Name = DS_GUI_SWG.NewColumn(Me, "GPT_Name", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnGPT_ID}, True))
            Me.columnGPT_ID.AllowDBNull = False
            Me.columnGPT_ID.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is a GROUP_PARAM_TYPERow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New GROUP_PARAM_TYPERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(GROUP_PARAM_TYPERow)
        End Function

        ''' <summary>
        ''' Base handlers run before GROUP_PARAM_TYPERowChanged. AutoFill's accepted loads raise
        ''' this event too.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent GROUP_PARAM_TYPERowChanged(Me, New GROUP_PARAM_TYPERowChangeEvent(CType(e.Row, GROUP_PARAM_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' A handler that throws here stops the change, including one made by AutoFill, whose
        ''' exception the Catch below then takes.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent GROUP_PARAM_TYPERowChanging(Me, New GROUP_PARAM_TYPERowChangeEvent(CType(e.Row, GROUP_PARAM_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row passed has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent GROUP_PARAM_TYPERowDeleted(Me, New GROUP_PARAM_TYPERowChangeEvent(CType(e.Row, GROUP_PARAM_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent GROUP_PARAM_TYPERowDeleting(Me, New GROUP_PARAM_TYPERowChangeEvent(CType(e.Row, GROUP_PARAM_TYPERow), e.Action))
        End Sub

        ''' <summary>Fills the two kinds of group alarm: 0 overheating, 1 deviation (SAWSensorsGroup.SAWGroupParamIndex).</summary>
        Public Sub AutoFill()
            ' LoadRows finds each row by its GPT_ID key, so running AutoFill again renames rows 0
            ' and 1 in place and adds nothing. The loaded rows are accepted at once, so they are
            ' Unchanged afterwards and no pending change comes from the fill.
            Try
                DS_GUI_SWG.LoadRows(Me, {0, "Overheating"}, {1, "Deviation"})
            Catch ex As Exception
                ' The error goes to ErrorManager.ProcessError and is not rethrown, so the caller
                ' cannot tell that the fill failed. Rows loaded before the failure stay in the
                ' table.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''Its rows come from the reference file DS_GUI_SWG.RefData.xml (DSController).
    '''</summary>
    Partial Public Class GROUPTYPEDataTable
        Inherits Global.System.Data.TypedTableBase(Of GROUPTYPERow)

        ''' <summary>
        ''' ID_GROUPTYPE is the key and GROUPTYPE_NAME the label. No AutoFill exists here, so the
        ''' rows must come from outside this class.
        ''' </summary>
        Private columnID_GROUPTYPE As DataColumn
        Private columnGROUPTYPE_NAME As DataColumn

        Public Event GROUPTYPERowChanging As GROUPTYPERowChangeEventHandler
        Public Event GROUPTYPERowChanged As GROUPTYPERowChangeEventHandler
        Public Event GROUPTYPERowDeleting As GROUPTYPERowChangeEventHandler
        Public Event GROUPTYPERowDeleted As GROUPTYPERowChangeEventHandler

        ''' <summary>
        ''' Builds the empty table. Its rows are loaded separately.
        ''' </summary>
        Public Sub New()
            Me.TableName = "GROUPTYPE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. Both column fields wait for InitVars.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' The clone rebinds its two fields.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As GROUPTYPEDataTable = CType(MyBase.Clone, GROUPTYPEDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New GROUPTYPEDataTable()
        End Function

        ''' <summary>
        ''' Binds the key and name fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID_GROUPTYPE = MyBase.Columns("ID_GROUPTYPE")
            Me.columnGROUPTYPE_NAME = MyBase.Columns("GROUPTYPE_NAME")
        End Sub

        ''' <summary>
        ''' The key is a Byte, so IDs run from 0 to 255, and it is not auto-numbered. A loaded row
        ''' with a value outside that range fails when the value is converted.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID_GROUPTYPE = DS_GUI_SWG.NewColumn(Me, "ID_GROUPTYPE", GetType(Byte))
            Me.columnGROUPTYPE_NAME = DS_GUI_SWG.NewColumn(Me, "GROUPTYPE_NAME", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID_GROUPTYPE}, True))
            Me.columnID_GROUPTYPE.AllowDBNull = False
            Me.columnID_GROUPTYPE.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is a GROUPTYPERow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New GROUPTYPERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(GROUPTYPERow)
        End Function

        ''' <summary>
        ''' Base handlers first, then GROUPTYPERowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent GROUPTYPERowChanged(Me, New GROUPTYPERowChangeEvent(CType(e.Row, GROUPTYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler here cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent GROUPTYPERowChanging(Me, New GROUPTYPERowChangeEvent(CType(e.Row, GROUPTYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent GROUPTYPERowDeleted(Me, New GROUPTYPERowChangeEvent(CType(e.Row, GROUPTYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent GROUPTYPERowDeleting(Me, New GROUPTYPERowChangeEvent(CType(e.Row, GROUPTYPERow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''Its rows come from the reference file DS_GUI_SWG.RefData.xml (DSController).
    '''</summary>
    Partial Public Class SAW_TYPEDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_TYPERow)

        ''' <summary>
        ''' ProductID is the key and ProductString the name that SAW_TYPERow exposes.
        ''' </summary>
        Private columnProductID As DataColumn
        Private columnProductString As DataColumn

        Public Event SAW_TYPERowChanging As SAW_TYPERowChangeEventHandler
        Public Event SAW_TYPERowChanged As SAW_TYPERowChangeEventHandler
        Public Event SAW_TYPERowDeleting As SAW_TYPERowChangeEventHandler
        Public Event SAW_TYPERowDeleted As SAW_TYPERowChangeEventHandler

        ''' <summary>
        ''' Builds the empty table. Its rows are loaded separately.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SAW_TYPE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the two columns afterwards.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property ProductIDColumn() As DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property

        ''' <summary>
        ''' Searches the ProductID primary key and returns Nothing when no row has that ID. The
        ''' argument is a Short, the same type as the column, so the value needs no conversion
        ''' before the comparison.
        ''' </summary>
        Public Function FindByProductID(ByVal ProductID As Short) As SAW_TYPERow
            Return CType(Me.Rows.Find(New Object() {ProductID}), SAW_TYPERow)
        End Function

        ''' <summary>
        ''' The clone gets the key back on its own ProductID column.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SAW_TYPEDataTable = CType(MyBase.Clone, SAW_TYPEDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SAW_TYPEDataTable()
        End Function

        ''' <summary>
        ''' Binds both fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnProductString = MyBase.Columns("ProductString")
        End Sub

        Private Sub InitClass()
            ' ProductID is a Short. SAW_SENSOR.ProductID has the same type, so values can pass
            ' between the two tables unchanged.
            Me.columnProductID = DS_GUI_SWG.NewColumn(Me, "ProductID", GetType(Short))
            Me.columnProductString = DS_GUI_SWG.NewColumn(Me, "ProductString", GetType(String))
            ' The primary key set here is what FindByProductID searches.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnProductID}, True))
            Me.columnProductID.AllowDBNull = False
            Me.columnProductID.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is a SAW_TYPERow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SAW_TYPERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(SAW_TYPERow)
        End Function

        ''' <summary>
        ''' Base handlers first, then SAW_TYPERowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SAW_TYPERowChanged(Me, New SAW_TYPERowChangeEvent(CType(e.Row, SAW_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler here cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SAW_TYPERowChanging(Me, New SAW_TYPERowChangeEvent(CType(e.Row, SAW_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SAW_TYPERowDeleted(Me, New SAW_TYPERowChangeEvent(CType(e.Row, SAW_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SAW_TYPERowDeleting(Me, New SAW_TYPERowChangeEvent(CType(e.Row, SAW_TYPERow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ANTENNAPAIRDataTable
        Inherits Global.System.Data.TypedTableBase(Of ANTENNAPAIRRow)

        ''' <summary>
        ''' AntPair is the pair number, starting at 1, and AntPairName its label, both filled by
        ''' AutoFill.
        ''' </summary>
        Private columnAntPair As DataColumn
        Private columnAntPairName As DataColumn

        Public Event ANTENNAPAIRRowChanging As ANTENNAPAIRRowChangeEventHandler
        Public Event ANTENNAPAIRRowChanged As ANTENNAPAIRRowChangeEventHandler
        Public Event ANTENNAPAIRRowDeleting As ANTENNAPAIRRowChangeEventHandler
        Public Event ANTENNAPAIRRowDeleted As ANTENNAPAIRRowChangeEventHandler

        ''' <summary>
        ''' Builds the table. AutoFill gives it one row per pair.
        ''' </summary>
        Public Sub New()
            Me.TableName = "ANTENNAPAIR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' A clone has no pairs until it is filled again.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ANTENNAPAIRDataTable = CType(MyBase.Clone, ANTENNAPAIRDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ANTENNAPAIRDataTable()
        End Function

        ''' <summary>
        ''' Binds both fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAntPair = MyBase.Columns("AntPair")
            Me.columnAntPairName = MyBase.Columns("AntPairName")
        End Sub

        Private Sub InitClass()
            ' The AntPair key is a Byte with no auto-numbering. PDD_PROBE, PDD_MEASURES,
            ' PDD_LASTMEASURE and PDD_INSTALL also hold AntPair as a Byte, so a value compares
            ' equally in all of them.
            Me.columnAntPair = DS_GUI_SWG.NewColumn(Me, "AntPair", GetType(Byte))
            Me.columnAntPairName = DS_GUI_SWG.NewColumn(Me, "AntPairName", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnAntPair}, True))
            Me.columnAntPair.AllowDBNull = False
            Me.columnAntPair.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is an ANTENNAPAIRRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ANTENNAPAIRRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ANTENNAPAIRRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then ANTENNAPAIRRowChanged, raised once for each pair AutoFill
        ''' loads.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ANTENNAPAIRRowChanged(Me, New ANTENNAPAIRRowChangeEvent(CType(e.Row, ANTENNAPAIRRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels that pair's load, and the Catch below then ends the loop.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ANTENNAPAIRRowChanging(Me, New ANTENNAPAIRRowChangeEvent(CType(e.Row, ANTENNAPAIRRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ANTENNAPAIRRowDeleted(Me, New ANTENNAPAIRRowChangeEvent(CType(e.Row, ANTENNAPAIRRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ANTENNAPAIRRowDeleting(Me, New ANTENNAPAIRRowChangeEvent(CType(e.Row, ANTENNAPAIRRow), e.Action))
        End Sub

        ''' <summary>Fills the antenna pairs 1 to NB_MAX_ANT: pair n drives antennas 2n-1 and 2n.</summary>
        Public Sub AutoFill()
            Try
                ' Pair i takes antennas 2i-1 and 2i: pair 1 is "Antennas 1-2" and pair 3 is
                ' "Antennas 5-6". CByte throws an OverflowException for any i above 255, and the
                ' Catch below stops the fill at that pair.
                For i As Integer = 1 To NB_MAX_ANT
                    ' Each pair is loaded on its own and found again by its AntPair key, so a
                    ' second AutoFill only rewrites the names. Pairs above a lower NB_MAX_ANT from
                    ' an earlier fill are not removed.
                    DS_GUI_SWG.LoadRows(Me, {CByte(i), String.Format("Antennas {0}-{1}", 2 * i - 1, 2 * i)})
                Next
            Catch ex As Exception
                ' The failure is reported and not rethrown. The pairs loaded before it stay in the
                ' table.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SAW_DIAG_RESULTDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_DIAG_RESULTRow)

        ''' <summary>
        ''' ID_Result is the result code and ResultName its label, both filled by AutoFill.
        ''' </summary>
        Private columnID_Result As DataColumn
        Private columnResultName As DataColumn

        Public Event SAW_DIAG_RESULTRowChanging As SAW_DIAG_RESULTRowChangeEventHandler
        Public Event SAW_DIAG_RESULTRowChanged As SAW_DIAG_RESULTRowChangeEventHandler
        Public Event SAW_DIAG_RESULTRowDeleting As SAW_DIAG_RESULTRowChangeEventHandler
        Public Event SAW_DIAG_RESULTRowDeleted As SAW_DIAG_RESULTRowChangeEventHandler

        ''' <summary>
        ''' Builds the table. AutoFill fills it.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SAW_DIAG_RESULT"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property ID_ResultColumn() As DataColumn
            Get
                Return Me.columnID_Result
            End Get
        End Property

        ''' <summary>
        ''' A clone has no results until it is filled again.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SAW_DIAG_RESULTDataTable = CType(MyBase.Clone, SAW_DIAG_RESULTDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SAW_DIAG_RESULTDataTable()
        End Function

        ''' <summary>
        ''' Binds both fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID_Result = MyBase.Columns("ID_Result")
            Me.columnResultName = MyBase.Columns("ResultName")
        End Sub

        Private Sub InitClass()
            ' The Byte key ID_Result is not auto-numbered. AutoFill supplies IDs 0 to 7.
            Me.columnID_Result = DS_GUI_SWG.NewColumn(Me, "ID_Result", GetType(Byte))
            Me.columnResultName = DS_GUI_SWG.NewColumn(Me, "ResultName", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID_Result}, True))
            Me.columnID_Result.AllowDBNull = False
            Me.columnID_Result.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is a SAW_DIAG_RESULTRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SAW_DIAG_RESULTRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(SAW_DIAG_RESULTRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then SAW_DIAG_RESULTRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SAW_DIAG_RESULTRowChanged(Me, New SAW_DIAG_RESULTRowChangeEvent(CType(e.Row, SAW_DIAG_RESULTRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler here cancels that result's load.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SAW_DIAG_RESULTRowChanging(Me, New SAW_DIAG_RESULTRowChangeEvent(CType(e.Row, SAW_DIAG_RESULTRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SAW_DIAG_RESULTRowDeleted(Me, New SAW_DIAG_RESULTRowChangeEvent(CType(e.Row, SAW_DIAG_RESULTRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SAW_DIAG_RESULTRowDeleting(Me, New SAW_DIAG_RESULTRowChangeEvent(CType(e.Row, SAW_DIAG_RESULTRow), e.Action))
        End Sub

        ''' <summary>Fills the diagnostic results, named and numbered as SAWDiagnosticValues.SAWDiagnosticResult.</summary>
        Public Sub AutoFill()
            Try
                ' A name's position in this array becomes its ID: FOUND gets 0, SATURATION 2 and
                ' UNDEFINED 7. Inserting or moving a name renumbers every name after it, so the
                ' order must keep matching the numbering it mirrors.
                Dim names() As String = {"FOUND", "ISSUE", "SATURATION", "NO_POWER", "ERROR_SD", "ERROR_DETECTION_SAME_PHASE", "ERROR_REF_TEMPERATURE", "UNDEFINED"}
                For i As Integer = 0 To names.Length - 1
                    ' LoadRows matches on ID_Result, so a second run renames the rows by position
                    ' without adding any.
                    DS_GUI_SWG.LoadRows(Me, {CByte(i), names(i)})
                Next
            Catch ex As Exception
                ' The failure is reported and not rethrown. The results loaded before it remain.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class PDD_PROBEDataTable
        Inherits Global.System.Data.TypedTableBase(Of PDD_PROBERow)

        ''' <summary>
        ''' One row per probe of a reader. AlarmRatio and AlarmEPPC hold the IDs of the probe's two
        ''' GROUP_PARAM rows, and PDD_PROBERow.AlarmFilter reads them.
        ''' </summary>
        Private columnID As DataColumn
        Private columnSN_HTR As DataColumn
        Private columnAntPair As DataColumn
        Private columnConfigured As DataColumn
        Private columnEnabled As DataColumn
        Private columnAlarmRatio As DataColumn
        Private columnAlarmEPPC As DataColumn

        Public Event PDD_PROBERowChanging As PDD_PROBERowChangeEventHandler
        Public Event PDD_PROBERowChanged As PDD_PROBERowChangeEventHandler
        Public Event PDD_PROBERowDeleting As PDD_PROBERowChangeEventHandler
        Public Event PDD_PROBERowDeleted As PDD_PROBERowChangeEventHandler

        ''' <summary>
        ''' Builds the table with its composite key.
        ''' </summary>
        Public Sub New()
            Me.TableName = "PDD_PROBE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the seven columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property SN_HTRColumn() As DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property

        ''' <summary>
        ''' Returns a detached row with Configured and Enabled set to False. ID and SN_HTR refuse
        ''' null, so both must be set before the row is added.
        ''' </summary>
        Public Function NewPDD_PROBERow() As PDD_PROBERow
            Return CType(Me.NewRow, PDD_PROBERow)
        End Function

        ''' <summary>
        ''' Rows.Add checks the (ID, SN_HTR) key. A second probe with the same pair throws a
        ''' ConstraintException, and a row whose ID or SN_HTR is still null throws a
        ''' NoNullAllowedException.
        ''' </summary>
        Public Sub AddPDD_PROBERow(ByVal row As PDD_PROBERow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The clone keeps the composite key on its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PDD_PROBEDataTable = CType(MyBase.Clone, PDD_PROBEDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PDD_PROBEDataTable()
        End Function

        ''' <summary>
        ''' Binds all seven fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnAntPair = MyBase.Columns("AntPair")
            Me.columnConfigured = MyBase.Columns("Configured")
            Me.columnEnabled = MyBase.Columns("Enabled")
            Me.columnAlarmRatio = MyBase.Columns("AlarmRatio")
            Me.columnAlarmEPPC = MyBase.Columns("AlarmEPPC")
        End Sub

        ''' <summary>
        ''' AlarmRatio and AlarmEPPC are Integer, like GROUP_PARAM.ID, so AlarmFilter can compare
        ''' them with the alarm IDs directly.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = DS_GUI_SWG.NewColumn(Me, "ID", GetType(Byte))
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnAntPair = DS_GUI_SWG.NewColumn(Me, "AntPair", GetType(Byte))
            Me.columnConfigured = DS_GUI_SWG.NewColumn(Me, "Configured", GetType(Boolean))
            Me.columnEnabled = DS_GUI_SWG.NewColumn(Me, "Enabled", GetType(Boolean))
            Me.columnAlarmRatio = DS_GUI_SWG.NewColumn(Me, "AlarmRatio", GetType(Integer))
            Me.columnAlarmEPPC = DS_GUI_SWG.NewColumn(Me, "AlarmEPPC", GetType(Integer))
            ' The key spans two columns, so one probe ID may appear once per reader. For example,
            ' ID 1 may exist for readers 100 and 200, but a second ID 1 for reader 100 is
            ' rejected.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID, Me.columnSN_HTR}, True))
            Me.columnID.AllowDBNull = False
            Me.columnSN_HTR.AllowDBNull = False
            ' Configured and Enabled start as False. AlarmRatio and AlarmEPPC have no default and
            ' stay null until set, and reading them through the row properties throws while they
            ' are null.
            Me.columnConfigured.DefaultValue = False
            Me.columnEnabled.DefaultValue = False
        End Sub

        ''' <summary>
        ''' Each row of this table is a PDD_PROBERow, so PurgeConfigPDD can loop over the table as
        ''' PDD_PROBERow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PDD_PROBERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PDD_PROBERow)
        End Function

        ''' <summary>
        ''' Base handlers first, then PDD_PROBERowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PDD_PROBERowChanged(Me, New PDD_PROBERowChangeEvent(CType(e.Row, PDD_PROBERow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PDD_PROBERowChanging(Me, New PDD_PROBERowChangeEvent(CType(e.Row, PDD_PROBERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted. Its alarm columns can only be read from its original
        ''' version.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PDD_PROBERowDeleted(Me, New PDD_PROBERowChangeEvent(CType(e.Row, PDD_PROBERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PDD_PROBERowDeleting(Me, New PDD_PROBERowChangeEvent(CType(e.Row, PDD_PROBERow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class GROUP_PARAMDataTable
        Inherits Global.System.Data.TypedTableBase(Of GROUP_PARAMRow)

        ''' <summary>
        ''' One row per alarm setting. GPT_ID gives its kind, 0 or 1 as GROUP_PARAM_TYPE lists them,
        ''' and Warn and Alert are its two thresholds.
        ''' </summary>
        Private columnID As DataColumn
        Private columnGPT_ID As DataColumn
        Private columnEnabled As DataColumn
        Private columnRelayEnabled As DataColumn
        Private columnWarn As DataColumn
        Private columnAlert As DataColumn
        Private columnDur As DataColumn

        Public Event GROUP_PARAMRowChanging As GROUP_PARAMRowChangeEventHandler
        Public Event GROUP_PARAMRowChanged As GROUP_PARAMRowChangeEventHandler
        Public Event GROUP_PARAMRowDeleting As GROUP_PARAMRowChangeEventHandler
        Public Event GROUP_PARAMRowDeleted As GROUP_PARAMRowChangeEventHandler

        ''' <summary>
        ''' Builds the table with its key and defaults.
        ''' </summary>
        Public Sub New()
            Me.TableName = "GROUP_PARAM"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the seven columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' The new row already has the defaults from InitClass: False flags and zero thresholds and
        ''' duration. Its ID is assigned from the auto-number when the row is created, before it is
        ''' added.
        ''' </summary>
        Public Function NewGROUP_PARAMRow() As GROUP_PARAMRow
            Return CType(Me.NewRow, GROUP_PARAMRow)
        End Function

        ''' <summary>
        ''' Rows.Add rejects a row whose ID is already used.
        ''' </summary>
        Public Sub AddGROUP_PARAMRow(ByVal row As GROUP_PARAMRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Searches the primary key. IDs from the auto-number are negative, so a positive ID
        ''' matches only a row loaded with that ID.
        ''' </summary>
        Public Function FindByID(ByVal ID As Integer) As GROUP_PARAMRow
            Return CType(Me.Rows.Find(New Object() {ID}), GROUP_PARAMRow)
        End Function

        ''' <summary>
        ''' The clone keeps the auto-number settings on its own ID column.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As GROUP_PARAMDataTable = CType(MyBase.Clone, GROUP_PARAMDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New GROUP_PARAMDataTable()
        End Function

        ''' <summary>
        ''' Binds all seven fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnGPT_ID = MyBase.Columns("GPT_ID")
            Me.columnEnabled = MyBase.Columns("Enabled")
            Me.columnRelayEnabled = MyBase.Columns("RelayEnabled")
            Me.columnWarn = MyBase.Columns("Warn")
            Me.columnAlert = MyBase.Columns("Alert")
            Me.columnDur = MyBase.Columns("Dur")
        End Sub

        ''' <summary>
        ''' Warn and Alert are Double so that UpdateTempUnit can store converted values with their
        ''' fractions.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = DS_GUI_SWG.NewColumn(Me, "ID", GetType(Integer))
            Me.columnGPT_ID = DS_GUI_SWG.NewColumn(Me, "GPT_ID", GetType(Integer))
            Me.columnEnabled = DS_GUI_SWG.NewColumn(Me, "Enabled", GetType(Boolean))
            Me.columnRelayEnabled = DS_GUI_SWG.NewColumn(Me, "RelayEnabled", GetType(Boolean))
            Me.columnWarn = DS_GUI_SWG.NewColumn(Me, "Warn", GetType(Double))
            Me.columnAlert = DS_GUI_SWG.NewColumn(Me, "Alert", GetType(Double))
            Me.columnDur = DS_GUI_SWG.NewColumn(Me, "Dur", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, True))
            ' IDs run -1, -2, -3 in the order rows are created. PDD_PROBERow.AlarmOrder relies on
            ' this: a ratio alarm created as -5 before an EPPC alarm created as -6 comes first
            ' under " ID desc ".
            Me.columnID.AutoIncrement = True
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
            ' A new alarm starts off, with no relay, zero thresholds and zero duration. GPT_ID has
            ' no default, so a row whose kind is not set throws when GPT_ID is read, and
            ' UpdateTempUnit then reports the error.
            Me.columnEnabled.DefaultValue = False
            Me.columnRelayEnabled.DefaultValue = False
            Me.columnWarn.DefaultValue = CType(0, Double)
            Me.columnAlert.DefaultValue = CType(0, Double)
            Me.columnDur.DefaultValue = CType(0, Integer)
        End Sub

        ''' <summary>
        ''' Each row of this table is a GROUP_PARAMRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New GROUP_PARAMRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(GROUP_PARAMRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then GROUP_PARAMRowChanged. UpdateTempUnit raises it once for Warn
        ''' and once for Alert.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent GROUP_PARAMRowChanged(Me, New GROUP_PARAMRowChangeEvent(CType(e.Row, GROUP_PARAMRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels that one assignment. A threshold already converted before it
        ''' keeps its new value.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent GROUP_PARAMRowChanging(Me, New GROUP_PARAMRowChangeEvent(CType(e.Row, GROUP_PARAMRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent GROUP_PARAMRowDeleted(Me, New GROUP_PARAMRowChangeEvent(CType(e.Row, GROUP_PARAMRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent GROUP_PARAMRowDeleting(Me, New GROUP_PARAMRowChangeEvent(CType(e.Row, GROUP_PARAMRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class PDD_MEASURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of PDD_MEASURESRow)

        ''' <summary>
        ''' One row per measure. MeaID is auto-numbered downward, so the measure added last has the
        ''' smallest MeaID.
        ''' </summary>
        Private columnMeaID As DataColumn
        Private columnSN_HTR As DataColumn
        Private columnAntPair As DataColumn
        Private columnChannelID As DataColumn
        Private columnRSSI As DataColumn
        Private columnEPPC As DataColumn
        Private columnQuality As DataColumn
        Private columnDateArrival As DataColumn

        Public Event PDD_MEASURESRowChanging As PDD_MEASURESRowChangeEventHandler
        Public Event PDD_MEASURESRowChanged As PDD_MEASURESRowChangeEventHandler
        Public Event PDD_MEASURESRowDeleting As PDD_MEASURESRowChangeEventHandler
        Public Event PDD_MEASURESRowDeleted As PDD_MEASURESRowChangeEventHandler

        ''' <summary>
        ''' Builds the table with its key.
        ''' </summary>
        Public Sub New()
            Me.TableName = "PDD_MEASURES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the eight columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property MeaIDColumn() As DataColumn
            Get
                Return Me.columnMeaID
            End Get
        End Property

        Public ReadOnly Property SN_HTRColumn() As DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property

        Public ReadOnly Property AntPairColumn() As DataColumn
            Get
                Return Me.columnAntPair
            End Get
        End Property

        Public ReadOnly Property ChannelIDColumn() As DataColumn
            Get
                Return Me.columnChannelID
            End Get
        End Property

        ''' <summary>
        ''' Returns a detached row that already holds the next MeaID, one below the previous one.
        ''' </summary>
        Public Function NewPDD_MEASURESRow() As PDD_MEASURESRow
            Return CType(Me.NewRow, PDD_MEASURESRow)
        End Function

        ''' <summary>
        ''' Rows.Add checks the MeaID key and marks the row Added.
        ''' </summary>
        Public Sub AddPDD_MEASURESRow(ByVal row As PDD_MEASURESRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The clone keeps the auto-number settings on its own MeaID column.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PDD_MEASURESDataTable = CType(MyBase.Clone, PDD_MEASURESDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PDD_MEASURESDataTable()
        End Function

        ''' <summary>
        ''' Binds all eight fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnMeaID = MyBase.Columns("MeaID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnAntPair = MyBase.Columns("AntPair")
            Me.columnChannelID = MyBase.Columns("ChannelID")
            Me.columnRSSI = MyBase.Columns("RSSI")
            Me.columnEPPC = MyBase.Columns("EPPC")
            Me.columnQuality = MyBase.Columns("Quality")
            Me.columnDateArrival = MyBase.Columns("DateArrival")
        End Sub

        ''' <summary>
        ''' AntPair and ChannelID are Bytes, like the keys of ANTENNAPAIR and PDD_CHANNEL and the
        ''' matching columns of PDD_LASTMEASURE.
        ''' </summary>
        Private Sub InitClass()
            Me.columnMeaID = DS_GUI_SWG.NewColumn(Me, "MeaID", GetType(Integer))
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnAntPair = DS_GUI_SWG.NewColumn(Me, "AntPair", GetType(Byte))
            Me.columnChannelID = DS_GUI_SWG.NewColumn(Me, "ChannelID", GetType(Byte))
            Me.columnRSSI = DS_GUI_SWG.NewColumn(Me, "RSSI", GetType(Double))
            Me.columnEPPC = DS_GUI_SWG.NewColumn(Me, "EPPC", GetType(Double))
            Me.columnQuality = DS_GUI_SWG.NewColumn(Me, "Quality", GetType(Integer))
            Me.columnDateArrival = DS_GUI_SWG.NewColumn(Me, "DateArrival", GetType(Date))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnMeaID}, True))
            ' For rows numbered by the auto-number, the newest measure has the lowest MeaID: after
            ' three adds the IDs are -1, -2, -3 and -3 is the latest. The MIN expressions in
            ' PDD_LASTMEASURE and HTR depend on this.
            Me.columnMeaID.AutoIncrement = True
            Me.columnMeaID.AutoIncrementSeed = -1
            Me.columnMeaID.AutoIncrementStep = -1
            Me.columnMeaID.AllowDBNull = False
            Me.columnMeaID.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is a PDD_MEASURESRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PDD_MEASURESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PDD_MEASURESRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then PDD_MEASURESRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PDD_MEASURESRowChanged(Me, New PDD_MEASURESRowChangeEvent(CType(e.Row, PDD_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PDD_MEASURESRowChanging(Me, New PDD_MEASURESRowChangeEvent(CType(e.Row, PDD_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PDD_MEASURESRowDeleted(Me, New PDD_MEASURESRowChangeEvent(CType(e.Row, PDD_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PDD_MEASURESRowDeleting(Me, New PDD_MEASURESRowChangeEvent(CType(e.Row, PDD_MEASURESRow), e.Action))
        End Sub

        ''' <summary>Gets the latest measure of a reader, or Nothing when it has none.</summary>
        Public Function LastMeasure(ByVal snHTR_ As Integer) As PDD_MEASURESRow
            ' DS_GUI_SWG.IDLastMeasure supplies the key to search, and Rows.Find gives Nothing
            ' when no row carries it. This method has no Try, so an exception from the lookup
            ' reaches the caller.
            Return CType(Me.Rows.Find(DS_GUI_SWG.IDLastMeasure(Me, snHTR_)), PDD_MEASURESRow)
        End Function

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class PDD_COMMITDataTable
        Inherits Global.System.Data.TypedTableBase(Of PDD_COMMITRow)

        ''' <summary>
        ''' Base and Ref are the values that can be set. Calibrated, Enabled, BtnRefEnabled and
        ''' ProbeLabel are read-only and only get values from InitExpressions.
        ''' </summary>
        Private columnID As DataColumn
        Private columnSN_HTR As DataColumn
        Private columnBase As DataColumn
        Private columnRef As DataColumn
        Private columnCalibrated As DataColumn
        Private columnEnabled As DataColumn
        Private columnBtnRefEnabled As DataColumn
        Private columnProbeLabel As DataColumn

        Public Event PDD_COMMITRowChanging As PDD_COMMITRowChangeEventHandler
        Public Event PDD_COMMITRowChanged As PDD_COMMITRowChangeEventHandler
        Public Event PDD_COMMITRowDeleting As PDD_COMMITRowChangeEventHandler
        Public Event PDD_COMMITRowDeleted As PDD_COMMITRowChangeEventHandler

        ''' <summary>
        ''' A table made this way has no expressions, so its four read-only columns stay null, and
        ''' reading Calibrated through PDD_COMMITRow then throws.
        ''' </summary>
        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>
        ''' With True, the expressions are set after the columns exist and before EndInit. Those
        ''' expressions reach a parent row, so they can only be worked out once the table sits in a
        ''' DataSet with a parent relation.
        ''' </summary>
        Public Sub New(ByVal initExpressions As Boolean)
            Me.TableName = "PDD_COMMIT"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then Me.InitExpressions
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. Columns, including their expressions, come from the schema
        ''' and InitVars binds them.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property SN_HTRColumn() As DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property

        Public ReadOnly Property ProbeLabelColumn() As DataColumn
            Get
                Return Me.columnProbeLabel
            End Get
        End Property

        Public ReadOnly Property CalibratedColumn() As DataColumn
            Get
                Return Me.columnCalibrated
            End Get
        End Property

        Public ReadOnly Property EnabledColumn() As DataColumn
            Get
                Return Me.columnEnabled
            End Get
        End Property

        Public ReadOnly Property BtnRefEnabledColumn() As DataColumn
            Get
                Return Me.columnBtnRefEnabled
            End Get
        End Property

        Public Function NewPDD_COMMITRow() As PDD_COMMITRow
            Return CType(Me.NewRow, PDD_COMMITRow)
        End Function

        Public Sub AddPDD_COMMITRow(ByVal row As PDD_COMMITRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The key values must be given in the key's column order, ID first and then SN_HTR, as
        ''' InitClass declares them. Gives Nothing when the pair is absent.
        ''' </summary>
        Public Function FindByIDSN_HTR(ByVal ID As Byte, ByVal SN_HTR As Integer) As PDD_COMMITRow
            Return CType(Me.Rows.Find(New Object() {ID, SN_HTR}), PDD_COMMITRow)
        End Function

        ''' <summary>
        ''' The clone keeps the composite key on its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PDD_COMMITDataTable = CType(MyBase.Clone, PDD_COMMITDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PDD_COMMITDataTable()
        End Function

        ''' <summary>
        ''' Binds all eight fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnBase = MyBase.Columns("Base")
            Me.columnRef = MyBase.Columns("Ref")
            Me.columnCalibrated = MyBase.Columns("Calibrated")
            Me.columnEnabled = MyBase.Columns("Enabled")
            Me.columnBtnRefEnabled = MyBase.Columns("BtnRefEnabled")
            Me.columnProbeLabel = MyBase.Columns("ProbeLabel")
        End Sub

        ''' <summary>
        ''' Base and Ref are the inputs, and the other Boolean columns and ProbeLabel are computed
        ''' from them and from the parent row.
        ''' </summary>
        Private Sub InitClass()
            Me.columnID = DS_GUI_SWG.NewColumn(Me, "ID", GetType(Byte))
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnBase = DS_GUI_SWG.NewColumn(Me, "Base", GetType(Boolean))
            Me.columnRef = DS_GUI_SWG.NewColumn(Me, "Ref", GetType(Boolean))
            Me.columnCalibrated = DS_GUI_SWG.NewColumn(Me, "Calibrated", GetType(Boolean))
            Me.columnEnabled = DS_GUI_SWG.NewColumn(Me, "Enabled", GetType(Boolean))
            Me.columnBtnRefEnabled = DS_GUI_SWG.NewColumn(Me, "BtnRefEnabled", GetType(Boolean))
            Me.columnProbeLabel = DS_GUI_SWG.NewColumn(Me, "ProbeLabel", GetType(String))
            ' One row per probe ID and reader, the same pairing as the key of PDD_PROBE.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID, Me.columnSN_HTR}, True))
            Me.columnID.AllowDBNull = False
            Me.columnSN_HTR.AllowDBNull = False
            ' Base and Ref start as False, so a new row counts as not calibrated.
            Me.columnBase.DefaultValue = False
            Me.columnRef.DefaultValue = False
            ' These four columns are read-only, so writing to them throws a ReadOnlyException.
            ' Their values only come from InitExpressions.
            Me.columnProbeLabel.ReadOnly = True
            Me.columnCalibrated.ReadOnly = True
            Me.columnEnabled.ReadOnly = True
            Me.columnBtnRefEnabled.ReadOnly = True
        End Sub

        Private Sub InitExpressions()
            ' The label is built from the ID and two flags. For ID 3, enabled and calibrated, it
            ' gives "PROBE ANTENNA 3 CALIBRATED"; enabled but not calibrated gives "PROBE ANTENNA
            ' 3 NOT CALIBRATED"; disabled gives "PROBE ANTENNA 3 DISABLED" whatever Calibrated
            ' holds.
            Me.ProbeLabelColumn.Expression = "'PROBE ANTENNA ' + Convert(ID, System.String) + IIf(Enabled, IIf(Calibrated, '', ' NOT') + ' CALIBRATED', ' DISABLED')"
            ' True only when both steps are set. Base True with Ref False gives False.
            Me.CalibratedColumn.Expression = "Base and Ref"
            ' "Parent" with no relation name only works when the table has a single parent
            ' relation. The probe's Enabled flag is then read from the parent row, and a row with
            ' no parent gets null.
            Me.EnabledColumn.Expression = "Parent.Enabled"
            ' True once Base is set and the parent row is enabled, whatever Ref holds.
            Me.BtnRefEnabledColumn.Expression = "Base and Enabled"
        End Sub

        ''' <summary>
        ''' Each row of this table is a PDD_COMMITRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PDD_COMMITRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PDD_COMMITRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then PDD_COMMITRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PDD_COMMITRowChanged(Me, New PDD_COMMITRowChangeEvent(CType(e.Row, PDD_COMMITRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PDD_COMMITRowChanging(Me, New PDD_COMMITRowChangeEvent(CType(e.Row, PDD_COMMITRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PDD_COMMITRowDeleted(Me, New PDD_COMMITRowChangeEvent(CType(e.Row, PDD_COMMITRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PDD_COMMITRowDeleting(Me, New PDD_COMMITRowChangeEvent(CType(e.Row, PDD_COMMITRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class ENV_MEASURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of ENV_MEASURESRow)

        ''' <summary>
        ''' Three Single readings with no key and no default. Any of them may be null, which
        ''' ENV_MEASURESRow lets callers test before reading.
        ''' </summary>
        Private columnTemp As DataColumn
        Private columnHum As DataColumn
        Private columnDew As DataColumn

        Public Event ENV_MEASURESRowChanging As ENV_MEASURESRowChangeEventHandler
        Public Event ENV_MEASURESRowChanged As ENV_MEASURESRowChangeEventHandler
        Public Event ENV_MEASURESRowDeleting As ENV_MEASURESRowChangeEventHandler
        Public Event ENV_MEASURESRowDeleted As ENV_MEASURESRowChangeEventHandler

        ''' <summary>
        ''' Builds the table. It has no key.
        ''' </summary>
        Public Sub New()
            Me.TableName = "ENV_MEASURES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the three columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' Returns a detached row with all three readings null.
        ''' </summary>
        Public Function NewENV_MEASURESRow() As ENV_MEASURESRow
            Return CType(Me.NewRow, ENV_MEASURESRow)
        End Function

        ''' <summary>
        ''' Without a key, identical rows can be added any number of times.
        ''' </summary>
        Public Sub AddENV_MEASURESRow(ByVal row As ENV_MEASURESRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The clone rebinds its three fields.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ENV_MEASURESDataTable = CType(MyBase.Clone, ENV_MEASURESDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ENV_MEASURESDataTable()
        End Function

        ''' <summary>
        ''' Binds the fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnTemp = MyBase.Columns("Temp")
            Me.columnHum = MyBase.Columns("Hum")
            Me.columnDew = MyBase.Columns("Dew")
        End Sub

        ''' <summary>
        ''' No constraint is set, so Rows.Find on this table throws a MissingPrimaryKeyException.
        ''' Rows can only be reached by position or through Select.
        ''' </summary>
        Private Sub InitClass()
            Me.columnTemp = DS_GUI_SWG.NewColumn(Me, "Temp", GetType(Single))
            Me.columnHum = DS_GUI_SWG.NewColumn(Me, "Hum", GetType(Single))
            Me.columnDew = DS_GUI_SWG.NewColumn(Me, "Dew", GetType(Single))
        End Sub

        ''' <summary>
        ''' Each row of this table is an ENV_MEASURESRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ENV_MEASURESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ENV_MEASURESRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then ENV_MEASURESRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ENV_MEASURESRowChanged(Me, New ENV_MEASURESRowChangeEvent(CType(e.Row, ENV_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ENV_MEASURESRowChanging(Me, New ENV_MEASURESRowChangeEvent(CType(e.Row, ENV_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ENV_MEASURESRowDeleted(Me, New ENV_MEASURESRowChangeEvent(CType(e.Row, ENV_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ENV_MEASURESRowDeleting(Me, New ENV_MEASURESRowChangeEvent(CType(e.Row, ENV_MEASURESRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SAW_MEASURESDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_MEASURESRow)

        ''' <summary>
        ''' One row per SAW measure, keyed by a MeaID numbered downward. SN_HTR and ID_SAW tell
        ''' which reader and which sensor sent it.
        ''' </summary>
        Private columnMeaID As DataColumn
        Private columnSN_HTR As DataColumn
        Private columnID_SAW As DataColumn
        Private columnTypeMeasure As DataColumn
        Private columnValueMeasure As DataColumn
        Private columnDate_Time As DataColumn
        Private columnScore As DataColumn
        Private columnRssi As DataColumn

        Public Event SAW_MEASURESRowChanging As SAW_MEASURESRowChangeEventHandler
        Public Event SAW_MEASURESRowChanged As SAW_MEASURESRowChangeEventHandler
        Public Event SAW_MEASURESRowDeleting As SAW_MEASURESRowChangeEventHandler
        Public Event SAW_MEASURESRowDeleted As SAW_MEASURESRowChangeEventHandler

        ''' <summary>
        ''' Builds the table with its key.
        ''' </summary>
        Public Sub New()
            Me.TableName = "SAW_MEASURES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the eight columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property MeaIDColumn() As DataColumn
            Get
                Return Me.columnMeaID
            End Get
        End Property

        ''' <summary>
        ''' Returns a detached row that already holds the next, lower MeaID.
        ''' </summary>
        Public Function NewSAW_MEASURESRow() As SAW_MEASURESRow
            Return CType(Me.NewRow, SAW_MEASURESRow)
        End Function

        ''' <summary>
        ''' Rows.Add checks the MeaID key.
        ''' </summary>
        Public Sub AddSAW_MEASURESRow(ByVal row As SAW_MEASURESRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The clone keeps the auto-number settings on its own MeaID column.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SAW_MEASURESDataTable = CType(MyBase.Clone, SAW_MEASURESDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SAW_MEASURESDataTable()
        End Function

        ''' <summary>
        ''' Binds all eight fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnMeaID = MyBase.Columns("MeaID")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnID_SAW = MyBase.Columns("ID_SAW")
            Me.columnTypeMeasure = MyBase.Columns("TypeMeasure")
            Me.columnValueMeasure = MyBase.Columns("ValueMeasure")
            Me.columnDate_Time = MyBase.Columns("Date_Time")
            Me.columnScore = MyBase.Columns("Score")
            Me.columnRssi = MyBase.Columns("Rssi")
        End Sub

        ''' <summary>
        ''' TypeMeasure and Rssi are strings, while ValueMeasure is a Single and Score a Byte, so a
        ''' score above 255 cannot be stored.
        ''' </summary>
        Private Sub InitClass()
            Me.columnMeaID = DS_GUI_SWG.NewColumn(Me, "MeaID", GetType(Integer))
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnID_SAW = DS_GUI_SWG.NewColumn(Me, "ID_SAW", GetType(Byte))
            Me.columnTypeMeasure = DS_GUI_SWG.NewColumn(Me, "TypeMeasure", GetType(String))
            Me.columnValueMeasure = DS_GUI_SWG.NewColumn(Me, "ValueMeasure", GetType(Single))
            Me.columnDate_Time = DS_GUI_SWG.NewColumn(Me, "Date_Time", GetType(Date))
            Me.columnScore = DS_GUI_SWG.NewColumn(Me, "Score", GetType(Byte))
            Me.columnRssi = DS_GUI_SWG.NewColumn(Me, "Rssi", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnMeaID}, True))
            ' As in PDD_MEASURES, the newest measure has the lowest MeaID. HTR.IDLastMeaSAW takes
            ' the MIN of it, and PurgeMeasureSAW removes rows by reader.
            Me.columnMeaID.AutoIncrement = True
            Me.columnMeaID.AutoIncrementSeed = -1
            Me.columnMeaID.AutoIncrementStep = -1
            Me.columnMeaID.AllowDBNull = False
            Me.columnMeaID.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is a SAW_MEASURESRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SAW_MEASURESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(SAW_MEASURESRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then SAW_MEASURESRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SAW_MEASURESRowChanged(Me, New SAW_MEASURESRowChangeEvent(CType(e.Row, SAW_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SAW_MEASURESRowChanging(Me, New SAW_MEASURESRowChangeEvent(CType(e.Row, SAW_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SAW_MEASURESRowDeleted(Me, New SAW_MEASURESRowChangeEvent(CType(e.Row, SAW_MEASURESRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SAW_MEASURESRowDeleting(Me, New SAW_MEASURESRowChangeEvent(CType(e.Row, SAW_MEASURESRow), e.Action))
        End Sub

        ''' <summary>Gets the ID of the SAW sensor that sent the latest measure of a reader, 0 if none.</summary>
        Public Function IdLastMeasure(ByVal snHTR_ As Integer) As Byte
            Try
                ' DS_GUI_SWG.IDLastMeasure supplies the key, and Rows.Find gives Nothing when no
                ' row has it.
                Dim row As SAW_MEASURESRow = CType(Me.Rows.Find(DS_GUI_SWG.IDLastMeasure(Me, snHTR_)), SAW_MEASURESRow)
                ' A null ID_SAW throws on the cast. The Catch reports it and the method returns 0.
                If row IsNot Nothing Then Return row.ID_SAW
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            ' The same 0 is returned when no row matches and when the lookup fails, so a caller
            ' cannot tell these two cases apart.
            Return 0
        End Function

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class HTR_TYPEDataTable
        Inherits Global.System.Data.TypedTableBase(Of HTR_TYPERow)

        ''' <summary>
        ''' One row per reader type, keyed by BoardID. HTR rows take their Image from here through
        ''' their parent relation.
        ''' </summary>
        Private columnBoardID As DataColumn
        Private columnProductString As DataColumn
        Private columnNbAnt As DataColumn
        Private columnFreqStart As DataColumn
        Private columnFreqStop As DataColumn
        Private columnPowerMin As DataColumn
        Private columnPowerMax As DataColumn
        Private columnImage As DataColumn

        Public Event HTR_TYPERowChanging As HTR_TYPERowChangeEventHandler
        Public Event HTR_TYPERowChanged As HTR_TYPERowChangeEventHandler
        Public Event HTR_TYPERowDeleting As HTR_TYPERowChangeEventHandler
        Public Event HTR_TYPERowDeleted As HTR_TYPERowChangeEventHandler

        ''' <summary>
        ''' Builds the table. AutoFill loads the known types.
        ''' </summary>
        Public Sub New()
            Me.TableName = "HTR_TYPE"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the eight columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property BoardIDColumn() As DataColumn
            Get
                Return Me.columnBoardID
            End Get
        End Property

        ''' <summary>
        ''' Searches the BoardID key and gives Nothing for a board ID that AutoFill did not load.
        ''' </summary>
        Public Function FindByBoardID(ByVal BoardID As Integer) As HTR_TYPERow
            Return CType(Me.Rows.Find(New Object() {BoardID}), HTR_TYPERow)
        End Function

        ''' <summary>
        ''' A clone has no types until it is filled again.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As HTR_TYPEDataTable = CType(MyBase.Clone, HTR_TYPEDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New HTR_TYPEDataTable()
        End Function

        ''' <summary>
        ''' Binds all eight fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnBoardID = MyBase.Columns("BoardID")
            Me.columnProductString = MyBase.Columns("ProductString")
            Me.columnNbAnt = MyBase.Columns("NbAnt")
            Me.columnFreqStart = MyBase.Columns("FreqStart")
            Me.columnFreqStop = MyBase.Columns("FreqStop")
            Me.columnPowerMin = MyBase.Columns("PowerMin")
            Me.columnPowerMax = MyBase.Columns("PowerMax")
            Me.columnImage = MyBase.Columns("Image")
        End Sub

        Private Sub InitClass()
            ' FreqStart and FreqStop are UInteger and the powers are Single. Image is typed
            ' Object, so it can hold any value, and HTRRow.Image casts it to System.Drawing.Image.
            Me.columnBoardID = DS_GUI_SWG.NewColumn(Me, "BoardID", GetType(Integer))
            Me.columnProductString = DS_GUI_SWG.NewColumn(Me, "ProductString", GetType(String))
            Me.columnNbAnt = DS_GUI_SWG.NewColumn(Me, "NbAnt", GetType(Byte))
            Me.columnFreqStart = DS_GUI_SWG.NewColumn(Me, "FreqStart", GetType(UInteger))
            Me.columnFreqStop = DS_GUI_SWG.NewColumn(Me, "FreqStop", GetType(UInteger))
            Me.columnPowerMin = DS_GUI_SWG.NewColumn(Me, "PowerMin", GetType(Single))
            Me.columnPowerMax = DS_GUI_SWG.NewColumn(Me, "PowerMax", GetType(Single))
            Me.columnImage = DS_GUI_SWG.NewColumn(Me, "Image", GetType(Object))
            ' BoardID is the primary key and is not auto-numbered, so each type carries its own
            ' board ID.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnBoardID}, True))
            Me.columnBoardID.AllowDBNull = False
            Me.columnBoardID.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is an HTR_TYPERow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New HTR_TYPERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(HTR_TYPERow)
        End Function

        ''' <summary>
        ''' Base handlers first, then HTR_TYPERowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HTR_TYPERowChanged(Me, New HTR_TYPERowChangeEvent(CType(e.Row, HTR_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels that type's load.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HTR_TYPERowChanging(Me, New HTR_TYPERowChangeEvent(CType(e.Row, HTR_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HTR_TYPERowDeleted(Me, New HTR_TYPERowChangeEvent(CType(e.Row, HTR_TYPERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HTR_TYPERowDeleting(Me, New HTR_TYPERowChangeEvent(CType(e.Row, HTR_TYPERow), e.Action))
        End Sub

        ''' <summary>Fills the reader types of Reader.TransceiverProduct, each named as Reader.ProductString names it.</summary>
        Public Sub AutoFill()
            ' Each array fills BoardID, ProductString and NbAnt, the first three columns in order,
            ' and leaves the rest null. For instance, board &H2262 gets "HTR02-6AWS" and 6
            ' antennas. A second fill matches on BoardID and updates in place.
            Try
                ' The span and power limits of the readers are not known here: those columns stay
                ' empty, and the reader reports a 0-0 span and NaN powers.
                DS_GUI_SWG.LoadRows(Me, {&H2222, "HTR02-2AWS", CByte(2)}, {&H2262, "HTR02-6AWS", CByte(6)}, {&H2362, "HTR02-6AWS-EXT", CByte(6)})
            Catch ex As Exception
                ' The failure is reported and not rethrown. Types loaded before it stay.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class PDD_LASTMEASUREDataTable
        Inherits Global.System.Data.TypedTableBase(Of PDD_LASTMEASURERow)

        ''' <summary>
        ''' SN_HTR, AntPair and ChannelID identify a row. Every other column is read-only and filled
        ''' through the relations named in InitExpressions.
        ''' </summary>
        Private columnSN_HTR As DataColumn
        Private columnAntPair As DataColumn
        Private columnChannelID As DataColumn
        Private columnMeaID As DataColumn
        Private columnRSSI As DataColumn
        Private columnEPPC As DataColumn
        Private columnQuality As DataColumn
        Private columnDateArrival As DataColumn
        Private columnCalibrated As DataColumn

        Public Event PDD_LASTMEASURERowChanging As PDD_LASTMEASURERowChangeEventHandler
        Public Event PDD_LASTMEASURERowChanged As PDD_LASTMEASURERowChangeEventHandler
        Public Event PDD_LASTMEASURERowDeleting As PDD_LASTMEASURERowChangeEventHandler
        Public Event PDD_LASTMEASURERowDeleted As PDD_LASTMEASURERowChangeEventHandler

        ''' <summary>
        ''' A table made this way has no expressions, so the read-only measure columns stay null.
        ''' </summary>
        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>
        ''' With True, the relation-based expressions are set before EndInit. They can only be
        ''' worked out once the named relations exist in the DataSet.
        ''' </summary>
        Public Sub New(ByVal initExpressions As Boolean)
            Me.TableName = "PDD_LASTMEASURE"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then Me.InitExpressions
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. Columns and expressions come from the schema and InitVars
        ''' binds them.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property SN_HTRColumn() As DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property

        Public ReadOnly Property AntPairColumn() As DataColumn
            Get
                Return Me.columnAntPair
            End Get
        End Property

        Public ReadOnly Property ChannelIDColumn() As DataColumn
            Get
                Return Me.columnChannelID
            End Get
        End Property

        Public ReadOnly Property MeaIDColumn() As DataColumn
            Get
                Return Me.columnMeaID
            End Get
        End Property

        Public ReadOnly Property RSSIColumn() As DataColumn
            Get
                Return Me.columnRSSI
            End Get
        End Property

        Public ReadOnly Property EPPCColumn() As DataColumn
            Get
                Return Me.columnEPPC
            End Get
        End Property

        Public ReadOnly Property QualityColumn() As DataColumn
            Get
                Return Me.columnQuality
            End Get
        End Property

        Public ReadOnly Property DateArrivalColumn() As DataColumn
            Get
                Return Me.columnDateArrival
            End Get
        End Property

        Public ReadOnly Property CalibratedColumn() As DataColumn
            Get
                Return Me.columnCalibrated
            End Get
        End Property

        ''' <summary>
        ''' The clone keeps the three-column key on its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PDD_LASTMEASUREDataTable = CType(MyBase.Clone, PDD_LASTMEASUREDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PDD_LASTMEASUREDataTable()
        End Function

        ''' <summary>
        ''' Binds all nine fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnAntPair = MyBase.Columns("AntPair")
            Me.columnChannelID = MyBase.Columns("ChannelID")
            Me.columnMeaID = MyBase.Columns("MeaID")
            Me.columnRSSI = MyBase.Columns("RSSI")
            Me.columnEPPC = MyBase.Columns("EPPC")
            Me.columnQuality = MyBase.Columns("Quality")
            Me.columnDateArrival = MyBase.Columns("DateArrival")
            Me.columnCalibrated = MyBase.Columns("Calibrated")
        End Sub

        ''' <summary>
        ''' The column types match those of PDD_MEASURES (Byte pair and channel, Double RSSI and
        ''' EPPC), so the copied values keep their types.
        ''' </summary>
        Private Sub InitClass()
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnAntPair = DS_GUI_SWG.NewColumn(Me, "AntPair", GetType(Byte))
            Me.columnChannelID = DS_GUI_SWG.NewColumn(Me, "ChannelID", GetType(Byte))
            Me.columnMeaID = DS_GUI_SWG.NewColumn(Me, "MeaID", GetType(Integer))
            Me.columnRSSI = DS_GUI_SWG.NewColumn(Me, "RSSI", GetType(Double))
            Me.columnEPPC = DS_GUI_SWG.NewColumn(Me, "EPPC", GetType(Double))
            Me.columnQuality = DS_GUI_SWG.NewColumn(Me, "Quality", GetType(Integer))
            Me.columnDateArrival = DS_GUI_SWG.NewColumn(Me, "DateArrival", GetType(Date))
            Me.columnCalibrated = DS_GUI_SWG.NewColumn(Me, "Calibrated", GetType(Boolean))
            ' The key has three parts: one row per reader, antenna pair and channel, which is the
            ' grid that Autofill builds.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSN_HTR, Me.columnAntPair, Me.columnChannelID}, True))
            Me.columnSN_HTR.AllowDBNull = False
            Me.columnAntPair.AllowDBNull = False
            Me.columnChannelID.AllowDBNull = False
            ' These six columns are read-only, so writing to them throws. Their values come only
            ' from the expressions.
            Me.columnRSSI.ReadOnly = True
            Me.columnEPPC.ReadOnly = True
            Me.columnQuality.ReadOnly = True
            Me.columnDateArrival.ReadOnly = True
            Me.columnMeaID.ReadOnly = True
            Me.columnCalibrated.ReadOnly = True
        End Sub

        Private Sub InitExpressions()
            ' RSSI, EPPC, Quality and DateArrival are read from the parent measure row reached
            ' through the named relation. They are null when no such row exists.
            Me.RSSIColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).RSSI"
            Me.EPPCColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).EPPC"
            Me.QualityColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).Quality"
            Me.DateArrivalColumn.Expression = "Parent(PDD_MEASURES_PDD_LASTMEASURE).DateArrival"
            ' Takes the smallest MeaID among this row's child measures. Because MeaID counts down,
            ' that is the latest measure for the reader, pair and channel; with children -4, -9
            ' and -12 it gives -12.
            Me.MeaIDColumn.Expression = "MIN(Child(PDD_LASTMEASURE_PDD_MEASURES).MeaID)"
            ' Calibrated is read through a third relation, from the PDD_COMMIT row that is this
            ' row's parent.
            Me.CalibratedColumn.Expression = "Parent(PDD_COMMIT_PDD_LASTMEASURE).Calibrated"
        End Sub

        ''' <summary>
        ''' Each row of this table is a PDD_LASTMEASURERow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PDD_LASTMEASURERow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PDD_LASTMEASURERow)
        End Function

        ''' <summary>
        ''' Base handlers first, then PDD_LASTMEASURERowChanged, raised once for each row Autofill
        ''' adds.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PDD_LASTMEASURERowChanged(Me, New PDD_LASTMEASURERowChangeEvent(CType(e.Row, PDD_LASTMEASURERow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels one add, and the Catch then ends Autofill.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PDD_LASTMEASURERowChanging(Me, New PDD_LASTMEASURERowChangeEvent(CType(e.Row, PDD_LASTMEASURERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PDD_LASTMEASURERowDeleted(Me, New PDD_LASTMEASURERowChangeEvent(CType(e.Row, PDD_LASTMEASURERow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PDD_LASTMEASURERowDeleting(Me, New PDD_LASTMEASURERowChangeEvent(CType(e.Row, PDD_LASTMEASURERow), e.Action))
        End Sub

        ''' <summary>
        ''' Builds afresh the rows of a reader: one per antenna pair and channel, each showing the
        ''' latest measure of that pair and channel.
        ''' </summary>
        Public Sub Autofill(ByVal snHTR_ As Integer)
            Try
                ' Select returns a separate array, so removing rows inside the loop does not
                ' disturb it. Rows.Remove removes a row outright, with no Deleted state left to
                ' undo.
                For Each row As DataRow In Me.Select(DS_GUI_SWG.HTRFilter(snHTR_))
                    Me.Rows.Remove(row)
                Next
                ' The old rows of this reader are removed first; adding the same three-part keys
                ' again would otherwise throw a ConstraintException. With 3 pairs and 2 channels,
                ' for example, the reader gets 6 rows, numbered pairs 1 to 3 and channels 0 to 1.
                For antPair As Integer = 1 To NB_MAX_ANT
                    For chnID As Integer = 0 To PDD_CHANNELS.Length - 1
                        ' Rows.Add with three values fills only the first three columns, SN_HTR,
                        ' AntPair and ChannelID. The new rows stay Added, not accepted.
                        Me.Rows.Add(snHTR_, CByte(antPair), CByte(chnID))
                    Next
                Next
            Catch ex As Exception
                ' If an add fails, the old rows are already gone and only the rows added before
                ' the failure remain, and the error is only reported.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class HTRDataTable
        Inherits Global.System.Data.TypedTableBase(Of HTRRow)

        ''' <summary>
        ''' Mostly values reported by each reader. The read-only columns from SNConcat onward are
        ''' computed once InitExpressions has run.
        ''' </summary>
        Private columnBoardID As DataColumn
        Private columnTransceiverName As DataColumn
        Private columnSNMain10Chars As DataColumn
        Private columnSNPDD10Chars As DataColumn
        Private columnSNMain As DataColumn
        Private columnSNPDD As DataColumn
        Private columnPDDStatus As DataColumn
        Private columnFWVersion As DataColumn
        Private columnFWVersionPDD As DataColumn
        Private columnIPAddress As DataColumn
        Private columnIPNetworkMask As DataColumn
        Private columnIPGateway As DataColumn
        Private columnFireflyDialogPort As DataColumn
        Private columnModbusNetworkAddress As DataColumn
        Private columnModbusNetworkBaudrate As DataColumn
        Private columnModbusNetworkParity As DataColumn
        Private columnStopBit As DataColumn
        Private columnSocketClientConnectState As DataColumn
        Private columnHTRMode As DataColumn
        Private columnSAWCommissioned As DataColumn
        Private columnSDCardStatus As DataColumn
        Private columnSDCardTotal As DataColumn
        Private columnSDCardFree As DataColumn
        Private columnNbSAWMeasShown As DataColumn
        Private columnSNConcat As DataColumn
        Private columnAddressConcat As DataColumn
        Private columnIsMeasuring As DataColumn
        Private columnImage As DataColumn
        Private columnFWConcat As DataColumn
        Private columnIDLastMeaSAW As DataColumn
        Private columnSAWChartFilter As DataColumn
        Private columnHTRAvailable As DataColumn
        Private columnIDLastMeaPDD As DataColumn
        Private columnPDDChartFilter As DataColumn

        Public Event HTRRowChanging As HTRRowChangeEventHandler
        Public Event HTRRowChanged As HTRRowChangeEventHandler
        Public Event HTRRowDeleting As HTRRowChangeEventHandler
        Public Event HTRRowDeleted As HTRRowChangeEventHandler

        ''' <summary>
        ''' A table made this way has no expressions, so its read-only columns stay null. Reading
        ''' IsMeasuring or the chart filters through HTRRow then throws.
        ''' </summary>
        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>
        ''' With True, the expressions are set before EndInit. Some of them use the parent and the
        ''' named child relations, so they can only be worked out inside the DataSet.
        ''' </summary>
        Public Sub New(ByVal initExpressions As Boolean)
            Me.TableName = "HTR"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then Me.InitExpressions
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the thirty-four columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property BoardIDColumn() As DataColumn
            Get
                Return Me.columnBoardID
            End Get
        End Property

        Public ReadOnly Property SNMainColumn() As DataColumn
            Get
                Return Me.columnSNMain
            End Get
        End Property

        Public ReadOnly Property SNConcatColumn() As DataColumn
            Get
                Return Me.columnSNConcat
            End Get
        End Property

        Public ReadOnly Property AddressConcatColumn() As DataColumn
            Get
                Return Me.columnAddressConcat
            End Get
        End Property

        Public ReadOnly Property IsMeasuringColumn() As DataColumn
            Get
                Return Me.columnIsMeasuring
            End Get
        End Property

        Public ReadOnly Property ImageColumn() As DataColumn
            Get
                Return Me.columnImage
            End Get
        End Property

        Public ReadOnly Property FWConcatColumn() As DataColumn
            Get
                Return Me.columnFWConcat
            End Get
        End Property

        Public ReadOnly Property IDLastMeaSAWColumn() As DataColumn
            Get
                Return Me.columnIDLastMeaSAW
            End Get
        End Property

        Public ReadOnly Property SAWChartFilterColumn() As DataColumn
            Get
                Return Me.columnSAWChartFilter
            End Get
        End Property

        Public ReadOnly Property HTRAvailableColumn() As DataColumn
            Get
                Return Me.columnHTRAvailable
            End Get
        End Property

        Public ReadOnly Property IDLastMeaPDDColumn() As DataColumn
            Get
                Return Me.columnIDLastMeaPDD
            End Get
        End Property

        Public ReadOnly Property PDDChartFilterColumn() As DataColumn
            Get
                Return Me.columnPDDChartFilter
            End Get
        End Property

        ''' <summary>
        ''' Returns a detached row with PDDStatus 0 and SAWCommissioned False. AddInitHTR adds it.
        ''' </summary>
        Public Function NewHTRRow() As HTRRow
            Return CType(Me.NewRow, HTRRow)
        End Function

        ''' <summary>
        ''' Removes the row outright, leaving no Deleted state that RejectChanges could restore.
        ''' </summary>
        Public Sub RemoveHTRRow(ByVal row As HTRRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' The clone rebinds all its fields through InitVars.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As HTRDataTable = CType(MyBase.Clone, HTRDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New HTRDataTable()
        End Function

        ''' <summary>
        ''' Binds every field by name. A misspelled column in a loaded schema leaves its field
        ''' Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnBoardID = MyBase.Columns("BoardID")
            Me.columnTransceiverName = MyBase.Columns("TransceiverName")
            Me.columnSNMain10Chars = MyBase.Columns("SNMain10Chars")
            Me.columnSNPDD10Chars = MyBase.Columns("SNPDD10Chars")
            Me.columnSNMain = MyBase.Columns("SNMain")
            Me.columnSNPDD = MyBase.Columns("SNPDD")
            Me.columnPDDStatus = MyBase.Columns("PDDStatus")
            Me.columnFWVersion = MyBase.Columns("FWVersion")
            Me.columnFWVersionPDD = MyBase.Columns("FWVersionPDD")
            Me.columnIPAddress = MyBase.Columns("IPAddress")
            Me.columnIPNetworkMask = MyBase.Columns("IPNetworkMask")
            Me.columnIPGateway = MyBase.Columns("IPGateway")
            Me.columnFireflyDialogPort = MyBase.Columns("FireflyDialogPort")
            Me.columnModbusNetworkAddress = MyBase.Columns("ModbusNetworkAddress")
            Me.columnModbusNetworkBaudrate = MyBase.Columns("ModbusNetworkBaudrate")
            Me.columnModbusNetworkParity = MyBase.Columns("ModbusNetworkParity")
            Me.columnStopBit = MyBase.Columns("StopBit")
            Me.columnSocketClientConnectState = MyBase.Columns("SocketClientConnectState")
            Me.columnHTRMode = MyBase.Columns("HTRMode")
            Me.columnSAWCommissioned = MyBase.Columns("SAWCommissioned")
            Me.columnSDCardStatus = MyBase.Columns("SDCardStatus")
            Me.columnSDCardTotal = MyBase.Columns("SDCardTotal")
            Me.columnSDCardFree = MyBase.Columns("SDCardFree")
            Me.columnNbSAWMeasShown = MyBase.Columns("NbSAWMeasShown")
            Me.columnSNConcat = MyBase.Columns("SNConcat")
            Me.columnAddressConcat = MyBase.Columns("AddressConcat")
            Me.columnIsMeasuring = MyBase.Columns("IsMeasuring")
            Me.columnImage = MyBase.Columns("Image")
            Me.columnFWConcat = MyBase.Columns("FWConcat")
            Me.columnIDLastMeaSAW = MyBase.Columns("IDLastMeaSAW")
            Me.columnSAWChartFilter = MyBase.Columns("SAWChartFilter")
            Me.columnHTRAvailable = MyBase.Columns("HTRAvailable")
            Me.columnIDLastMeaPDD = MyBase.Columns("IDLastMeaPDD")
            Me.columnPDDChartFilter = MyBase.Columns("PDDChartFilter")
        End Sub

        ''' <summary>
        ''' This table sets no key, so the same SNMain can be added twice, and Rows.Find on it
        ''' throws a MissingPrimaryKeyException. Callers look readers up through filters such as
        ''' SAWFilter.
        ''' </summary>
        Private Sub InitClass()
            Me.columnBoardID = DS_GUI_SWG.NewColumn(Me, "BoardID", GetType(Integer))
            Me.columnTransceiverName = DS_GUI_SWG.NewColumn(Me, "TransceiverName", GetType(String))
            Me.columnSNMain10Chars = DS_GUI_SWG.NewColumn(Me, "SNMain10Chars", GetType(String))
            Me.columnSNPDD10Chars = DS_GUI_SWG.NewColumn(Me, "SNPDD10Chars", GetType(String))
            Me.columnSNMain = DS_GUI_SWG.NewColumn(Me, "SNMain", GetType(Integer))
            Me.columnSNPDD = DS_GUI_SWG.NewColumn(Me, "SNPDD", GetType(Integer))
            Me.columnPDDStatus = DS_GUI_SWG.NewColumn(Me, "PDDStatus", GetType(Byte))
            Me.columnFWVersion = DS_GUI_SWG.NewColumn(Me, "FWVersion", GetType(String))
            Me.columnFWVersionPDD = DS_GUI_SWG.NewColumn(Me, "FWVersionPDD", GetType(String))
            Me.columnIPAddress = DS_GUI_SWG.NewColumn(Me, "IPAddress", GetType(String))
            Me.columnIPNetworkMask = DS_GUI_SWG.NewColumn(Me, "IPNetworkMask", GetType(String))
            Me.columnIPGateway = DS_GUI_SWG.NewColumn(Me, "IPGateway", GetType(String))
            Me.columnFireflyDialogPort = DS_GUI_SWG.NewColumn(Me, "FireflyDialogPort", GetType(Integer))
            Me.columnModbusNetworkAddress = DS_GUI_SWG.NewColumn(Me, "ModbusNetworkAddress", GetType(Integer))
            Me.columnModbusNetworkBaudrate = DS_GUI_SWG.NewColumn(Me, "ModbusNetworkBaudrate", GetType(String))
            Me.columnModbusNetworkParity = DS_GUI_SWG.NewColumn(Me, "ModbusNetworkParity", GetType(String))
            Me.columnStopBit = DS_GUI_SWG.NewColumn(Me, "StopBit", GetType(Byte))
            Me.columnSocketClientConnectState = DS_GUI_SWG.NewColumn(Me, "SocketClientConnectState", GetType(String))
            Me.columnHTRMode = DS_GUI_SWG.NewColumn(Me, "HTRMode", GetType(String))
            Me.columnSAWCommissioned = DS_GUI_SWG.NewColumn(Me, "SAWCommissioned", GetType(Boolean))
            Me.columnSDCardStatus = DS_GUI_SWG.NewColumn(Me, "SDCardStatus", GetType(String))
            Me.columnSDCardTotal = DS_GUI_SWG.NewColumn(Me, "SDCardTotal", GetType(Integer))
            Me.columnSDCardFree = DS_GUI_SWG.NewColumn(Me, "SDCardFree", GetType(Integer))
            Me.columnNbSAWMeasShown = DS_GUI_SWG.NewColumn(Me, "NbSAWMeasShown", GetType(Integer))
            Me.columnSNConcat = DS_GUI_SWG.NewColumn(Me, "SNConcat", GetType(String))
            Me.columnAddressConcat = DS_GUI_SWG.NewColumn(Me, "AddressConcat", GetType(String))
            Me.columnIsMeasuring = DS_GUI_SWG.NewColumn(Me, "IsMeasuring", GetType(Boolean))
            Me.columnImage = DS_GUI_SWG.NewColumn(Me, "Image", GetType(Object))
            Me.columnFWConcat = DS_GUI_SWG.NewColumn(Me, "FWConcat", GetType(String))
            Me.columnIDLastMeaSAW = DS_GUI_SWG.NewColumn(Me, "IDLastMeaSAW", GetType(Integer))
            Me.columnSAWChartFilter = DS_GUI_SWG.NewColumn(Me, "SAWChartFilter", GetType(String))
            Me.columnHTRAvailable = DS_GUI_SWG.NewColumn(Me, "HTRAvailable", GetType(String))
            Me.columnIDLastMeaPDD = DS_GUI_SWG.NewColumn(Me, "IDLastMeaPDD", GetType(Integer))
            Me.columnPDDChartFilter = DS_GUI_SWG.NewColumn(Me, "PDDChartFilter", GetType(String))
            ' PDDStatus 0 gives "No PDD board" and "---" in the two text columns, because only
            ' status 2 shows the PDD part.
            Me.columnPDDStatus.DefaultValue = CType(0, Byte)
            Me.columnSAWCommissioned.DefaultValue = False
            ' These computed columns are read-only, so writing to them throws a ReadOnlyException.
            Me.columnSNConcat.ReadOnly = True
            Me.columnAddressConcat.ReadOnly = True
            Me.columnIsMeasuring.ReadOnly = True
            Me.columnImage.ReadOnly = True
            Me.columnFWConcat.ReadOnly = True
            Me.columnIDLastMeaSAW.ReadOnly = True
            Me.columnSAWChartFilter.ReadOnly = True
            Me.columnHTRAvailable.ReadOnly = True
            Me.columnIDLastMeaPDD.ReadOnly = True
            Me.columnPDDChartFilter.ReadOnly = True
        End Sub

        Private Sub InitExpressions()
            ' Two lines joined by CR LF: "Main: " with the main serial, then either "PDD: " with
            ' the PDD serial when PDDStatus is 2, or "No PDD board" for any other status.
            Me.SNConcatColumn.Expression = "'Main: ' + SNMain10Chars + Convert(13, System.Char) + Convert(10, System.Char) + IIf(PDDStatus = 2, 'PDD: ' + SNPDD10Chars, 'No PDD board')"
            ' Builds "IP: " with the address, a line break, then "Modbus: @" with the Modbus
            ' address, for example "Modbus: @5".
            Me.AddressConcatColumn.Expression = "'IP: ' + IPaddress + Convert(13, System.Char) + Convert(10, System.Char) + 'Modbus: @' + Convert (ModbusNetworkAddress, System.String)"
            ' True only when HTRMode holds exactly 'MEASURE'. Another spelling or case gives
            ' False.
            Me.IsMeasuringColumn.Expression = "HTRMode='MEASURE'"
            ' "Parent" with no relation name needs a single parent relation on this table. The
            ' picture then comes from the parent reader type, the same row that HTRRow.HTR_TYPERow
            ' reaches.
            Me.ImageColumn.Expression = "Parent.Image"
            ' Same layout as SNConcat: "Main: v" with the main firmware, then "PDD: v" with the
            ' PDD firmware when PDDStatus is 2, or "---" for any other status.
            Me.FWConcatColumn.Expression = "'Main: v' + FWVersion + Convert(13, System.Char) + Convert(10, System.Char) + IIf(PDDStatus = 2, 'PDD: v' + FWVersionPDD, '---')"
            ' The smallest child MeaID, which is the newest SAW measure of this reader, or 0 when
            ' it has none.
            Me.IDLastMeaSAWColumn.Expression = "ISNULL(MIN(Child(HTR_HTR_SAW_MEASURES).MeaID), 0)"
            ' For SNMain 1234, IDLastMeaSAW -57 and NbSAWMeasShown null, this gives "SN_HTR = 1234
            ' AND MeaID <= -47", which keeps IDs -47 down to -57. With no measures, IDLastMeaSAW
            ' is 0 and the bound becomes 10.
            Me.SAWChartFilterColumn.Expression = "'SN_HTR = ' + CONVERT(SNMain, System.String) + ' AND MeaID <= ' + CONVERT(IDLastMeaSAW + ISNULL(NbSAWMeasShown, 10), System.String)"
            ' "AVAILABLE" when the state is 'DISCONNECTED', and "NOT AVAILABLE" for every other
            ' state.
            Me.HTRAvailableColumn.Expression = "IIf(SocketClientConnectState='DISCONNECTED','','NOT ') + 'AVAILABLE'"
            ' Same rule as IDLastMeaSAW, over the PDD measures of this reader.
            Me.IDLastMeaPDDColumn.Expression = "ISNULL(MIN(Child(HTR_HTR_PDD_MEASURES).MeaID), 0)"
            ' Built like SAWChartFilter, but from IDLastMeaPDD. It uses the same NbSAWMeasShown
            ' count, with 10 when that count is null.
            Me.PDDChartFilterColumn.Expression = "'SN_HTR = ' + CONVERT(SNMain, System.String) + ' AND MeaID <= ' + CONVERT(IDLastMeaPDD + ISNULL(NbSAWMeasShown, 10), System.String)"
        End Sub

        ''' <summary>
        ''' Each row of this table is an HTRRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New HTRRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(HTRRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then HTRRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HTRRowChanged(Me, New HTRRowChangeEvent(CType(e.Row, HTRRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the change. For AddInitHTR, that means the reader is not
        ''' added.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HTRRowChanging(Me, New HTRRowChangeEvent(CType(e.Row, HTRRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HTRRowDeleted(Me, New HTRRowChangeEvent(CType(e.Row, HTRRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HTRRowDeleting(Me, New HTRRowChangeEvent(CType(e.Row, HTRRow), e.Action))
        End Sub

        ''' <summary>
        ''' Adds the row of a reader met on the network. A reader seen for the first time also gets
        ''' its default SAW places and groups.
        ''' </summary>
        Public Sub AddInitHTR(ByVal dtrHTR_ As HTRRow)
            ' The row must be detached and in an HTR table that belongs to a DS_GUI_SWG. Rows.Add
            ' throws for a row already in a table, before any of the setup below.
            Me.Rows.Add(dtrHTR_)
            ' Me.DataSet is Nothing for a table outside any DataSet, and the next line then throws
            ' a NullReferenceException.
            Dim dts As DS_GUI_SWG = CType(Me.DataSet, DS_GUI_SWG)
            ' The reader gets its default places only when HTR_SAW has no row for its SNMain, so
            ' adding a known reader again keeps its existing places. SNMain must be set already,
            ' or SAWFilter throws.
            If dts.HTR_SAW.Select(dtrHTR_.SAWFilter).Length = 0 Then dts.ReInitHTR(dtrHTR_.SNMain)
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class SAW_SENSORDataTable
        Inherits Global.System.Data.TypedTableBase(Of SAW_SENSORRow)

        Private columnProductID As DataColumn
        Private columnSerialNumber As DataColumn
        Private columnXMLFilePath As DataColumn
        Private columnRsn0f0 As DataColumn
        Private columnRsn0CTF1 As DataColumn
        Private columnRsn0CTF2 As DataColumn
        Private columnRsn1f0 As DataColumn
        Private columnRsn1CTF1 As DataColumn
        Private columnRsn1CTF2 As DataColumn

        Public Event SAW_SENSORRowChanging As SAW_SENSORRowChangeEventHandler
        Public Event SAW_SENSORRowChanged As SAW_SENSORRowChangeEventHandler
        Public Event SAW_SENSORRowDeleting As SAW_SENSORRowChangeEventHandler
        Public Event SAW_SENSORRowDeleted As SAW_SENSORRowChangeEventHandler

        Public Sub New()
            Me.TableName = "SAW_SENSOR"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property ProductIDColumn() As DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property

        Public Function NewSAW_SENSORRow() As SAW_SENSORRow
            Return CType(Me.NewRow, SAW_SENSORRow)
        End Function

        Public Sub AddSAW_SENSORRow(ByVal row As SAW_SENSORRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As SAW_SENSORDataTable = CType(MyBase.Clone, SAW_SENSORDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SAW_SENSORDataTable()
        End Function

        Friend Sub InitVars()
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnSerialNumber = MyBase.Columns("SerialNumber")
            Me.columnXMLFilePath = MyBase.Columns("XMLFilePath")
            Me.columnRsn0f0 = MyBase.Columns("Rsn0f0")
            Me.columnRsn0CTF1 = MyBase.Columns("Rsn0CTF1")
            Me.columnRsn0CTF2 = MyBase.Columns("Rsn0CTF2")
            Me.columnRsn1f0 = MyBase.Columns("Rsn1f0")
            Me.columnRsn1CTF1 = MyBase.Columns("Rsn1CTF1")
            Me.columnRsn1CTF2 = MyBase.Columns("Rsn1CTF2")
        End Sub

        Private Sub InitClass()
            Me.columnProductID = DS_GUI_SWG.NewColumn(Me, "ProductID", GetType(Short))
            Me.columnSerialNumber = DS_GUI_SWG.NewColumn(Me, "SerialNumber", GetType(String))
            Me.columnXMLFilePath = DS_GUI_SWG.NewColumn(Me, "XMLFilePath", GetType(String))
            Me.columnRsn0f0 = DS_GUI_SWG.NewColumn(Me, "Rsn0f0", GetType(Double))
            Me.columnRsn0CTF1 = DS_GUI_SWG.NewColumn(Me, "Rsn0CTF1", GetType(Double))
            Me.columnRsn0CTF2 = DS_GUI_SWG.NewColumn(Me, "Rsn0CTF2", GetType(Double))
            Me.columnRsn1f0 = DS_GUI_SWG.NewColumn(Me, "Rsn1f0", GetType(Double))
            Me.columnRsn1CTF1 = DS_GUI_SWG.NewColumn(Me, "Rsn1CTF1", GetType(Double))
            Me.columnRsn1CTF2 = DS_GUI_SWG.NewColumn(Me, "Rsn1CTF2", GetType(Double))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SAW_SENSORRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(SAW_SENSORRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SAW_SENSORRowChanged(Me, New SAW_SENSORRowChangeEvent(CType(e.Row, SAW_SENSORRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SAW_SENSORRowChanging(Me, New SAW_SENSORRowChangeEvent(CType(e.Row, SAW_SENSORRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SAW_SENSORRowDeleted(Me, New SAW_SENSORRowChangeEvent(CType(e.Row, SAW_SENSORRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SAW_SENSORRowDeleting(Me, New SAW_SENSORRowChangeEvent(CType(e.Row, SAW_SENSORRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class PDD_CHANNELDataTable
        Inherits Global.System.Data.TypedTableBase(Of PDD_CHANNELRow)

        ''' <summary>
        ''' ChnID is the channel number, counted from 0, and ChnName its label from PDD_CHANNELS.
        ''' </summary>
        Private columnChnID As DataColumn
        Private columnChnName As DataColumn

        Public Event PDD_CHANNELRowChanging As PDD_CHANNELRowChangeEventHandler
        Public Event PDD_CHANNELRowChanged As PDD_CHANNELRowChangeEventHandler
        Public Event PDD_CHANNELRowDeleting As PDD_CHANNELRowChangeEventHandler
        Public Event PDD_CHANNELRowDeleted As PDD_CHANNELRowChangeEventHandler

        ''' <summary>
        ''' Builds the table. AutoFill fills it.
        ''' </summary>
        Public Sub New()
            Me.TableName = "PDD_CHANNEL"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' A clone has no channels until it is filled again.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PDD_CHANNELDataTable = CType(MyBase.Clone, PDD_CHANNELDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PDD_CHANNELDataTable()
        End Function

        ''' <summary>
        ''' Binds both fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnChnID = MyBase.Columns("ChnID")
            Me.columnChnName = MyBase.Columns("ChnName")
        End Sub

        ''' <summary>
        ''' ChnID is a Byte key with no auto-numbering. PDD_LASTMEASURE.Autofill numbers channels
        ''' the same way, 0 up to PDD_CHANNELS.Length - 1.
        ''' </summary>
        Private Sub InitClass()
            Me.columnChnID = DS_GUI_SWG.NewColumn(Me, "ChnID", GetType(Byte))
            Me.columnChnName = DS_GUI_SWG.NewColumn(Me, "ChnName", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnChnID}, True))
            Me.columnChnID.AllowDBNull = False
            Me.columnChnID.Unique = True
        End Sub

        ''' <summary>
        ''' Each row of this table is a PDD_CHANNELRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PDD_CHANNELRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PDD_CHANNELRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then PDD_CHANNELRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PDD_CHANNELRowChanged(Me, New PDD_CHANNELRowChangeEvent(CType(e.Row, PDD_CHANNELRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels that channel's load.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PDD_CHANNELRowChanging(Me, New PDD_CHANNELRowChangeEvent(CType(e.Row, PDD_CHANNELRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PDD_CHANNELRowDeleted(Me, New PDD_CHANNELRowChangeEvent(CType(e.Row, PDD_CHANNELRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PDD_CHANNELRowDeleting(Me, New PDD_CHANNELRowChangeEvent(CType(e.Row, PDD_CHANNELRow), e.Action))
        End Sub

        ''' <summary>Fills the PDD channels, numbered and named as PDD_CHANNELS.</summary>
        Public Sub AutoFill()
            Try
                ' A channel's position in PDD_CHANNELS becomes its ChnID, so index 0 gets ID 0. A
                ' second fill renames the channels by position, and an array longer than 256
                ' entries overflows CByte.
                For i As Integer = 0 To PDD_CHANNELS.Length - 1
                    DS_GUI_SWG.LoadRows(Me, {CByte(i), PDD_CHANNELS(i)})
                Next
            Catch ex As Exception
                ' The failure is reported and not rethrown. The channels loaded before it remain.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Partial Public Class PDD_INSTALLDataTable
        Inherits Global.System.Data.TypedTableBase(Of PDD_INSTALLRow)

        ''' <summary>
        ''' One row per reader, probe ID and channel. Calibrated is copied from the parent row once
        ''' the expression is set.
        ''' </summary>
        Private columnSN_HTR As DataColumn
        Private columnID As DataColumn
        Private columnChannelID As DataColumn
        Private columnAntPair As DataColumn
        Private columnFrequency As DataColumn
        Private columnOffset As DataColumn
        Private columnBaseLevel As DataColumn
        Private columnRefLevel As DataColumn
        Private columnCalibrated As DataColumn

        Public Event PDD_INSTALLRowChanging As PDD_INSTALLRowChangeEventHandler
        Public Event PDD_INSTALLRowChanged As PDD_INSTALLRowChangeEventHandler
        Public Event PDD_INSTALLRowDeleting As PDD_INSTALLRowChangeEventHandler
        Public Event PDD_INSTALLRowDeleted As PDD_INSTALLRowChangeEventHandler

        ''' <summary>
        ''' Without expressions, Calibrated stays null.
        ''' </summary>
        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>
        ''' With True, the Parent expression is set before EndInit. It can only be worked out once
        ''' the table has its parent relation in the DataSet.
        ''' </summary>
        Public Sub New(ByVal initExpressions As Boolean)
            Me.TableName = "PDD_INSTALL"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then Me.InitExpressions
            Me.EndInit
        End Sub

        ''' <summary>
        ''' Copies table settings only. InitVars binds the nine columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property SN_HTRColumn() As DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property

        Public ReadOnly Property IDColumn() As DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        Public ReadOnly Property CalibratedColumn() As DataColumn
            Get
                Return Me.columnCalibrated
            End Get
        End Property

        Public Function NewPDD_INSTALLRow() As PDD_INSTALLRow
            Return CType(Me.NewRow, PDD_INSTALLRow)
        End Function

        Public Sub AddPDD_INSTALLRow(ByVal row As PDD_INSTALLRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The key values go in key order: SN_HTR, then ID, then ChannelID. Gives Nothing when that
        ''' combination is absent.
        ''' </summary>
        Public Function FindBySN_HTRIDChannelID(ByVal SN_HTR As Integer, ByVal ID As Byte, ByVal ChannelID As Byte) As PDD_INSTALLRow
            Return CType(Me.Rows.Find(New Object() {SN_HTR, ID, ChannelID}), PDD_INSTALLRow)
        End Function

        ''' <summary>
        ''' The clone keeps the three-column key on its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PDD_INSTALLDataTable = CType(MyBase.Clone, PDD_INSTALLDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PDD_INSTALLDataTable()
        End Function

        ''' <summary>
        ''' Binds all nine fields by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnID = MyBase.Columns("ID")
            Me.columnChannelID = MyBase.Columns("ChannelID")
            Me.columnAntPair = MyBase.Columns("AntPair")
            Me.columnFrequency = MyBase.Columns("Frequency")
            Me.columnOffset = MyBase.Columns("Offset")
            Me.columnBaseLevel = MyBase.Columns("BaseLevel")
            Me.columnRefLevel = MyBase.Columns("RefLevel")
            Me.columnCalibrated = MyBase.Columns("Calibrated")
        End Sub

        ''' <summary>
        ''' BaseLevel and RefLevel are Doubles, Frequency a Single and Offset an Integer. None of
        ''' them has a default.
        ''' </summary>
        Private Sub InitClass()
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnID = DS_GUI_SWG.NewColumn(Me, "ID", GetType(Byte))
            Me.columnChannelID = DS_GUI_SWG.NewColumn(Me, "ChannelID", GetType(Byte))
            Me.columnAntPair = DS_GUI_SWG.NewColumn(Me, "AntPair", GetType(Byte))
            Me.columnFrequency = DS_GUI_SWG.NewColumn(Me, "Frequency", GetType(Single))
            Me.columnOffset = DS_GUI_SWG.NewColumn(Me, "Offset", GetType(Integer))
            Me.columnBaseLevel = DS_GUI_SWG.NewColumn(Me, "BaseLevel", GetType(Double))
            Me.columnRefLevel = DS_GUI_SWG.NewColumn(Me, "RefLevel", GetType(Double))
            Me.columnCalibrated = DS_GUI_SWG.NewColumn(Me, "Calibrated", GetType(Boolean))
            ' The three-part key allows one row per reader, probe and channel. The declared order
            ' here is the order FindBySN_HTRIDChannelID must follow.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSN_HTR, Me.columnID, Me.columnChannelID}, True))
            Me.columnSN_HTR.AllowDBNull = False
            Me.columnID.AllowDBNull = False
            Me.columnChannelID.AllowDBNull = False
            ' Calibrated is read-only because it only mirrors the parent row.
            Me.columnCalibrated.ReadOnly = True
        End Sub

        Private Sub InitExpressions()
            ' "Parent" with no relation name needs a single parent relation on this table. A row
            ' with no parent gets null.
            Me.CalibratedColumn.Expression = "Parent.Calibrated"
        End Sub

        ''' <summary>
        ''' Each row of this table is a PDD_INSTALLRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PDD_INSTALLRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PDD_INSTALLRow)
        End Function

        ''' <summary>
        ''' Base handlers first, then PDD_INSTALLRowChanged.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PDD_INSTALLRowChanged(Me, New PDD_INSTALLRowChangeEvent(CType(e.Row, PDD_INSTALLRow), e.Action))
        End Sub

        ''' <summary>
        ''' A throwing handler cancels the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PDD_INSTALLRowChanging(Me, New PDD_INSTALLRowChangeEvent(CType(e.Row, PDD_INSTALLRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row has already been deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PDD_INSTALLRowDeleted(Me, New PDD_INSTALLRowChangeEvent(CType(e.Row, PDD_INSTALLRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is still readable here.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PDD_INSTALLRowDeleting(Me, New PDD_INSTALLRowChangeEvent(CType(e.Row, PDD_INSTALLRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class USERRow
        Inherits DataRow

        ''' <summary>
        ''' Rows of USER offer no typed properties, so ID_USER is read through the indexer.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GROUP_PARAM_TYPERow
        Inherits DataRow

        ''' <summary>
        ''' Rows of GROUP_PARAM_TYPE offer no typed properties; GPT_ID and GPT_Name are read through
        ''' the indexer.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GROUPTYPERow
        Inherits DataRow

        ''' <summary>
        ''' Rows of GROUPTYPE offer no typed properties either.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SAW_TYPERow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' The cast throws an InvalidCastException when the column is null, so a type loaded
        ''' without a name cannot be read through this property.
        ''' </summary>
        Public Property ProductString() As String
            Get
                Return CType(Me("ProductString"), String)
            End Get
            Set
                Me("ProductString") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ANTENNAPAIRRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' The cast throws when AntPair is null.
        ''' </summary>
        Public Property AntPair() As Byte
            Get
                Return CType(Me("AntPair"), Byte)
            End Get
            Set
                Me("AntPair") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SAW_DIAG_RESULTRow
        Inherits DataRow

        ''' <summary>
        ''' Rows of SAW_DIAG_RESULT offer no typed properties.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PDD_PROBERow
        Inherits DataRow

        ''' <summary>
        ''' Holds an object the caller attaches to the row. It is not a column, so it does not take
        ''' part in row versions, RejectChanges or XML output, and a copy of the row starts with
        ''' Nothing.
        ''' </summary>
        Private _BindObject As Object

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' The ID and SN_HTR key columns refuse null once the row is in the table, so these getters
        ''' only throw on a detached row where they were never set.
        ''' </summary>
        Public Property ID() As Byte
            Get
                Return CType(Me("ID"), Byte)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        Public Property SN_HTR() As Integer
            Get
                Return CType(Me("SN_HTR"), Integer)
            End Get
            Set
                Me("SN_HTR") = value
            End Set
        End Property

        Public Property AntPair() As Byte
            Get
                Return CType(Me("AntPair"), Byte)
            End Get
            Set
                Me("AntPair") = value
            End Set
        End Property

        ''' <summary>
        ''' Configured and Enabled default to False and so can be read on any new row.
        ''' </summary>
        Public Property Configured() As Boolean
            Get
                Return CType(Me("Configured"), Boolean)
            End Get
            Set
                Me("Configured") = value
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return CType(Me("Enabled"), Boolean)
            End Get
            Set
                Me("Enabled") = value
            End Set
        End Property

        ''' <summary>
        ''' The ID of this probe's ratio alarm row in GROUP_PARAM. It has no default, so reading it
        ''' throws until it is set.
        ''' </summary>
        Public Property AlarmRatio() As Integer
            Get
                Return CType(Me("AlarmRatio"), Integer)
            End Get
            Set
                Me("AlarmRatio") = value
            End Set
        End Property

        ''' <summary>
        ''' The ID of this probe's EPPC alarm row in GROUP_PARAM. Like AlarmRatio, it throws while
        ''' null.
        ''' </summary>
        Public Property AlarmEPPC() As Integer
            Get
                Return CType(Me("AlarmEPPC"), Integer)
            End Get
            Set
                Me("AlarmEPPC") = value
            End Set
        End Property

        <Global.System.ComponentModel.Description("Get or set the object binded to this row.")>
        Public Property BindObject() As Object
            Get
                Return Me._BindObject
            End Get
            Set
                Me._BindObject = value
            End Set
        End Property

        <Global.System.ComponentModel.Description("Get a filter for the alarm settings of this probe.")>
        Public ReadOnly Property AlarmFilter() As String
            Get
                ' Formats both alarm IDs into a filter for GROUP_PARAM: AlarmRatio -3 and
                ' AlarmEPPC -4 give " ID in(-3, -4) ". If either ID is null, the property throws
                ' before any filtering.
                Return String.Format(" ID in({0}, {1}) ", Me.AlarmRatio, Me.AlarmEPPC)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get the sort order that lists the ratio alarm before the EPPC alarm.")>
        Public ReadOnly Property AlarmOrder() As String
            Get
                ' GROUP_PARAM IDs count down from -1 and the ratio alarm is added first, so it has the
                ' higher ID.
                Return " ID desc "
            End Get
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GROUP_PARAMRow
        Inherits DataRow

        ''' <summary>
        ''' The indexer reads and the property setters below go through the normal row change path,
        ''' so each assignment raises the table's change events.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' The key column, numbered -1, -2 and so on for rows added without an ID.
        ''' </summary>
        Public Property ID() As Integer
            Get
                Return CType(Me("ID"), Integer)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        ''' <summary>
        ''' 0 marks an overheating alarm and 1 a deviation alarm. There is no default, so the getter
        ''' throws until the kind is set.
        ''' </summary>
        Public Property GPT_ID() As Integer
            Get
                Return CType(Me("GPT_ID"), Integer)
            End Get
            Set
                Me("GPT_ID") = value
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return CType(Me("Enabled"), Boolean)
            End Get
            Set
                Me("Enabled") = value
            End Set
        End Property

        Public Property RelayEnabled() As Boolean
            Get
                Return CType(Me("RelayEnabled"), Boolean)
            End Get
            Set
                Me("RelayEnabled") = value
            End Set
        End Property

        ''' <summary>
        ''' A temperature for GPT_ID 0 and a temperature difference for GPT_ID 1. UpdateTempUnit
        ''' converts it along with Alert.
        ''' </summary>
        Public Property Warn() As Double
            Get
                Return CType(Me("Warn"), Double)
            End Get
            Set
                Me("Warn") = value
            End Set
        End Property

        Public Property Alert() As Double
            Get
                Return CType(Me("Alert"), Double)
            End Get
            Set
                Me("Alert") = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to 0.
        ''' </summary>
        Public Property Dur() As Integer
            Get
                Return CType(Me("Dur"), Integer)
            End Get
            Set
                Me("Dur") = value
            End Set
        End Property

        ''' <summary>
        ''' Converts the thresholds of this alarm from one temperature unit to another. Overheating
        ''' thresholds (GPT_ID 0) are temperatures; deviation thresholds (GPT_ID 1) are differences,
        ''' converted without the offset.
        ''' </summary>
        Public Sub UpdateTempUnit(ByVal enmTempUnit_ As Core.TemperatureUnitManager.TypeTempUnit, ByVal enmTempUnitToSet_ As Core.TemperatureUnitManager.TypeTempUnit)
            Try
                ' Same units: nothing is converted or changed, so the row is not marked modified.
                If enmTempUnit_ = enmTempUnitToSet_ Then Return
                ' Only GPT_ID 1 converts without the offset. Every other kind, including one added
                ' later, is treated as an absolute temperature.
                Dim isDelta As Boolean = (Me.GPT_ID = 1)
                ' Each assignment is a separate change with its own events. If the Alert line then
                ' fails, Warn keeps its converted value.
                Me.Warn = ConvertTemp(Me.Warn, enmTempUnit_, enmTempUnitToSet_, isDelta)
                Me.Alert = ConvertTemp(Me.Alert, enmTempUnit_, enmTempUnitToSet_, isDelta)
            Catch ex As Exception
                ' The error is reported and not rethrown, so a caller cannot tell that a row was
                ' left half converted.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

        Protected Shared Function ConvertTemp(ByVal value_ As Double, ByVal from_ As Core.TemperatureUnitManager.TypeTempUnit, ByVal to_ As Core.TemperatureUnitManager.TypeTempUnit, ByVal isDelta_ As Boolean) As Double
            ' A difference between two temperatures is shifted by neither 32 nor 273.15, so the
            ' offset factor is 0 for deltas and 1 otherwise.
            Dim offset As Double = If(isDelta_, 0, 1)
            Dim celsius As Double = value_
            ' Goes through Celsius. A unit other than Fahrenheit or K matches no Case and is taken
            ' as Celsius, on this side and on the output side.
            Select Case from_
                ' 50 °F gives (50 - 32) * 5 / 9 = 10 °C. As a delta, 18 °F gives 18 * 5 / 9 = 10
                ' °C.
                Case Core.TemperatureUnitManager.TypeTempUnit.Fahrenheit : celsius = (value_ - 32 * offset) * 5 / 9
                ' 300 K gives 26.85 °C. As a delta, 5 K stays 5.
                Case Core.TemperatureUnitManager.TypeTempUnit.K : celsius = value_ - 273.15 * offset
            End Select
            Select Case to_
                ' 20 °C gives 20 * 9 / 5 + 32 = 68 °F. As a delta, 10 °C gives 18 °F.
                Case Core.TemperatureUnitManager.TypeTempUnit.Fahrenheit : Return celsius * 9 / 5 + 32 * offset
                ' 26.85 °C gives 300 K. Round trips through Double may differ from the start value
                ' in the last digits.
                Case Core.TemperatureUnitManager.TypeTempUnit.K : Return celsius + 273.15 * offset
            End Select
            ' Reached for a Celsius target, or any target unit with no Case of its own.
            Return celsius
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PDD_MEASURESRow
        Inherits DataRow

        ''' <summary>
        ''' Typed access to one PDD measure.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Usually negative and counting down from -1, so a smaller value is a newer measure.
        ''' </summary>
        Public Property MeaID() As Integer
            Get
                Return CType(Me("MeaID"), Integer)
            End Get
            Set
                Me("MeaID") = value
            End Set
        End Property

        Public Property SN_HTR() As Integer
            Get
                Return CType(Me("SN_HTR"), Integer)
            End Get
            Set
                Me("SN_HTR") = value
            End Set
        End Property

        Public Property AntPair() As Byte
            Get
                Return CType(Me("AntPair"), Byte)
            End Get
            Set
                Me("AntPair") = value
            End Set
        End Property

        Public Property ChannelID() As Byte
            Get
                Return CType(Me("ChannelID"), Byte)
            End Get
            Set
                Me("ChannelID") = value
            End Set
        End Property

        ''' <summary>
        ''' RSSI, EPPC, Quality and DateArrival have no default, and their getters throw while the
        ''' column is null.
        ''' </summary>
        Public Property RSSI() As Double
            Get
                Return CType(Me("RSSI"), Double)
            End Get
            Set
                Me("RSSI") = value
            End Set
        End Property

        Public Property EPPC() As Double
            Get
                Return CType(Me("EPPC"), Double)
            End Get
            Set
                Me("EPPC") = value
            End Set
        End Property

        Public Property Quality() As Integer
            Get
                Return CType(Me("Quality"), Integer)
            End Get
            Set
                Me("Quality") = value
            End Set
        End Property

        Public Property DateArrival() As Date
            Get
                Return CType(Me("DateArrival"), Date)
            End Get
            Set
                Me("DateArrival") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PDD_COMMITRow
        Inherits DataRow

        ''' <summary>
        ''' Caller-owned object, not a column, so row copies, XML output and RejectChanges leave it
        ''' out.
        ''' </summary>
        Private _BindObject As Object

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' The ID and SN_HTR key columns refuse null once the row is in the table.
        ''' </summary>
        Public Property ID() As Byte
            Get
                Return CType(Me("ID"), Byte)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        Public Property SN_HTR() As Integer
            Get
                Return CType(Me("SN_HTR"), Integer)
            End Get
            Set
                Me("SN_HTR") = value
            End Set
        End Property

        ''' <summary>
        ''' Base and Ref default to False, and setting both makes Calibrated True once the
        ''' expressions are set.
        ''' </summary>
        Public Property Base() As Boolean
            Get
                Return CType(Me("Base"), Boolean)
            End Get
            Set
                Me("Base") = value
            End Set
        End Property

        Public Property Ref() As Boolean
            Get
                Return CType(Me("Ref"), Boolean)
            End Get
            Set
                Me("Ref") = value
            End Set
        End Property

        ''' <summary>
        ''' Read-only because the column is computed from Base and Ref. On a table built without
        ''' expressions the column is null and this cast throws.
        ''' </summary>
        Public ReadOnly Property Calibrated() As Boolean
            Get
                Return CType(Me("Calibrated"), Boolean)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get or set the object binded to this row.")>
        Public Property BindObject() As Object
            Get
                Return Me._BindObject
            End Get
            Set
                Me._BindObject = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class ENV_MEASURESRow
        Inherits DataRow

        ''' <summary>
        ''' Typed access to one set of readings. Use the Is...Null checks first, because the getters
        ''' throw on null.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Throws when Temp is null; check IsTempNull first.
        ''' </summary>
        Public Property Temp() As Single
            Get
                Return CType(Me("Temp"), Single)
            End Get
            Set
                Me("Temp") = value
            End Set
        End Property

        Public Property Hum() As Single
            Get
                Return CType(Me("Hum"), Single)
            End Get
            Set
                Me("Hum") = value
            End Set
        End Property

        Public Property Dew() As Single
            Get
                Return CType(Me("Dew"), Single)
            End Get
            Set
                Me("Dew") = value
            End Set
        End Property

        ''' <summary>
        ''' IsNull reads the current version, so it cannot be called on a deleted row.
        ''' </summary>
        Public Function IsTempNull() As Boolean
            Return Me.IsNull("Temp")
        End Function

        Public Function IsHumNull() As Boolean
            Return Me.IsNull("Hum")
        End Function

        Public Function IsDewNull() As Boolean
            Return Me.IsNull("Dew")
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SAW_MEASURESRow
        Inherits DataRow

        ''' <summary>
        ''' Typed access to one SAW measure.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' A smaller MeaID is a newer measure when the auto-number assigned it.
        ''' </summary>
        Public Property MeaID() As Integer
            Get
                Return CType(Me("MeaID"), Integer)
            End Get
            Set
                Me("MeaID") = value
            End Set
        End Property

        Public Property SN_HTR() As Integer
            Get
                Return CType(Me("SN_HTR"), Integer)
            End Get
            Set
                Me("SN_HTR") = value
            End Set
        End Property

        ''' <summary>
        ''' A null ID_SAW makes this getter throw, which IdLastMeasure turns into 0.
        ''' </summary>
        Public Property ID_SAW() As Byte
            Get
                Return CType(Me("ID_SAW"), Byte)
            End Get
            Set
                Me("ID_SAW") = value
            End Set
        End Property

        Public Property TypeMeasure() As String
            Get
                Return CType(Me("TypeMeasure"), String)
            End Get
            Set
                Me("TypeMeasure") = value
            End Set
        End Property

        Public Property ValueMeasure() As Single
            Get
                Return CType(Me("ValueMeasure"), Single)
            End Get
            Set
                Me("ValueMeasure") = value
            End Set
        End Property

        ''' <summary>
        ''' Date_Time has no default. SetDate_TimeNull below is the way to clear it, since a Date
        ''' property cannot take Nothing as null.
        ''' </summary>
        Public Property Date_Time() As Date
            Get
                Return CType(Me("Date_Time"), Date)
            End Get
            Set
                Me("Date_Time") = value
            End Set
        End Property

        ''' <summary>
        ''' A Byte, so scores run from 0 to 255.
        ''' </summary>
        Public Property Score() As Byte
            Get
                Return CType(Me("Score"), Byte)
            End Get
            Set
                Me("Score") = value
            End Set
        End Property

        Public Property Rssi() As String
            Get
                Return CType(Me("Rssi"), String)
            End Get
            Set
                Me("Rssi") = value
            End Set
        End Property

        ''' <summary>
        ''' Stores DBNull, after which the Date_Time getter throws until a date is set again.
        ''' </summary>
        Public Sub SetDate_TimeNull()
            Me("Date_Time") = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class HTR_TYPERow
        Inherits DataRow

        ''' <summary>
        ''' Typed access to a reader type's limits. Rows loaded by AutoFill leave these limits null,
        ''' so their getters throw.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Set by AutoFill to 2 or 6 for the types it loads.
        ''' </summary>
        Public Property NbAnt() As Byte
            Get
                Return CType(Me("NbAnt"), Byte)
            End Get
            Set
                Me("NbAnt") = value
            End Set
        End Property

        ''' <summary>
        ''' FreqStart and FreqStop are UInteger, so they cannot hold a negative value.
        ''' </summary>
        Public Property FreqStart() As UInteger
            Get
                Return CType(Me("FreqStart"), UInteger)
            End Get
            Set
                Me("FreqStart") = value
            End Set
        End Property

        Public Property FreqStop() As UInteger
            Get
                Return CType(Me("FreqStop"), UInteger)
            End Get
            Set
                Me("FreqStop") = value
            End Set
        End Property

        ''' <summary>
        ''' PowerMin and PowerMax are Single. Both are null for the types AutoFill loads.
        ''' </summary>
        Public Property PowerMin() As Single
            Get
                Return CType(Me("PowerMin"), Single)
            End Get
            Set
                Me("PowerMin") = value
            End Set
        End Property

        Public Property PowerMax() As Single
            Get
                Return CType(Me("PowerMax"), Single)
            End Get
            Set
                Me("PowerMax") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PDD_LASTMEASURERow
        Inherits DataRow

        ''' <summary>
        ''' Rows of PDD_LASTMEASURE offer no typed properties; their values are read through the
        ''' indexer.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class HTRRow
        Inherits DataRow

        ''' <summary>
        ''' Caller-owned object, kept outside the row's columns and versions.
        ''' </summary>
        Private _BindObject As Object

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Most getters here cast straight from the column, so each throws an InvalidCastException
        ''' while its value is null.
        ''' </summary>
        Public Property BoardID() As Integer
            Get
                Return CType(Me("BoardID"), Integer)
            End Get
            Set
                Me("BoardID") = value
            End Set
        End Property

        Public Property TransceiverName() As String
            Get
                Return CType(Me("TransceiverName"), String)
            End Get
            Set
                Me("TransceiverName") = value
            End Set
        End Property

        Public Property SNMain10Chars() As String
            Get
                Return CType(Me("SNMain10Chars"), String)
            End Get
            Set
                Me("SNMain10Chars") = value
            End Set
        End Property

        Public Property SNPDD10Chars() As String
            Get
                Return CType(Me("SNPDD10Chars"), String)
            End Get
            Set
                Me("SNPDD10Chars") = value
            End Set
        End Property

        ''' <summary>
        ''' SNMain is the value that SAWFilter and the chart filters use to find this reader's rows
        ''' in other tables.
        ''' </summary>
        Public Property SNMain() As Integer
            Get
                Return CType(Me("SNMain"), Integer)
            End Get
            Set
                Me("SNMain") = value
            End Set
        End Property

        Public Property SNPDD() As Integer
            Get
                Return CType(Me("SNPDD"), Integer)
            End Get
            Set
                Me("SNPDD") = value
            End Set
        End Property

        ''' <summary>
        ''' 2 is the only value that the text expressions treat as a present PDD board. The default
        ''' is 0.
        ''' </summary>
        Public Property PDDStatus() As Byte
            Get
                Return CType(Me("PDDStatus"), Byte)
            End Get
            Set
                Me("PDDStatus") = value
            End Set
        End Property

        Public Property FWVersion() As String
            Get
                Return CType(Me("FWVersion"), String)
            End Get
            Set
                Me("FWVersion") = value
            End Set
        End Property

        Public Property FWVersionPDD() As String
            Get
                Return CType(Me("FWVersionPDD"), String)
            End Get
            Set
                Me("FWVersionPDD") = value
            End Set
        End Property

        Public Property IPAddress() As String
            Get
                Return CType(Me("IPAddress"), String)
            End Get
            Set
                Me("IPAddress") = value
            End Set
        End Property

        Public Property IPNetworkMask() As String
            Get
                Return CType(Me("IPNetworkMask"), String)
            End Get
            Set
                Me("IPNetworkMask") = value
            End Set
        End Property

        Public Property IPGateway() As String
            Get
                Return CType(Me("IPGateway"), String)
            End Get
            Set
                Me("IPGateway") = value
            End Set
        End Property

        Public Property FireflyDialogPort() As Integer
            Get
                Return CType(Me("FireflyDialogPort"), Integer)
            End Get
            Set
                Me("FireflyDialogPort") = value
            End Set
        End Property

        Public Property ModbusNetworkAddress() As Integer
            Get
                Return CType(Me("ModbusNetworkAddress"), Integer)
            End Get
            Set
                Me("ModbusNetworkAddress") = value
            End Set
        End Property

        Public Property ModbusNetworkBaudrate() As String
            Get
                Return CType(Me("ModbusNetworkBaudrate"), String)
            End Get
            Set
                Me("ModbusNetworkBaudrate") = value
            End Set
        End Property

        Public Property ModbusNetworkParity() As String
            Get
                Return CType(Me("ModbusNetworkParity"), String)
            End Get
            Set
                Me("ModbusNetworkParity") = value
            End Set
        End Property

        Public Property StopBit() As Byte
            Get
                Return CType(Me("StopBit"), Byte)
            End Get
            Set
                Me("StopBit") = value
            End Set
        End Property

        ''' <summary>
        ''' The text expressions compare this with 'DISCONNECTED'.
        ''' </summary>
        Public Property SocketClientConnectState() As String
            Get
                Return CType(Me("SocketClientConnectState"), String)
            End Get
            Set
                Me("SocketClientConnectState") = value
            End Set
        End Property

        ''' <summary>
        ''' The text expressions compare this with 'MEASURE'.
        ''' </summary>
        Public Property HTRMode() As String
            Get
                Return CType(Me("HTRMode"), String)
            End Get
            Set
                Me("HTRMode") = value
            End Set
        End Property

        Public Property SAWCommissioned() As Boolean
            Get
                Return CType(Me("SAWCommissioned"), Boolean)
            End Get
            Set
                Me("SAWCommissioned") = value
            End Set
        End Property

        Public Property SDCardStatus() As String
            Get
                Return CType(Me("SDCardStatus"), String)
            End Get
            Set
                Me("SDCardStatus") = value
            End Set
        End Property

        Public Property SDCardTotal() As Integer
            Get
                Return CType(Me("SDCardTotal"), Integer)
            End Get
            Set
                Me("SDCardTotal") = value
            End Set
        End Property

        Public Property SDCardFree() As Integer
            Get
                Return CType(Me("SDCardFree"), Integer)
            End Get
            Set
                Me("SDCardFree") = value
            End Set
        End Property

        ''' <summary>
        ''' Computed from HTRMode. It is null, and this getter throws, on a table built without
        ''' expressions.
        ''' </summary>
        Public ReadOnly Property IsMeasuring() As Boolean
            Get
                Return CType(Me("IsMeasuring"), Boolean)
            End Get
        End Property

        ''' <summary>
        ''' A ready filter string for SAW_MEASURES, as the SAWChartFilter expression builds it. It
        ''' needs the expressions to be set.
        ''' </summary>
        Public ReadOnly Property SAWChartFilter() As String
            Get
                Return CType(Me("SAWChartFilter"), String)
            End Get
        End Property

        ''' <summary>
        ''' The same kind of filter, built from the PDD measure IDs.
        ''' </summary>
        Public ReadOnly Property PDDChartFilter() As String
            Get
                Return CType(Me("PDDChartFilter"), String)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get or set the object binded to this row.")>
        Public Property BindObject() As Object
            Get
                Return Me._BindObject
            End Get
            Set
                Me._BindObject = value
            End Set
        End Property

        ''' <summary>
        ''' The picture of the parent reader type, cast to System.Drawing.Image. It throws when the
        ''' parent has no image or holds a value of another type.
        ''' </summary>
        Public ReadOnly Property Image() As Global.System.Drawing.Image
            Get
                Return CType(Me("Image"), Global.System.Drawing.Image)
            End Get
        End Property

        ''' <summary>
        ''' Reads and sets the parent row through the relation named "HTR_TYPE_HTR", which must
        ''' exist in the DataSet or the lookup fails.
        ''' </summary>
        Public Property HTR_TYPERow() As HTR_TYPERow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("HTR_TYPE_HTR")), HTR_TYPERow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("HTR_TYPE_HTR"))
            End Set
        End Property

        <Global.System.ComponentModel.Description("Get a filter that retrieves the rows of this reader.")>
        Public ReadOnly Property SAWFilter() As String
            Get
                ' Built by DS_GUI_SWG.HTRFilter from SNMain alone, so any table with that reader
                ' column can be filtered with it.
                Return DS_GUI_SWG.HTRFilter(Me.SNMain)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get a filter that retrieves the active SAW sensors of this reader.")>
        Public ReadOnly Property ActiveSAWFilter() As String
            Get
                ' Narrows SAWFilter with FMT_ACTIVE_SAW_FILTER, joined by _AND_. ActiveSAWs and
                ' ActiveGroups use it for both HTR_SAW and GROUP.
                Return Me.SAWFilter + _AND_ + FMT_ACTIVE_SAW_FILTER
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get a filter on SAW_SENSOR that leaves out the sensors already active in this reader.")>
        Public ReadOnly Property AvailableSAWFilter() As String
            Get
                Try
                    ' Collects the quoted serial numbers of this reader's active sensors.
                    Dim lstSN As New List(Of String)
                    For Each rowSAW As HTR_SAWRow In Me.ActiveSAWs
                        ' Each single quote is doubled so that it stays inside the literal: a
                        ' serial written B'2 becomes 'B''2'.
                        lstSN.Add("'" + rowSAW.SN_SAW.Replace("'", "''") + "'")
                    Next
                    ' With no active sensor the filter is empty, so every sensor is listed.
                    If lstSN.Count > 0 Then Return _NOT_ + "(SerialNumber" + String.Format(FML_IN, Join(lstSN.ToArray(), ", ")) + ")"
                Catch ex As Exception
                    ' On error the getter falls through to the empty string, which filters nothing
                    ' out.
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return String.Empty
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get the SAW places of this reader, in ID order.")>
        Public ReadOnly Property AllSAWs() As HTR_SAWRow()
            Get
                ' Every place of this reader, as an array sorted by SRT_ID, or an empty array on
                ' error.
                Return Me.SAWRows(Me.SAWFilter)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get the active SAW sensors of this reader, in ID order.")>
        Public ReadOnly Property ActiveSAWs() As HTR_SAWRow()
            Get
                ' Only the active places, with the same ordering and error rule as AllSAWs.
                Return Me.SAWRows(Me.ActiveSAWFilter)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get the groups of this reader, in ID order.")>
        Public ReadOnly Property AllGroups() As GROUPRow()
            Get
                ' GROUP is filtered with the same reader filter as HTR_SAW, so the two tables must
                ' both have the column it names.
                Return Me.GroupRows(Me.SAWFilter)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get the configured groups of this reader, in ID order.")>
        Public ReadOnly Property ActiveGroups() As GROUPRow()
            Get
                ' Applies the active filter to GROUP rather than HTR_SAW, so GROUP must have the
                ' columns that filter tests.
                Return Me.GroupRows(Me.ActiveSAWFilter)
            End Get
        End Property

        <Global.System.ComponentModel.Description("Get the SAW place of this reader that received the latest publication.")>
        Public ReadOnly Property LastUpdatedSAW() As HTR_SAWRow
            Get
                Try
                    ' Rows with no publication date are left out, and the rest are sorted newest
                    ' first. The row at index 0 is therefore the latest publication.
                    Dim rows() As DataRow = CType(Me.Table.DataSet, DS_GUI_SWG).HTR_SAW.Select(Me.SAWFilter + _AND_ + "DateLastPub IS NOT NULL", "DateLastPub desc")
                    ' Gives Nothing when no place of this reader has a publication date.
                    If rows.Length > 0 Then Return CType(rows(0), HTR_SAWRow)
                Catch ex As Exception
                    ErrorManager.ProcessError(ex, "")
                End Try
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' Select returns rows of HTR_SAW's own row type, which is what lets the array be cast to
        ''' HTR_SAWRow(). The table must belong to a DS_GUI_SWG.
        ''' </summary>
        Protected Function SAWRows(ByVal filter_ As String) As HTR_SAWRow()
            Try
                Return CType(CType(Me.Table.DataSet, DS_GUI_SWG).HTR_SAW.Select(filter_, SRT_ID), HTR_SAWRow())
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            ' New HTR_SAWRow(-1) {} is a zero-length array, so callers can loop over the result
            ' without a null check even after an error.
            Return New HTR_SAWRow(-1) {}
        End Function

        ''' <summary>
        ''' Same pattern as SAWRows, applied to the GROUP table.
        ''' </summary>
        Protected Function GroupRows(ByVal filter_ As String) As GROUPRow()
            Try
                Return CType(CType(Me.Table.DataSet, DS_GUI_SWG).GROUP.Select(filter_, SRT_ID), GROUPRow())
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            ' A zero-length array on error, as in SAWRows.
            Return New GROUPRow(-1) {}
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SAW_SENSORRow
        Inherits DataRow

        ''' <summary>
        ''' Typed access to one SAW sensor. The table has no key, so the same serial may appear in
        ''' more than one row.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' Same Short type as SAW_TYPE.ProductID, so it can be passed straight to FindByProductID.
        ''' </summary>
        Public Property ProductID() As Short
            Get
                Return CType(Me("ProductID"), Short)
            End Get
            Set
                Me("ProductID") = value
            End Set
        End Property

        ''' <summary>
        ''' AvailableSAWFilter tests this column against the active serials of a reader.
        ''' </summary>
        Public Property SerialNumber() As String
            Get
                Return CType(Me("SerialNumber"), String)
            End Get
            Set
                Me("SerialNumber") = value
            End Set
        End Property

        Public Property XMLFilePath() As String
            Get
                Return CType(Me("XMLFilePath"), String)
            End Get
            Set
                Me("XMLFilePath") = value
            End Set
        End Property

        ''' <summary>
        ''' The six Rsn values are Doubles with no default, and each getter throws while its value
        ''' is null.
        ''' </summary>
        Public Property Rsn0f0() As Double
            Get
                Return CType(Me("Rsn0f0"), Double)
            End Get
            Set
                Me("Rsn0f0") = value
            End Set
        End Property

        Public Property Rsn0CTF1() As Double
            Get
                Return CType(Me("Rsn0CTF1"), Double)
            End Get
            Set
                Me("Rsn0CTF1") = value
            End Set
        End Property

        Public Property Rsn0CTF2() As Double
            Get
                Return CType(Me("Rsn0CTF2"), Double)
            End Get
            Set
                Me("Rsn0CTF2") = value
            End Set
        End Property

        Public Property Rsn1f0() As Double
            Get
                Return CType(Me("Rsn1f0"), Double)
            End Get
            Set
                Me("Rsn1f0") = value
            End Set
        End Property

        Public Property Rsn1CTF1() As Double
            Get
                Return CType(Me("Rsn1CTF1"), Double)
            End Get
            Set
                Me("Rsn1CTF1") = value
            End Set
        End Property

        Public Property Rsn1CTF2() As Double
            Get
                Return CType(Me("Rsn1CTF2"), Double)
            End Get
            Set
                Me("Rsn1CTF2") = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PDD_CHANNELRow
        Inherits DataRow

        ''' <summary>
        ''' Rows of PDD_CHANNEL offer no typed properties; ChnID and ChnName are read through the
        ''' indexer.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PDD_INSTALLRow
        Inherits DataRow

        ''' <summary>
        ''' Caller-owned object, kept outside the row's columns, versions and XML output.
        ''' </summary>
        Private _BindObject As Object

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' SN_HTR, ID and ChannelID form the key and refuse null once the row is in the table.
        ''' </summary>
        Public Property SN_HTR() As Integer
            Get
                Return CType(Me("SN_HTR"), Integer)
            End Get
            Set
                Me("SN_HTR") = value
            End Set
        End Property

        Public Property ID() As Byte
            Get
                Return CType(Me("ID"), Byte)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        Public Property ChannelID() As Byte
            Get
                Return CType(Me("ChannelID"), Byte)
            End Get
            Set
                Me("ChannelID") = value
            End Set
        End Property

        ''' <summary>
        ''' Frequency, Offset and the two levels have no default, and their getters throw until a
        ''' value is set.
        ''' </summary>
        Public Property Frequency() As Single
            Get
                Return CType(Me("Frequency"), Single)
            End Get
            Set
                Me("Frequency") = value
            End Set
        End Property

        Public Property Offset() As Integer
            Get
                Return CType(Me("Offset"), Integer)
            End Get
            Set
                Me("Offset") = value
            End Set
        End Property

        Public Property BaseLevel() As Double
            Get
                Return CType(Me("BaseLevel"), Double)
            End Get
            Set
                Me("BaseLevel") = value
            End Set
        End Property

        Public Property RefLevel() As Double
            Get
                Return CType(Me("RefLevel"), Double)
            End Get
            Set
                Me("RefLevel") = value
            End Set
        End Property

        <Global.System.ComponentModel.Description("Get or set the object binded to this row.")>
        Public Property BindObject() As Object
            Get
                Return Me._BindObject
            End Get
            Set
                Me._BindObject = value
            End Set
        End Property
    End Class

End Class
