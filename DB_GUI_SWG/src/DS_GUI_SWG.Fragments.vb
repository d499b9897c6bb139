Option Strict Off
Option Explicit On

Imports Core

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet

    Partial Public Class GROUPDataTable

        ''' <summary>
        ''' Typed counterpart of RowChanging for GROUP rows. It carries a GROUPRow and its
        ''' DataRowAction.
        ''' </summary>
        Public Event GROUPRowChanging As GROUPRowChangeEventHandler

        ''' <summary>
        ''' Builds an empty GROUP table. The name is set first, then InitClass creates the columns
        ''' between BeginInit and EndInit, so the column and constraint setup is applied as one
        ''' initialization. ReadXml and lookups by name in the DataSet match this name.
        ''' </summary>
        Public Sub New()
            Me.TableName = "GROUP"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' For a table rebuilt from an existing DataTable. CopyTableSettings takes the settings
        ''' from that table instead of InitClass building the columns here.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' The antenna pair column of GROUP, the one that GROUPRow.AntPair reads and writes.
        ''' </summary>
        Public ReadOnly Property AntPairColumn() As DataColumn
            Get
                Return Me.columnAntPair
            End Get
        End Property

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class GROUPRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' ID of the group, from which InitDefaultName builds the default name. Like the other
        ''' typed getters here, reading a null cell fails with InvalidCastException, because CType
        ''' cannot turn DBNull into Byte.
        ''' </summary>
        Public Property ID() As Byte
            Get
                Return CType(Me("ID"), Byte)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        ''' <summary>
        ''' The SN_HTR value that ties the group to one reader, the same key that the HTR_SAW rows
        ''' of that reader carry.
        ''' </summary>
        Public Property SN_HTR() As Integer
            Get
                Return CType(Me("SN_HTR"), Integer)
            End Get
            Set
                Me("SN_HTR") = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as Boolean. A DBNull cell makes this getter throw, so the value is written before
        ''' it is read.
        ''' </summary>
        Public Property Configured() As Boolean
            Get
                Return CType(Me("Configured"), Boolean)
            End Get
            Set
                Me("Configured") = value
            End Set
        End Property

        ''' <summary>
        ''' The group's display text. InitDefaultName fills it from the ID; any later assignment
        ''' replaces it.
        ''' </summary>
        Public Property Name() As String
            Get
                Return CType(Me("Name"), String)
            End Get
            Set
                Me("Name") = value
            End Set
        End Property

        ''' <summary>
        ''' SENSOR_GROUP_TYPE.HGH_2 states that one antenna pair holds up to 2 groups. This property
        ''' only stores the Byte and does not check that count.
        ''' </summary>
        Public Property AntPair() As Byte
            Get
                Return CType(Me("AntPair"), Byte)
            End Get
            Set
                Me("AntPair") = value
            End Set
        End Property

        ''' <summary>
        ''' Holds SENSOR_GROUP_TYPE marks as a Byte: 0 for NONE, 2 for HGH_2. Callers cast with
        ''' CType(row.GroupType, SENSOR_GROUP_TYPE) to compare.
        ''' </summary>
        Public Property GroupType() As Byte
            Get
                Return CType(Me("GroupType"), Byte)
            End Get
            Set
                Me("GroupType") = value
            End Set
        End Property

        ''' <summary>
        ''' Over and Dev may be null, which IsOverNull and IsDevNull test. Those tests come first,
        ''' because this getter throws on DBNull.
        ''' </summary>
        Public Property Over() As Integer
            Get
                Return CType(Me("Over"), Integer)
            End Get
            Set
                Me("Over") = value
            End Set
        End Property

        Public Property Dev() As Integer
            Get
                Return CType(Me("Dev"), Integer)
            End Get
            Set
                Me("Dev") = value
            End Set
        End Property

        ''' <summary>
        ''' Tests by column name, so it works without a cached column field.
        ''' </summary>
        Public Function IsOverNull() As Boolean
            Return Me.IsNull("Over")
        End Function

        Public Function IsDevNull() As Boolean
            Return Me.IsNull("Dev")
        End Function

        ''' <summary>
        ''' Gives the group its default name, built from its ID (DefaultGroupName).
        ''' </summary>
        Public Sub InitDefaultName()
            ' Assigns through the Name setter. When the row is in its table, this raises the same
            ' change events as any other edit. ID must be set beforehand, since reading a null ID
            ' throws.
            Me.Name = DS_GUI_SWG.DefaultGroupName(Me.ID)
        End Sub
    End Class

    Partial Public Class HTR_SAWDataTable

        ''' <summary>
        ''' HTR_SAW typed events. The four overrides below raise them right after the base handlers
        ''' of RowChanging, RowChanged, RowDeleting and RowDeleted.
        ''' </summary>
        Public Event HTR_SAWRowChanging As HTR_SAWRowChangeEventHandler
        Public Event HTR_SAWRowChanged As HTR_SAWRowChangeEventHandler
        Public Event HTR_SAWRowDeleting As HTR_SAWRowChangeEventHandler
        Public Event HTR_SAWRowDeleted As HTR_SAWRowChangeEventHandler

        ''' <summary>
        ''' Among the methods of this table and row, SetSensor sets Configured True and DefaultInit
        ''' writes False for each new place.
        ''' </summary>
        Public ReadOnly Property ConfiguredColumn() As DataColumn
            Get
                Return Me.columnConfigured
            End Get
        End Property

        Public ReadOnly Property SAWNameColumn() As DataColumn
            Get
                Return Me.columnSAWName
            End Get
        End Property

        ''' <summary>
        ''' SetSensor copies ProductID from the sensor only after finding a SAW_TYPE row with that
        ''' ProductID.
        ''' </summary>
        Public ReadOnly Property ProductIDColumn() As DataColumn
            Get
                Return Me.columnProductID
            End Get
        End Property

        ''' <summary>
        ''' PhaseCode is the last choice in PhaseChosen and the fallback of PhaseToSet.
        ''' ResetInstallDatas sets it to null.
        ''' </summary>
        Public ReadOnly Property PhaseCodeColumn() As DataColumn
            Get
                Return Me.columnPhaseCode
            End Get
        End Property

        ''' <summary>
        ''' PhaseOverride counts only when below 8. Null and 8 or more both mean no phase, matching
        ''' CalcPhaseID.UNKNOWN, and the expressions then fall through to the next source.
        ''' </summary>
        Public ReadOnly Property PhaseOverrideColumn() As DataColumn
            Get
                Return Me.columnPhaseOverride
            End Get
        End Property

        ''' <summary>
        ''' PhaseCommit ranks second in PhaseChosen, after PhaseOffset. EraseCommittedPhases sets it
        ''' to null.
        ''' </summary>
        Public ReadOnly Property PhaseCommitColumn() As DataColumn
            Get
                Return Me.columnPhaseCommit
            End Get
        End Property

        ''' <summary>
        ''' PhaseOffset ranks first: any value below 8 here decides PhaseChosen whatever the other
        ''' phase columns hold.
        ''' </summary>
        Public ReadOnly Property PhaseOffsetColumn() As DataColumn
            Get
                Return Me.columnPhaseOffset
            End Get
        End Property

        ''' <summary>
        ''' EraseCommittedPhases writes False here; CommissionedSAW selects rows through a filter
        ''' that it builds from FMT_COMMIT.
        ''' </summary>
        Public ReadOnly Property CommissionedColumn() As DataColumn
            Get
                Return Me.columnCommissioned
            End Get
        End Property

        ''' <summary>
        ''' EraseCommittedPhases writes False here, together with clearing PhaseCommit and
        ''' Commissioned.
        ''' </summary>
        Public ReadOnly Property ForcedPhaseColumn() As DataColumn
            Get
                Return Me.columnForcedPhase
            End Get
        End Property

        ''' <summary>
        ''' First of the six resonator coefficient columns, Rsn0f0 to Rsn1CTF2. SetSensor copies
        ''' them from SAW_SENSOR by these exact names, so renaming one in either table makes
        ''' SetSensor fail and return False.
        ''' </summary>
        Public ReadOnly Property Rsn0f0Column() As DataColumn
            Get
                Return Me.columnRsn0f0
            End Get
        End Property

        Public ReadOnly Property Rsn0CTF1Column() As DataColumn
            Get
                Return Me.columnRsn0CTF1
            End Get
        End Property

        Public ReadOnly Property Rsn0CTF2Column() As DataColumn
            Get
                Return Me.columnRsn0CTF2
            End Get
        End Property

        Public ReadOnly Property Rsn1f0Column() As DataColumn
            Get
                Return Me.columnRsn1f0
            End Get
        End Property

        Public ReadOnly Property Rsn1CTF1Column() As DataColumn
            Get
                Return Me.columnRsn1CTF1
            End Get
        End Property

        Public ReadOnly Property Rsn1CTF2Column() As DataColumn
            Get
                Return Me.columnRsn1CTF2
            End Get
        End Property

        ''' <summary>
        ''' OffsetTemp, MeasTemp and DiagTemp are Single columns. SetMeasTempNull and
        ''' SetDiagTempNull clear the last two.
        ''' </summary>
        Public ReadOnly Property OffsetTempColumn() As DataColumn
            Get
                Return Me.columnOffsetTemp
            End Get
        End Property

        Public ReadOnly Property MeasTempColumn() As DataColumn
            Get
                Return Me.columnMeasTemp
            End Get
        End Property

        ''' <summary>
        ''' ResetInstallDatas sets DiagTemp to null, together with DiagResult.
        ''' </summary>
        Public ReadOnly Property DiagTempColumn() As DataColumn
            Get
                Return Me.columnDiagTemp
            End Get
        End Property

        ''' <summary>
        ''' DiagResult is a Byte, set to null by ResetInstallDatas.
        ''' </summary>
        Public ReadOnly Property DiagResultColumn() As DataColumn
            Get
                Return Me.columnDiagResult
            End Get
        End Property

        ''' <summary>
        ''' ResetInstallDatas writes False here rather than null, so after a reset FastAlgo still
        ''' reads without throwing.
        ''' </summary>
        Public ReadOnly Property FastAlgoColumn() As DataColumn
            Get
                Return Me.columnFastAlgo
            End Get
        End Property

        ''' <summary>
        ''' DateLastPub is a Date column, while the other time-like columns of this table are
        ''' numbers.
        ''' </summary>
        Public ReadOnly Property DateLastPubColumn() As DataColumn
            Get
                Return Me.columnDateLastPub
            End Get
        End Property

        ''' <summary>
        ''' DiagImage and DiagRefreshImage are typed Object, so any object can be stored and the
        ''' DataSet does not check what is put there.
        ''' </summary>
        Public ReadOnly Property DiagImageColumn() As DataColumn
            Get
                Return Me.columnDiagImage
            End Get
        End Property

        Public ReadOnly Property DiagRefreshImageColumn() As DataColumn
            Get
                Return Me.columnDiagRefreshImage
            End Get
        End Property

        ''' <summary>
        ''' PhaseChosen, PhaseDegree, PhaseToSet, GroupID and ModbusAddress are read-only computed
        ''' columns whose formulas are set in InitExpressions.
        ''' </summary>
        Public ReadOnly Property PhaseChosenColumn() As DataColumn
            Get
                Return Me.columnPhaseChosen
            End Get
        End Property

        ''' <summary>
        ''' PhaseDegree is PhaseChosen times 45.
        ''' </summary>
        Public ReadOnly Property PhaseDegreeColumn() As DataColumn
            Get
                Return Me.columnPhaseDegree
            End Get
        End Property

        ''' <summary>
        ''' PhaseToSet looks only at PhaseOverride and PhaseCode, never at PhaseCommit or
        ''' PhaseOffset.
        ''' </summary>
        Public ReadOnly Property PhaseToSetColumn() As DataColumn
            Get
                Return Me.columnPhaseToSet
            End Get
        End Property

        ''' <summary>
        ''' GroupID is derived from ID in InitExpressions.
        ''' </summary>
        Public ReadOnly Property GroupIDColumn() As DataColumn
            Get
                Return Me.columnGroupID
            End Get
        End Property

        ''' <summary>
        ''' ModbusAddress is 30000 plus ID, computed in InitExpressions.
        ''' </summary>
        Public ReadOnly Property ModbusAddressColumn() As DataColumn
            Get
                Return Me.columnModbusAddress
            End Get
        End Property

        ''' <summary>
        ''' CommitStatus is free text; no expression or method here writes it.
        ''' </summary>
        Public ReadOnly Property CommitStatusColumn() As DataColumn
            Get
                Return Me.columnCommitStatus
            End Get
        End Property

        ''' <summary>
        ''' NewRow builds the row through NewRowFromBuilder, so the cast to HTR_SAWRow holds. The
        ''' row stays detached until Rows.Add, and only then is the key checked.
        ''' </summary>
        Public Function NewHTR_SAWRow() As HTR_SAWRow
            Return CType(Me.NewRow, HTR_SAWRow)
        End Function

        ''' <summary>
        ''' Searches on the primary key (SN_HTR, ID) that InitClass sets, so the values must be
        ''' given in that order. It returns Nothing when no row matches, for example ID 0 after
        ''' DefaultInit.
        ''' </summary>
        Public Function FindBySN_HTRID(ByVal SN_HTR As Integer, ByVal ID As Byte) As HTR_SAWRow
            Return CType(Me.Rows.Find(New Object() {SN_HTR, ID}), HTR_SAWRow)
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into a table from CreateInstance. InitVars then rebinds
        ''' the typed column fields by name, so the clone's accessors point at its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As HTR_SAWDataTable = CType(MyBase.Clone, HTR_SAWDataTable)
            cln.InitVars
            Return cln
        End Function

        ''' <summary>
        ''' Makes Clone and other copies produce an HTR_SAWDataTable rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New HTR_SAWDataTable()
        End Function

        ''' <summary>
        ''' Binds each column field by name. A name missing from Columns leaves the field Nothing,
        ''' and the typed accessors and Is...Null methods that use it then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnID = MyBase.Columns("ID")
            Me.columnSN_SAW = MyBase.Columns("SN_SAW")
            Me.columnAntPair = MyBase.Columns("AntPair")
            Me.columnConfigured = MyBase.Columns("Configured")
            Me.columnSAWName = MyBase.Columns("SAWName")
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnPhaseCode = MyBase.Columns("PhaseCode")
            Me.columnPhaseOverride = MyBase.Columns("PhaseOverride")
            Me.columnPhaseCommit = MyBase.Columns("PhaseCommit")
            Me.columnPhaseOffset = MyBase.Columns("PhaseOffset")
            Me.columnCommissioned = MyBase.Columns("Commissioned")
            Me.columnForcedPhase = MyBase.Columns("ForcedPhase")
            Me.columnRsn0f0 = MyBase.Columns("Rsn0f0")
            Me.columnRsn0CTF1 = MyBase.Columns("Rsn0CTF1")
            Me.columnRsn0CTF2 = MyBase.Columns("Rsn0CTF2")
            Me.columnRsn1f0 = MyBase.Columns("Rsn1f0")
            Me.columnRsn1CTF1 = MyBase.Columns("Rsn1CTF1")
            Me.columnRsn1CTF2 = MyBase.Columns("Rsn1CTF2")
            Me.columnOffsetTemp = MyBase.Columns("OffsetTemp")
            Me.columnMeasTemp = MyBase.Columns("MeasTemp")
            Me.columnDiagTemp = MyBase.Columns("DiagTemp")
            Me.columnDiagResult = MyBase.Columns("DiagResult")
            Me.columnFastAlgo = MyBase.Columns("FastAlgo")
            Me.columnDateLastPub = MyBase.Columns("DateLastPub")
            Me.columnDiagImage = MyBase.Columns("DiagImage")
            Me.columnDiagRefreshImage = MyBase.Columns("DiagRefreshImage")
            Me.columnPhaseChosen = MyBase.Columns("PhaseChosen")
            Me.columnPhaseDegree = MyBase.Columns("PhaseDegree")
            Me.columnPhaseToSet = MyBase.Columns("PhaseToSet")
            Me.columnGroupID = MyBase.Columns("GroupID")
            Me.columnModbusAddress = MyBase.Columns("ModbusAddress")
            Me.columnCommitStatus = MyBase.Columns("CommitStatus")
        End Sub

        ''' <summary>
        ''' Creates the columns in order with NewColumn, then the key and the read-only flags. The
        ''' formulas come separately in InitExpressions.
        ''' </summary>
        Private Sub InitClass()
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnID = DS_GUI_SWG.NewColumn(Me, "ID", GetType(Byte))
            Me.columnSN_SAW = DS_GUI_SWG.NewColumn(Me, "SN_SAW", GetType(String))
            Me.columnAntPair = DS_GUI_SWG.NewColumn(Me, "AntPair", GetType(Byte))
            Me.columnConfigured = DS_GUI_SWG.NewColumn(Me, "Configured", GetType(Boolean))
            Me.columnSAWName = DS_GUI_SWG.NewColumn(Me, "SAWName", GetType(String))
            Me.columnProductID = DS_GUI_SWG.NewColumn(Me, "ProductID", GetType(Short))
            Me.columnPhaseCode = DS_GUI_SWG.NewColumn(Me, "PhaseCode", GetType(Byte))
            Me.columnPhaseOverride = DS_GUI_SWG.NewColumn(Me, "PhaseOverride", GetType(Byte))
            Me.columnPhaseCommit = DS_GUI_SWG.NewColumn(Me, "PhaseCommit", GetType(Byte))
            Me.columnPhaseOffset = DS_GUI_SWG.NewColumn(Me, "PhaseOffset", GetType(Byte))
            Me.columnCommissioned = DS_GUI_SWG.NewColumn(Me, "Commissioned", GetType(Boolean))
            Me.columnForcedPhase = DS_GUI_SWG.NewColumn(Me, "ForcedPhase", GetType(Boolean))
            Me.columnRsn0f0 = DS_GUI_SWG.NewColumn(Me, "Rsn0f0", GetType(Double))
            Me.columnRsn0CTF1 = DS_GUI_SWG.NewColumn(Me, "Rsn0CTF1", GetType(Double))
            Me.columnRsn0CTF2 = DS_GUI_SWG.NewColumn(Me, "Rsn0CTF2", GetType(Double))
            Me.columnRsn1f0 = DS_GUI_SWG.NewColumn(Me, "Rsn1f0", GetType(Double))
            Me.columnRsn1CTF1 = DS_GUI_SWG.NewColumn(Me, "Rsn1CTF1", GetType(Double))
            Me.columnRsn1CTF2 = DS_GUI_SWG.NewColumn(Me, "Rsn1CTF2", GetType(Double))
            Me.columnOffsetTemp = DS_GUI_SWG.NewColumn(Me, "OffsetTemp", GetType(Single))
            Me.columnMeasTemp = DS_GUI_SWG.NewColumn(Me, "MeasTemp", GetType(Single))
            Me.columnDiagTemp = DS_GUI_SWG.NewColumn(Me, "DiagTemp", GetType(Single))
            Me.columnDiagResult = DS_GUI_SWG.NewColumn(Me, "DiagResult", GetType(Byte))
            Me.columnFastAlgo = DS_GUI_SWG.NewColumn(Me, "FastAlgo", GetType(Boolean))
            Me.columnDateLastPub = DS_GUI_SWG.NewColumn(Me, "DateLastPub", GetType(Date))
            Me.columnDiagImage = DS_GUI_SWG.NewColumn(Me, "DiagImage", GetType(Object))
            Me.columnDiagRefreshImage = DS_GUI_SWG.NewColumn(Me, "DiagRefreshImage", GetType(Object))
            Me.columnPhaseChosen = DS_GUI_SWG.NewColumn(Me, "PhaseChosen", GetType(Byte))
            Me.columnPhaseDegree = DS_GUI_SWG.NewColumn(Me, "PhaseDegree", GetType(Short))
            Me.columnPhaseToSet = DS_GUI_SWG.NewColumn(Me, "PhaseToSet", GetType(Byte))
            Me.columnGroupID = DS_GUI_SWG.NewColumn(Me, "GroupID", GetType(Byte))
            Me.columnModbusAddress = DS_GUI_SWG.NewColumn(Me, "ModbusAddress", GetType(Short))
            Me.columnCommitStatus = DS_GUI_SWG.NewColumn(Me, "CommitStatus", GetType(String))
            ' The True flag makes (SN_HTR, ID) the primary key. This is what FindBySN_HTRID
            ' searches, and what makes a second DefaultInit for the same SN_HTR fail on ID 1.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSN_HTR, Me.columnID}, True))
            ' Both key columns refuse DBNull, so a row cannot be added before SN_HTR and ID are
            ' set.
            Me.columnSN_HTR.AllowDBNull = False
            Me.columnID.AllowDBNull = False
            ' The five computed columns are read-only: assigning to them throws ReadOnlyException,
            ' and their values change only through the expressions.
            Me.columnPhaseChosen.ReadOnly = True
            Me.columnPhaseDegree.ReadOnly = True
            Me.columnPhaseToSet.ReadOnly = True
            Me.columnGroupID.ReadOnly = True
            Me.columnModbusAddress.ReadOnly = True
        End Sub

        Private Sub InitExpressions()
            ' ISNULL turns a null into 8, so null and 8 or more behave alike. Example: PhaseOffset
            ' null, PhaseCommit 3, PhaseOverride 5, PhaseCode 1 gives 3. With PhaseCommit null as
            ' well it gives 5, and with PhaseOverride also null it gives PhaseCode 1.
            Me.PhaseChosenColumn.Expression = "IIf(ISNULL(PhaseOffset, 8) >= 8, IIf(ISNULL(PhaseCommit, 8) >= 8, IIf(ISNULL(PhaseOverride, 8) >= 8, PhaseCode, PhaseOverride), PhaseCommit), PhaseOffset)"
            ' Eight steps of 45: phase 0 gives 0, phase 3 gives 135 and phase 7 gives 315.
            Me.PhaseDegreeColumn.Expression = "CONVERT(PhaseChosen, System.Int16) * 45"
            ' PhaseOverride 5 gives 5. A null or 8 override yields PhaseCode, so after
            ' ResetInstallDatas clears both, the result is null.
            Me.PhaseToSetColumn.Expression = "IIf(ISNULL(PhaseOverride, 8) >= 8, PhaseCode, PhaseOverride)"
            ' ID 0 maps to group 0. Otherwise the ID is scaled by thirds: IDs 1, 4 and 7 give
            ' groups 1, 2 and 3 exactly.
            Me.GroupIDColumn.Expression = "IIf(ID = 0, 0, CONVERT((ID - 1.0) / 3.0 + 1.0, System.Byte))"
            ' ID 5 gives 30005 and ID 18 gives 30018. The ISNULL fallback 0 would apply only to a
            ' null ID, which the key column refuses.
            Me.ModbusAddressColumn.Expression = "ISNULL(30000 + CONVERT(ID, System.Int16), 0)"
        End Sub

        ''' <summary>
        ''' Called by NewRow, so every row of this table is an HTR_SAWRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New HTR_SAWRow(builder)
        End Function

        ''' <summary>
        ''' DataTable uses this type for the row arrays it builds, which lets Select results be cast
        ''' to HTR_SAWRow() as CommissionedSAW does.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(HTR_SAWRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so untyped RowChanged handlers run before the typed ones. Each
        ''' raise wraps e.Row and e.Action in a new typed argument.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HTR_SAWRowChanged(Me, New HTR_SAWRowChangeEvent(CType(e.Row, HTR_SAWRow), e.Action))
        End Sub

        ''' <summary>
        ''' Same order for the Changing stage. An exception from either handler stops the change
        ''' before the typed event of the next stage.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HTR_SAWRowChanging(Me, New HTR_SAWRowChangeEvent(CType(e.Row, HTR_SAWRow), e.Action))
        End Sub

        ''' <summary>
        ''' The row is already deleted here, so its current values cannot be read; handlers use
        ''' DataRowVersion.Original.
        ''' </summary>
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HTR_SAWRowDeleted(Me, New HTR_SAWRowChangeEvent(CType(e.Row, HTR_SAWRow), e.Action))
        End Sub

        ''' <summary>
        ''' Raised before deletion, while the row's values can still be read.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HTR_SAWRowDeleting(Me, New HTR_SAWRowChangeEvent(CType(e.Row, HTR_SAWRow), e.Action))
        End Sub

        ''' <summary>
        ''' Adds the 18 SAW places of a reader, none configured. Each place gets the antenna pair
        ''' that drives its group (DefaultSAWAntPair).
        ''' </summary>
        Public Sub DefaultInit(ByVal snHTR_ As Integer)
            ' One Try covers the whole loop. An exception stops the loop, and the places added
            ' before it stay in the table.
            Try
                ' Places are numbered from 1, so ID 0 is never created for a reader by this
                ' method.
                For vId As Byte = 1 To NB_MAX_SAW
                    Dim row As HTR_SAWRow = Me.NewHTR_SAWRow
                    row.SN_HTR = snHTR_
                    row.ID = vId
                    row.Configured = False
                    ' DefaultSAWAntPair chooses the antenna pair from the place ID alone.
                    row.AntPair = DefaultSAWAntPair(vId)
                    ' Rows.Add checks the (SN_HTR, ID) key and raises the Changing and Changed
                    ' events with Action Add for each place.
                    Me.Rows.Add(row)
                Next
            Catch ex As Exception
                ' A second call for the same reader hits the (SN_HTR, ID) key on ID 1.
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Gets the commissioned SAW sensors of a reader, in ID order.
        ''' </summary>
        Public Function CommissionedSAW(ByVal snHTR_ As Integer) As HTR_SAWRow()
            Try
                ' Filters on the reader plus FMT_COMMIT, joined by _AND_, and sorts with SRT_ID.
                ' The cast to HTR_SAWRow() holds because of GetRowType.
                Return CType(Me.Select(DS_GUI_SWG.HTRFilter(snHTR_) + _AND_ + FMT_COMMIT, SRT_ID), HTR_SAWRow())
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            ' A zero-length array on failure, so callers can loop over the result without a
            ' Nothing test.
            Return New HTR_SAWRow(-1) {}
        End Function

        ''' <summary>
        ''' Clears the commissioning of every SAW sensor of a reader: no committed phase, not
        ''' commissioned, no forced phase.
        ''' </summary>
        Public Sub EraseCommittedPhases(ByVal snHTR_ As Integer)
            Try
                ' Select returns a new array, so editing the rows inside the loop does not disturb
                ' the enumeration.
                For Each row As HTR_SAWRow In Me.Select(DS_GUI_SWG.HTRFilter(snHTR_))
                    ' Clearing the commit lets PhaseChosen fall back: with PhaseOffset null,
                    ' PhaseCommit 3 and PhaseOverride 5, PhaseChosen moves from 3 to 5.
                    row.SetPhaseCommitNull()
                    row.Commissioned = False
                    ' An exception partway through leaves the earlier rows of the reader already
                    ' cleared.
                    row.ForcedPhase = False
                Next
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub

        ''' <summary>
        ''' Clears what the diagnostics of a reader's SAW sensors left: recommended and selected
        ''' phases, diagnostic result and temperature, fast-algorithm flag.
        ''' </summary>
        Public Sub ResetInstallDatas(ByVal snHTR_ As Integer)
            Try
                For Each row As HTR_SAWRow In Me.Select(DS_GUI_SWG.HTRFilter(snHTR_))
                    ' With PhaseCode and PhaseOverride null, PhaseToSet becomes null. PhaseChosen
                    ' now rests on PhaseOffset or PhaseCommit, so a PhaseCommit of 2 still yields
                    ' 2.
                    row.SetPhaseCodeNull()
                    row.SetPhaseOverrideNull()
                    row.SetDiagResultNull()
                    row.SetDiagTempNull()
                    ' Written False, not null, unlike the other fields this method resets.
                    row.FastAlgo = False
                Next
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class HTR_SAWRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Kept in a field of the row object, not in a column. Select filters, expressions and
        ''' DataSet serialization therefore do not see it.
        ''' </summary>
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
        ''' These tests go through the column objects cached by InitVars rather than by name, so
        ''' they rely on InitVars having run on this table.
        ''' </summary>
        Public Function IsSN_SAWNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.SN_SAWColumn)
        End Function

        Public Function IsAntPairNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.AntPairColumn)
        End Function

        Public Function IsConfiguredNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.ConfiguredColumn)
        End Function

        Public Function IsSAWNameNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.SAWNameColumn)
        End Function

        Public Function IsProductIDNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.ProductIDColumn)
        End Function

        Public Function IsPhaseCodeNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.PhaseCodeColumn)
        End Function

        Public Function IsPhaseOverrideNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.PhaseOverrideColumn)
        End Function

        Public Function IsPhaseCommitNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.PhaseCommitColumn)
        End Function

        Public Function IsPhaseOffsetNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.PhaseOffsetColumn)
        End Function

        Public Function IsCommissionedNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.CommissionedColumn)
        End Function

        Public Function IsForcedPhaseNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.ForcedPhaseColumn)
        End Function

        Public Function IsRsn0f0Null() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.Rsn0f0Column)
        End Function

        Public Function IsRsn0CTF1Null() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.Rsn0CTF1Column)
        End Function

        Public Function IsRsn0CTF2Null() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.Rsn0CTF2Column)
        End Function

        Public Function IsRsn1f0Null() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.Rsn1f0Column)
        End Function

        Public Function IsRsn1CTF1Null() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.Rsn1CTF1Column)
        End Function

        Public Function IsRsn1CTF2Null() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.Rsn1CTF2Column)
        End Function

        Public Function IsOffsetTempNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.OffsetTempColumn)
        End Function

        Public Function IsMeasTempNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.MeasTempColumn)
        End Function

        Public Function IsDiagTempNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.DiagTempColumn)
        End Function

        Public Function IsDiagResultNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.DiagResultColumn)
        End Function

        Public Function IsFastAlgoNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.FastAlgoColumn)
        End Function

        Public Function IsDiagImageNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.DiagImageColumn)
        End Function

        ''' <summary>
        ''' GroupID and ModbusAddress are computed columns, so their null state follows the
        ''' expression result and not a stored value.
        ''' </summary>
        Public Function IsGroupIDNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.GroupIDColumn)
        End Function

        Public Function IsModbusAddressNull() As Boolean
            Return Me.IsNull(Me.tableHTR_SAW.ModbusAddressColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull through the cached column. In the phase expressions a null phase column
        ''' counts as 8, no phase.
        ''' </summary>
        Public Sub SetPhaseCodeNull()
            Me(Me.tableHTR_SAW.PhaseCodeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Sub SetPhaseOverrideNull()
            Me(Me.tableHTR_SAW.PhaseOverrideColumn) = Global.System.Convert.DBNull
        End Sub

        Public Sub SetPhaseCommitNull()
            Me(Me.tableHTR_SAW.PhaseCommitColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Clears MeasTemp so that IsMeasTempNull reports True afterwards.
        ''' </summary>
        Public Sub SetMeasTempNull()
            Me(Me.tableHTR_SAW.MeasTempColumn) = Global.System.Convert.DBNull
        End Sub

        Public Sub SetDiagTempNull()
            Me(Me.tableHTR_SAW.DiagTempColumn) = Global.System.Convert.DBNull
        End Sub

        Public Sub SetDiagResultNull()
            Me(Me.tableHTR_SAW.DiagResultColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Puts a SAW sensor of SAW_SENSOR in this place: its serial number, product and
        ''' resonator coefficients, and the place becomes configured. A sensor whose product is
        ''' not in SAW_TYPE is refused, and False is returned.
        ''' </summary>
        Public Function SetSensor(ByVal sensor_ As SAW_SENSORRow) As Boolean
            Try
                ' The sensor's ProductID must have a row in SAW_TYPE. A Nothing sensor or an
                ' unknown product returns False before the place is touched.
                If sensor_ Is Nothing OrElse CType(Me.Table.DataSet, DS_GUI_SWG).SAW_TYPE.FindByProductID(sensor_.ProductID) Is Nothing Then Return False
                ' The sensor's values are copied, not linked: later edits to the SAW_SENSOR row do
                ' not reach this place.
                Me.SN_SAW = sensor_.SerialNumber
                Me.ProductID = sensor_.ProductID
                ' Copies the six resonator coefficients by column name, so both tables must carry
                ' these names. A DBNull in the sensor is copied as DBNull.
                For Each col As String In {"Rsn0f0", "Rsn0CTF1", "Rsn0CTF2", "Rsn1f0", "Rsn1CTF1", "Rsn1CTF2"}
                    Me(col) = sensor_(col)
                Next
                ' Set last. If a copy above throws, the values already written stay, Configured
                ' keeps its old value and False is returned.
                Me.Configured = True
                Return True
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return False
        End Function
    End Class

    Partial Public Class HTR_SAW_MEASURESDataTable

        ''' <summary>
        ''' Typed events of HTR_SAW_MEASURES, one per stage of a row change.
        ''' </summary>
        Public Event HTR_SAW_MEASURESRowChanging As HTR_SAW_MEASURESRowChangeEventHandler
        Public Event HTR_SAW_MEASURESRowChanged As HTR_SAW_MEASURESRowChangeEventHandler
        Public Event HTR_SAW_MEASURESRowDeleting As HTR_SAW_MEASURESRowChangeEventHandler
        Public Event HTR_SAW_MEASURESRowDeleted As HTR_SAW_MEASURESRowChangeEventHandler

        ''' <summary>
        ''' Builds the table without expressions; New(True) is the form that applies them.
        ''' </summary>
        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>
        ''' With initExpressions False, InitExpressions is skipped and the table gets only the
        ''' columns and settings of InitClass.
        ''' </summary>
        Public Sub New(ByVal initExpressions As Boolean)
            Me.TableName = "HTR_SAW_MEASURES"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then Me.InitExpressions
            Me.EndInit
        End Sub

        ''' <summary>
        ''' For a table rebuilt from an existing DataTable: CopyTableSettings supplies the settings.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property SN_HTRColumn() As DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property

        ''' <summary>
        ''' First of three column families with one column per SAW place, written with two digits
        ''' from 01 to 18, the same range of IDs that DefaultInit creates.
        ''' </summary>
        Public ReadOnly Property MeaSAW01Column() As DataColumn
            Get
                Return Me.columnMeaSAW01
            End Get
        End Property

        Public ReadOnly Property MeaSAW02Column() As DataColumn
            Get
                Return Me.columnMeaSAW02
            End Get
        End Property

        Public ReadOnly Property MeaSAW03Column() As DataColumn
            Get
                Return Me.columnMeaSAW03
            End Get
        End Property

        Public ReadOnly Property MeaSAW04Column() As DataColumn
            Get
                Return Me.columnMeaSAW04
            End Get
        End Property

        Public ReadOnly Property MeaSAW05Column() As DataColumn
            Get
                Return Me.columnMeaSAW05
            End Get
        End Property

        Public ReadOnly Property MeaSAW06Column() As DataColumn
            Get
                Return Me.columnMeaSAW06
            End Get
        End Property

        Public ReadOnly Property MeaSAW07Column() As DataColumn
            Get
                Return Me.columnMeaSAW07
            End Get
        End Property

        Public ReadOnly Property MeaSAW08Column() As DataColumn
            Get
                Return Me.columnMeaSAW08
            End Get
        End Property

        Public ReadOnly Property MeaSAW09Column() As DataColumn
            Get
                Return Me.columnMeaSAW09
            End Get
        End Property

        Public ReadOnly Property MeaSAW10Column() As DataColumn
            Get
                Return Me.columnMeaSAW10
            End Get
        End Property

        Public ReadOnly Property MeaSAW11Column() As DataColumn
            Get
                Return Me.columnMeaSAW11
            End Get
        End Property

        Public ReadOnly Property MeaSAW12Column() As DataColumn
            Get
                Return Me.columnMeaSAW12
            End Get
        End Property

        Public ReadOnly Property MeaSAW13Column() As DataColumn
            Get
                Return Me.columnMeaSAW13
            End Get
        End Property

        Public ReadOnly Property MeaSAW14Column() As DataColumn
            Get
                Return Me.columnMeaSAW14
            End Get
        End Property

        Public ReadOnly Property MeaSAW15Column() As DataColumn
            Get
                Return Me.columnMeaSAW15
            End Get
        End Property

        Public ReadOnly Property MeaSAW16Column() As DataColumn
            Get
                Return Me.columnMeaSAW16
            End Get
        End Property

        Public ReadOnly Property MeaSAW17Column() As DataColumn
            Get
                Return Me.columnMeaSAW17
            End Get
        End Property

        Public ReadOnly Property MeaSAW18Column() As DataColumn
            Get
                Return Me.columnMeaSAW18
            End Get
        End Property

        ''' <summary>
        ''' ValueSAW01 to ValueSAW18 follow the same two-digit numbering as the Mea columns.
        ''' </summary>
        Public ReadOnly Property ValueSAW01Column() As DataColumn
            Get
                Return Me.columnValueSAW01
            End Get
        End Property

        Public ReadOnly Property ValueSAW02Column() As DataColumn
            Get
                Return Me.columnValueSAW02
            End Get
        End Property

        Public ReadOnly Property ValueSAW03Column() As DataColumn
            Get
                Return Me.columnValueSAW03
            End Get
        End Property

        Public ReadOnly Property ValueSAW04Column() As DataColumn
            Get
                Return Me.columnValueSAW04
            End Get
        End Property

        Public ReadOnly Property ValueSAW05Column() As DataColumn
            Get
                Return Me.columnValueSAW05
            End Get
        End Property

        Public ReadOnly Property ValueSAW06Column() As DataColumn
            Get
                Return Me.columnValueSAW06
            End Get
        End Property

        Public ReadOnly Property ValueSAW07Column() As DataColumn
            Get
                Return Me.columnValueSAW07
            End Get
        End Property

        Public ReadOnly Property ValueSAW08Column() As DataColumn
            Get
                Return Me.columnValueSAW08
            End Get
        End Property

        Public ReadOnly Property ValueSAW09Column() As DataColumn
            Get
                Return Me.columnValueSAW09
            End Get
        End Property

        Public ReadOnly Property ValueSAW10Column() As DataColumn
            Get
                Return Me.columnValueSAW10
            End Get
        End Property

        Public ReadOnly Property ValueSAW11Column() As DataColumn
            Get
                Return Me.columnValueSAW11
            End Get
        End Property

        Public ReadOnly Property ValueSAW12Column() As DataColumn
            Get
                Return Me.columnValueSAW12
            End Get
        End Property

        Public ReadOnly Property ValueSAW13Column() As DataColumn
            Get
                Return Me.columnValueSAW13
            End Get
        End Property

        Public ReadOnly Property ValueSAW14Column() As DataColumn
            Get
                Return Me.columnValueSAW14
            End Get
        End Property

        Public ReadOnly Property ValueSAW15Column() As DataColumn
            Get
                Return Me.columnValueSAW15
            End Get
        End Property

        Public ReadOnly Property ValueSAW16Column() As DataColumn
            Get
                Return Me.columnValueSAW16
            End Get
        End Property

        Public ReadOnly Property ValueSAW17Column() As DataColumn
            Get
                Return Me.columnValueSAW17
            End Get
        End Property

        Public ReadOnly Property ValueSAW18Column() As DataColumn
            Get
                Return Me.columnValueSAW18
            End Get
        End Property

        ''' <summary>
        ''' DateSAW01 to DateSAW18 complete each place's Mea, Value and Date set.
        ''' </summary>
        Public ReadOnly Property DateSAW01Column() As DataColumn
            Get
                Return Me.columnDateSAW01
            End Get
        End Property

        Public ReadOnly Property DateSAW02Column() As DataColumn
            Get
                Return Me.columnDateSAW02
            End Get
        End Property

        Public ReadOnly Property DateSAW03Column() As DataColumn
            Get
                Return Me.columnDateSAW03
            End Get
        End Property

        Public ReadOnly Property DateSAW04Column() As DataColumn
            Get
                Return Me.columnDateSAW04
            End Get
        End Property

        Public ReadOnly Property DateSAW05Column() As DataColumn
            Get
                Return Me.columnDateSAW05
            End Get
        End Property

        Public ReadOnly Property DateSAW06Column() As DataColumn
            Get
                Return Me.columnDateSAW06
            End Get
        End Property

        Public ReadOnly Property DateSAW07Column() As DataColumn
            Get
                Return Me.columnDateSAW07
            End Get
        End Property

        Public ReadOnly Property DateSAW08Column() As DataColumn
            Get
                Return Me.columnDateSAW08
            End Get
        End Property

        Public ReadOnly Property DateSAW09Column() As DataColumn
            Get
                Return Me.columnDateSAW09
            End Get
        End Property

        Public ReadOnly Property DateSAW10Column() As DataColumn
            Get
                Return Me.columnDateSAW10
            End Get
        End Property

        Public ReadOnly Property DateSAW11Column() As DataColumn
            Get
                Return Me.columnDateSAW11
            End Get
        End Property

        Public ReadOnly Property DateSAW12Column() As DataColumn
            Get
                Return Me.columnDateSAW12
            End Get
        End Property

        Public ReadOnly Property DateSAW13Column() As DataColumn
            Get
                Return Me.columnDateSAW13
            End Get
        End Property

        Public ReadOnly Property DateSAW14Column() As DataColumn
            Get
                Return Me.columnDateSAW14
            End Get
        End Property

        Public ReadOnly Property DateSAW15Column() As DataColumn
            Get
                Return Me.columnDateSAW15
            End Get
        End Property

        Public ReadOnly Property DateSAW16Column() As DataColumn
            Get
                Return Me.columnDateSAW16
            End Get
        End Property

        Public ReadOnly Property DateSAW17Column() As DataColumn
            Get
                Return Me.columnDateSAW17
            End Get
        End Property

        Public ReadOnly Property DateSAW18Column() As DataColumn
            Get
                Return Me.columnDateSAW18
            End Get
        End Property

        ''' <summary>
        ''' Overloads marks this as an overload of the method name; it adds the row through
        ''' Rows.Add, which checks the table's constraints.
        ''' </summary>
        Public Overloads Sub AddHTR_SAW_MEASURESRow(ByVal row As HTR_SAW_MEASURESRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class HTR_SAW_MEASURESRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Caches the typed table so that this row's accessors can reach its columns without a cast
        ''' on each call.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableHTR_SAW_MEASURES = CType(Me.Table, HTR_SAW_MEASURESDataTable)
        End Sub
    End Class

    Partial Public Class HTR_PDD_MEASURESDataTable

        ''' <summary>
        ''' MeaID is the key that FindByMeaID searches and that CheckTableSize filters on, taking
        ''' rows with MeaID below 0.
        ''' </summary>
        Private columnMeaID As DataColumn
        Private columnSN_HTR As DataColumn
        ''' <summary>
        ''' Nine measure columns, antennas 1 to 3 times the bands LFB, MFB and HFB. SetMeasure
        ''' builds the name "MeaAnt" plus the antenna digit plus a PDD_CHANNELS entry, so for
        ''' antPair 1 and band LFB it targets MeaAnt1LFB.
        ''' </summary>
        Private columnMeaAnt1LFB As DataColumn
        Private columnMeaAnt1MFB As DataColumn
        Private columnMeaAnt1HFB As DataColumn
        Private columnMeaAnt2LFB As DataColumn
        Private columnMeaAnt2MFB As DataColumn
        Private columnMeaAnt2HFB As DataColumn
        Private columnMeaAnt3LFB As DataColumn
        Private columnMeaAnt3MFB As DataColumn
        Private columnMeaAnt3HFB As DataColumn
        ''' <summary>
        ''' Each antenna and band also has an RSSI, an EPPC and a Date column, named with the same
        ''' digit and band suffix.
        ''' </summary>
        Private columnRSSI1LFB As DataColumn
        Private columnEPPC1LFB As DataColumn
        Private columnDate1LFB As DataColumn
        Private columnRSSI1MFB As DataColumn
        Private columnEPPC1MFB As DataColumn
        Private columnDate1MFB As DataColumn
        Private columnRSSI1HFB As DataColumn
        Private columnEPPC1HFB As DataColumn
        Private columnDate1HFB As DataColumn
        Private columnRSSI2LFB As DataColumn
        Private columnEPPC2LFB As DataColumn
        Private columnDate2LFB As DataColumn
        Private columnRSSI2MFB As DataColumn
        Private columnEPPC2MFB As DataColumn
        Private columnDate2MFB As DataColumn
        Private columnRSSI2HFB As DataColumn
        Private columnEPPC2HFB As DataColumn
        Private columnDate2HFB As DataColumn
        Private columnRSSI3LFB As DataColumn
        Private columnEPPC3LFB As DataColumn
        Private columnDate3LFB As DataColumn
        Private columnRSSI3MFB As DataColumn
        Private columnEPPC3MFB As DataColumn
        Private columnDate3MFB As DataColumn
        Private columnRSSI3HFB As DataColumn
        Private columnEPPC3HFB As DataColumn
        Private columnDate3HFB As DataColumn

        ''' <summary>
        ''' Typed events of HTR_PDD_MEASURES, one per stage of a row change.
        ''' </summary>
        Public Event HTR_PDD_MEASURESRowChanging As HTR_PDD_MEASURESRowChangeEventHandler
        Public Event HTR_PDD_MEASURESRowChanged As HTR_PDD_MEASURESRowChangeEventHandler
        Public Event HTR_PDD_MEASURESRowDeleting As HTR_PDD_MEASURESRowChangeEventHandler
        Public Event HTR_PDD_MEASURESRowDeleted As HTR_PDD_MEASURESRowChangeEventHandler

        ''' <summary>
        ''' Builds the table without expressions, as the other measure tables do.
        ''' </summary>
        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>
        ''' The name is set before InitClass, and the expressions are applied only when
        ''' initExpressions is True.
        ''' </summary>
        Public Sub New(ByVal initExpressions As Boolean)
            Me.TableName = "HTR_PDD_MEASURES"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then Me.InitExpressions
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property SN_HTRColumn() As DataColumn
            Get
                Return Me.columnSN_HTR
            End Get
        End Property

        ''' <summary>
        ''' SetMeasure writes this column for antenna pair 1 and the band that PDD_CHANNELS names
        ''' LFB.
        ''' </summary>
        Public ReadOnly Property MeaAnt1LFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt1LFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt1MFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt1MFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt1HFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt1HFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt2LFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt2LFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt2MFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt2MFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt2HFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt2HFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt3LFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt3LFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt3MFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt3MFB
            End Get
        End Property

        Public ReadOnly Property MeaAnt3HFBColumn() As DataColumn
            Get
                Return Me.columnMeaAnt3HFB
            End Get
        End Property

        Public ReadOnly Property RSSI1LFBColumn() As DataColumn
            Get
                Return Me.columnRSSI1LFB
            End Get
        End Property

        Public ReadOnly Property EPPC1LFBColumn() As DataColumn
            Get
                Return Me.columnEPPC1LFB
            End Get
        End Property

        Public ReadOnly Property Date1LFBColumn() As DataColumn
            Get
                Return Me.columnDate1LFB
            End Get
        End Property

        Public ReadOnly Property RSSI1MFBColumn() As DataColumn
            Get
                Return Me.columnRSSI1MFB
            End Get
        End Property

        Public ReadOnly Property EPPC1MFBColumn() As DataColumn
            Get
                Return Me.columnEPPC1MFB
            End Get
        End Property

        Public ReadOnly Property Date1MFBColumn() As DataColumn
            Get
                Return Me.columnDate1MFB
            End Get
        End Property

        Public ReadOnly Property RSSI1HFBColumn() As DataColumn
            Get
                Return Me.columnRSSI1HFB
            End Get
        End Property

        Public ReadOnly Property EPPC1HFBColumn() As DataColumn
            Get
                Return Me.columnEPPC1HFB
            End Get
        End Property

        Public ReadOnly Property Date1HFBColumn() As DataColumn
            Get
                Return Me.columnDate1HFB
            End Get
        End Property

        Public ReadOnly Property RSSI2LFBColumn() As DataColumn
            Get
                Return Me.columnRSSI2LFB
            End Get
        End Property

        Public ReadOnly Property EPPC2LFBColumn() As DataColumn
            Get
                Return Me.columnEPPC2LFB
            End Get
        End Property

        Public ReadOnly Property Date2LFBColumn() As DataColumn
            Get
                Return Me.columnDate2LFB
            End Get
        End Property

        Public ReadOnly Property RSSI2MFBColumn() As DataColumn
            Get
                Return Me.columnRSSI2MFB
            End Get
        End Property

        Public ReadOnly Property EPPC2MFBColumn() As DataColumn
            Get
                Return Me.columnEPPC2MFB
            End Get
        End Property

        Public ReadOnly Property Date2MFBColumn() As DataColumn
            Get
                Return Me.columnDate2MFB
            End Get
        End Property

        Public ReadOnly Property RSSI2HFBColumn() As DataColumn
            Get
                Return Me.columnRSSI2HFB
            End Get
        End Property

        Public ReadOnly Property EPPC2HFBColumn() As DataColumn
            Get
                Return Me.columnEPPC2HFB
            End Get
        End Property

        Public ReadOnly Property Date2HFBColumn() As DataColumn
            Get
                Return Me.columnDate2HFB
            End Get
        End Property

        Public ReadOnly Property RSSI3LFBColumn() As DataColumn
            Get
                Return Me.columnRSSI3LFB
            End Get
        End Property

        Public ReadOnly Property EPPC3LFBColumn() As DataColumn
            Get
                Return Me.columnEPPC3LFB
            End Get
        End Property

        Public ReadOnly Property Date3LFBColumn() As DataColumn
            Get
                Return Me.columnDate3LFB
            End Get
        End Property

        Public ReadOnly Property RSSI3MFBColumn() As DataColumn
            Get
                Return Me.columnRSSI3MFB
            End Get
        End Property

        Public ReadOnly Property EPPC3MFBColumn() As DataColumn
            Get
                Return Me.columnEPPC3MFB
            End Get
        End Property

        Public ReadOnly Property Date3MFBColumn() As DataColumn
            Get
                Return Me.columnDate3MFB
            End Get
        End Property

        Public ReadOnly Property RSSI3HFBColumn() As DataColumn
            Get
                Return Me.columnRSSI3HFB
            End Get
        End Property

        Public ReadOnly Property EPPC3HFBColumn() As DataColumn
            Get
                Return Me.columnEPPC3HFB
            End Get
        End Property

        Public ReadOnly Property Date3HFBColumn() As DataColumn
            Get
                Return Me.columnDate3HFB
            End Get
        End Property

        ''' <summary>
        ''' SetMeasure calls this for a new row and then CheckTableSize, so the removal of old rows
        ''' happens just after the table grows.
        ''' </summary>
        Public Sub AddHTR_PDD_MEASURESRow(ByVal row As HTR_PDD_MEASURESRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Returns Nothing when no row has this MeaID. SetMeasure looks up only a non-zero
        ''' IDLastMeasure.
        ''' </summary>
        Public Function FindByMeaID(ByVal MeaID As Integer) As HTR_PDD_MEASURESRow
            Return CType(Me.Rows.Find(New Object() {MeaID}), HTR_PDD_MEASURESRow)
        End Function

        ''' <summary>
        ''' Rebinds the typed column fields to the clone's own columns, as the other typed tables
        ''' do.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As HTR_PDD_MEASURESDataTable = CType(MyBase.Clone, HTR_PDD_MEASURESDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New HTR_PDD_MEASURESDataTable()
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class HTR_PDD_MEASURESRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        ''' <summary>
        ''' SetMeasure sets this on each new row before adding it, tying the row to one SN_HTR.
        ''' </summary>
        Public Property SN_HTR() As Integer
            Get
                Return CType(Me("SN_HTR"), Integer)
            End Get
            Set
                Me("SN_HTR") = value
            End Set
        End Property

    End Class

    Partial Public Class PHASESDataTable

        ''' <summary>
        ''' Builds the PHASES table with its two columns and its key.
        ''' </summary>
        Public Sub New()
            Me.TableName = "PHASES"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        ''' <summary>
        ''' For a table rebuilt from an existing DataTable: CopyTableSettings supplies the settings.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        ''' <summary>
        ''' Rebinds the ID_PHASE and PHASE_NAME fields to the clone's columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As PHASESDataTable = CType(MyBase.Clone, PHASESDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PHASESDataTable()
        End Function

        ''' <summary>
        ''' Binds the two column fields by name. A missing name leaves a field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnID_PHASE = MyBase.Columns("ID_PHASE")
            Me.columnPHASE_NAME = MyBase.Columns("PHASE_NAME")
        End Sub

        Private Sub InitClass()
            Me.columnID_PHASE = DS_GUI_SWG.NewColumn(Me, "ID_PHASE", GetType(Byte))
            Me.columnPHASE_NAME = DS_GUI_SWG.NewColumn(Me, "PHASE_NAME", GetType(String))
            ' ID_PHASE is the primary key and is also flagged Unique, so two rows cannot share a
            ' working-point number.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID_PHASE}, True))
            Me.columnID_PHASE.AllowDBNull = False
            Me.columnID_PHASE.Unique = True
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PHASESRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PHASESRow)
        End Function

        ''' <summary>
        ''' The base handlers run first, then the typed PHASES event, with a new argument for each
        ''' raise.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PHASESRowChanged(Me, New PHASESRowChangeEvent(CType(e.Row, PHASESRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PHASESRowChanging(Me, New PHASESRowChangeEvent(CType(e.Row, PHASESRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PHASESRowDeleted(Me, New PHASESRowChangeEvent(CType(e.Row, PHASESRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PHASESRowDeleting(Me, New PHASESRowChangeEvent(CType(e.Row, PHASESRow), e.Action))
        End Sub

        ''' <summary>
        ''' Fills the working points: phases 0 to 7 are named A to H, and 8 (no phase) "---".
        ''' </summary>
        Public Sub AutoFill()
            ' One Try covers all rows, so a failure on one row leaves the earlier working points
            ' in place and reports the error.
            Try
                ' Runs one past the last phase. For i below NB_PHASES the name is the letter for i
                ' + 1, so i = 0 gets the first letter; the final row, i = NB_PHASES, gets
                ' INSTEADOF_NULL.
                For i As Integer = 0 To NB_PHASES
                    DS_GUI_SWG.LoadRows(Me, {CByte(i), If(i < NB_PHASES, Tools.LetterForNumber(i + 1), Tools.INSTEADOF_NULL)})
                Next
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PHASESRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    Partial Public Class SAW_PHASES_DIAGSDataTable

        ''' <summary>
        ''' NewRow goes through this table's row builder, so the cast to SAW_PHASES_DIAGSRow holds.
        ''' The row is detached until it is added.
        ''' </summary>
        Public Function NewSAW_PHASES_DIAGSRow() As SAW_PHASES_DIAGSRow
            Return CType(Me.NewRow, SAW_PHASES_DIAGSRow)
        End Function

        Public Sub AddSAW_PHASES_DIAGSRow(ByVal row As SAW_PHASES_DIAGSRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once, rather than leaving it marked
        ''' Deleted.
        ''' </summary>
        Public Sub RemoveSAW_PHASES_DIAGSRow(ByVal row As SAW_PHASES_DIAGSRow)
            Me.Rows.Remove(row)
        End Sub

        ''' <summary>
        ''' Rebinds the fifteen column fields to the clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SAW_PHASES_DIAGSDataTable = CType(MyBase.Clone, SAW_PHASES_DIAGSDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SAW_PHASES_DIAGSDataTable()
        End Function

        ''' <summary>
        ''' Binds each column field by name. A missing name leaves the field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnPubID = MyBase.Columns("PubID")
            Me.columnResonatorIDX = MyBase.Columns("ResonatorIDX")
            Me.columnPhaseDataIDX = MyBase.Columns("PhaseDataIDX")
            Me.columnResult = MyBase.Columns("Result")
            Me.columnOffset = MyBase.Columns("Offset")
            Me.columnPowerTX = MyBase.Columns("PowerTX")
            Me.columnMagDbmDiff = MyBase.Columns("MagDbmDiff")
            Me.columnMag = MyBase.Columns("Mag")
            Me.columnFreq = MyBase.Columns("Freq")
            Me.columnMMFR = MyBase.Columns("MMFR")
            Me.columnID_SAW = MyBase.Columns("ID_SAW")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnTemp = MyBase.Columns("Temp")
            Me.columnPathLoss = MyBase.Columns("PathLoss")
            Me.columnDateArrival = MyBase.Columns("DateArrival")
        End Sub

        ''' <summary>
        ''' No key or unique constraint is added, so several diagnostic points with the same PubID,
        ''' SN_HTR and ID_SAW can coexist.
        ''' </summary>
        Private Sub InitClass()
            Me.columnPubID = DS_GUI_SWG.NewColumn(Me, "PubID", GetType(Integer))
            Me.columnResonatorIDX = DS_GUI_SWG.NewColumn(Me, "ResonatorIDX", GetType(Byte))
            Me.columnPhaseDataIDX = DS_GUI_SWG.NewColumn(Me, "PhaseDataIDX", GetType(Byte))
            ' Result is text here, while SAW_DIAGNOSTIC.Result is a Byte.
            Me.columnResult = DS_GUI_SWG.NewColumn(Me, "Result", GetType(String))
            Me.columnOffset = DS_GUI_SWG.NewColumn(Me, "Offset", GetType(Integer))
            Me.columnPowerTX = DS_GUI_SWG.NewColumn(Me, "PowerTX", GetType(Integer))
            Me.columnMagDbmDiff = DS_GUI_SWG.NewColumn(Me, "MagDbmDiff", GetType(Double))
            Me.columnMag = DS_GUI_SWG.NewColumn(Me, "Mag", GetType(Integer))
            Me.columnFreq = DS_GUI_SWG.NewColumn(Me, "Freq", GetType(Double))
            Me.columnMMFR = DS_GUI_SWG.NewColumn(Me, "MMFR", GetType(Double))
            Me.columnID_SAW = DS_GUI_SWG.NewColumn(Me, "ID_SAW", GetType(Byte))
            Me.columnSN_HTR = DS_GUI_SWG.NewColumn(Me, "SN_HTR", GetType(Integer))
            Me.columnTemp = DS_GUI_SWG.NewColumn(Me, "Temp", GetType(Double))
            Me.columnPathLoss = DS_GUI_SWG.NewColumn(Me, "PathLoss", GetType(Double))
            Me.columnDateArrival = DS_GUI_SWG.NewColumn(Me, "DateArrival", GetType(Date))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SAW_PHASES_DIAGSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(SAW_PHASES_DIAGSRow)
        End Function

        ''' <summary>
        ''' The base handlers run first, then the typed event with a new argument for each raise.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SAW_PHASES_DIAGSRowChanged(Me, New SAW_PHASES_DIAGSRowChangeEvent(CType(e.Row, SAW_PHASES_DIAGSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SAW_PHASES_DIAGSRowChanging(Me, New SAW_PHASES_DIAGSRowChangeEvent(CType(e.Row, SAW_PHASES_DIAGSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SAW_PHASES_DIAGSRowDeleted(Me, New SAW_PHASES_DIAGSRowChangeEvent(CType(e.Row, SAW_PHASES_DIAGSRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SAW_PHASES_DIAGSRowDeleting(Me, New SAW_PHASES_DIAGSRowChangeEvent(CType(e.Row, SAW_PHASES_DIAGSRow), e.Action))
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SAW_PHASES_DIAGSRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The typed row of SAW_PHASES_DIAGS, created only through the table's NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PubID() As Integer
            Get
                Return CType(Me("PubID"), Integer)
            End Get
            Set
                Me("PubID") = value
            End Set
        End Property

        Public Property ResonatorIDX() As Byte
            Get
                Return CType(Me("ResonatorIDX"), Byte)
            End Get
            Set
                Me("ResonatorIDX") = value
            End Set
        End Property

        Public Property PhaseDataIDX() As Byte
            Get
                Return CType(Me("PhaseDataIDX"), Byte)
            End Get
            Set
                Me("PhaseDataIDX") = value
            End Set
        End Property

        ''' <summary>
        ''' Reading a DBNull cell throws InvalidCastException here, as it does for the numeric
        ''' properties of this row.
        ''' </summary>
        Public Property Result() As String
            Get
                Return CType(Me("Result"), String)
            End Get
            Set
                Me("Result") = value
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

        Public Property PowerTX() As Integer
            Get
                Return CType(Me("PowerTX"), Integer)
            End Get
            Set
                Me("PowerTX") = value
            End Set
        End Property

        Public Property MagDbmDiff() As Double
            Get
                Return CType(Me("MagDbmDiff"), Double)
            End Get
            Set
                Me("MagDbmDiff") = value
            End Set
        End Property

        Public Property Mag() As Integer
            Get
                Return CType(Me("Mag"), Integer)
            End Get
            Set
                Me("Mag") = value
            End Set
        End Property

        Public Property Freq() As Double
            Get
                Return CType(Me("Freq"), Double)
            End Get
            Set
                Me("Freq") = value
            End Set
        End Property

        Public Property MMFR() As Double
            Get
                Return CType(Me("MMFR"), Double)
            End Get
            Set
                Me("MMFR") = value
            End Set
        End Property

        Public Property Temp() As Double
            Get
                Return CType(Me("Temp"), Double)
            End Get
            Set
                Me("Temp") = value
            End Set
        End Property

        Public Property PathLoss() As Double
            Get
                Return CType(Me("PathLoss"), Double)
            End Get
            Set
                Me("PathLoss") = value
            End Set
        End Property

    End Class

    Partial Public Class SAW_DIAGNOSTICDataTable

        ''' <summary>
        ''' Column fields of SAW_DIAGNOSTIC: a reading of each resonator 0 and 1 (phase selected,
        ''' phases detected, spread, MMFR mean, power, frequency bounds, f0), then times, local
        ''' temperature, eight TempPh columns and a result name.
        ''' </summary>
        Private columnPubID As DataColumn
        Private columnSN_HTR As DataColumn
        Private columnID As DataColumn
        Private columnResult As DataColumn
        Private columnMeasure As DataColumn
        Private columnRsn0PhaseSelected As DataColumn
        Private columnRsn0NbPhasesDetected As DataColumn
        Private columnRsn0FrequencyStDev As DataColumn
        Private columnRsn0MMFRMean As DataColumn
        Private columnRsn0PowerTx As DataColumn
        Private columnRsn0MinFreq As DataColumn
        Private columnRsn0MaxFreq As DataColumn
        Private columnRsn0f0 As DataColumn
        Private columnRsn1PhaseSelected As DataColumn
        Private columnRsn1NbPhasesDetected As DataColumn
        Private columnRsn1FrequencyStDev As DataColumn
        Private columnRsn1MMFRMean As DataColumn
        Private columnRsn1PowerTx As DataColumn
        Private columnRsn1MinFreq As DataColumn
        Private columnRsn1MaxFreq As DataColumn
        Private columnRsn1f0 As DataColumn
        Private columnDateArrival As DataColumn
        ''' <summary>
        ''' LocalTemp and the eight TempPh columns are kept apart from the resonator fields.
        ''' </summary>
        Private columnLocalTemp As DataColumn
        Private columnTempPh1 As DataColumn
        Private columnTempPh2 As DataColumn
        Private columnTempPh3 As DataColumn
        Private columnTempPh4 As DataColumn
        Private columnTempPh5 As DataColumn
        Private columnTempPh6 As DataColumn
        Private columnTempPh7 As DataColumn
        Private columnTempPh8 As DataColumn
        ''' <summary>
        ''' ResultName sits beside the Byte Result and has its own ResultNameColumn accessor.
        ''' </summary>
        Private columnResultName As DataColumn

        ''' <summary>
        ''' Typed events of SAW_DIAGNOSTIC, one per stage of a row change.
        ''' </summary>
        Public Event SAW_DIAGNOSTICRowChanging As SAW_DIAGNOSTICRowChangeEventHandler
        Public Event SAW_DIAGNOSTICRowChanged As SAW_DIAGNOSTICRowChangeEventHandler
        Public Event SAW_DIAGNOSTICRowDeleting As SAW_DIAGNOSTICRowChangeEventHandler
        Public Event SAW_DIAGNOSTICRowDeleted As SAW_DIAGNOSTICRowChangeEventHandler

        Public Sub New()
            Me.New(False)
        End Sub

        ''' <summary>
        ''' Expressions are applied only when initExpressions is True; the parameterless constructor
        ''' passes False.
        ''' </summary>
        Public Sub New(ByVal initExpressions As Boolean)
            Me.TableName = "SAW_DIAGNOSTIC"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then Me.InitExpressions
            Me.EndInit
        End Sub

        Friend Sub New(ByVal table As DataTable)
            DS_GUI_SWG.CopyTableSettings(Me, table)
        End Sub

        Public ReadOnly Property ResultColumn() As DataColumn
            Get
                Return Me.columnResult
            End Get
        End Property

        ''' <summary>
        ''' Column of the result's name, kept next to ResultColumn.
        ''' </summary>
        Public ReadOnly Property ResultNameColumn() As DataColumn
            Get
                Return Me.columnResultName
            End Get
        End Property

        ''' <summary>
        ''' Adds through Rows.Add, which raises the row events with Action Add.
        ''' </summary>
        Public Sub AddSAW_DIAGNOSTICRow(ByVal row As SAW_DIAGNOSTICRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SAW_DIAGNOSTICRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PubID() As Integer
            Get
                Return CType(Me("PubID"), Integer)
            End Get
            Set
                Me("PubID") = value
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

        Public Property ID() As Byte
            Get
                Return CType(Me("ID"), Byte)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        ''' <summary>
        ''' Result is a Byte here, unlike the text Result of SAW_PHASES_DIAGS.
        ''' </summary>
        Public Property Result() As Byte
            Get
                Return CType(Me("Result"), Byte)
            End Get
            Set
                Me("Result") = value
            End Set
        End Property

        ''' <summary>
        ''' Of this row's properties, only Measure has its own null test and null setter; reading it
        ''' while null throws, so IsMeasureNull comes first.
        ''' </summary>
        Public Property Measure() As Double
            Get
                Return CType(Me("Measure"), Double)
            End Get
            Set
                Me("Measure") = value
            End Set
        End Property

        ''' <summary>
        ''' Phase fields are Short, frequency bounds and power are Single, and means and spreads are
        ''' Double; each getter casts to its own type.
        ''' </summary>
        Public Property Rsn0PhaseSelected() As Short
            Get
                Return CType(Me("Rsn0PhaseSelected"), Short)
            End Get
            Set
                Me("Rsn0PhaseSelected") = value
            End Set
        End Property

        Public Property Rsn0NbPhasesDetected() As Short
            Get
                Return CType(Me("Rsn0NbPhasesDetected"), Short)
            End Get
            Set
                Me("Rsn0NbPhasesDetected") = value
            End Set
        End Property

        Public Property Rsn0FrequencyStDev() As Double
            Get
                Return CType(Me("Rsn0FrequencyStDev"), Double)
            End Get
            Set
                Me("Rsn0FrequencyStDev") = value
            End Set
        End Property

        Public Property Rsn0MMFRMean() As Double
            Get
                Return CType(Me("Rsn0MMFRMean"), Double)
            End Get
            Set
                Me("Rsn0MMFRMean") = value
            End Set
        End Property

        Public Property Rsn0PowerTx() As Single
            Get
                Return CType(Me("Rsn0PowerTx"), Single)
            End Get
            Set
                Me("Rsn0PowerTx") = value
            End Set
        End Property

        Public Property Rsn0MinFreq() As Single
            Get
                Return CType(Me("Rsn0MinFreq"), Single)
            End Get
            Set
                Me("Rsn0MinFreq") = value
            End Set
        End Property

        Public Property Rsn0MaxFreq() As Single
            Get
                Return CType(Me("Rsn0MaxFreq"), Single)
            End Get
            Set
                Me("Rsn0MaxFreq") = value
            End Set
        End Property

        Public Property Rsn0f0() As Double
            Get
                Return CType(Me("Rsn0f0"), Double)
            End Get
            Set
                Me("Rsn0f0") = value
            End Set
        End Property

        Public Property Rsn1PhaseSelected() As Short
            Get
                Return CType(Me("Rsn1PhaseSelected"), Short)
            End Get
            Set
                Me("Rsn1PhaseSelected") = value
            End Set
        End Property

        Public Property Rsn1NbPhasesDetected() As Short
            Get
                Return CType(Me("Rsn1NbPhasesDetected"), Short)
            End Get
            Set
                Me("Rsn1NbPhasesDetected") = value
            End Set
        End Property

        Public Property Rsn1FrequencyStDev() As Double
            Get
                Return CType(Me("Rsn1FrequencyStDev"), Double)
            End Get
            Set
                Me("Rsn1FrequencyStDev") = value
            End Set
        End Property

        Public Property Rsn1MMFRMean() As Double
            Get
                Return CType(Me("Rsn1MMFRMean"), Double)
            End Get
            Set
                Me("Rsn1MMFRMean") = value
            End Set
        End Property

        Public Property Rsn1PowerTx() As Single
            Get
                Return CType(Me("Rsn1PowerTx"), Single)
            End Get
            Set
                Me("Rsn1PowerTx") = value
            End Set
        End Property

        Public Property Rsn1MinFreq() As Single
            Get
                Return CType(Me("Rsn1MinFreq"), Single)
            End Get
            Set
                Me("Rsn1MinFreq") = value
            End Set
        End Property

        Public Property Rsn1MaxFreq() As Single
            Get
                Return CType(Me("Rsn1MaxFreq"), Single)
            End Get
            Set
                Me("Rsn1MaxFreq") = value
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

        ''' <summary>
        ''' Reading a DBNull DateArrival throws InvalidCastException, as the other getters of this
        ''' row do.
        ''' </summary>
        Public Property DateArrival() As Date
            Get
                Return CType(Me("DateArrival"), Date)
            End Get
            Set
                Me("DateArrival") = value
            End Set
        End Property

        Public Property LocalTemp() As Single
            Get
                Return CType(Me("LocalTemp"), Single)
            End Get
            Set
                Me("LocalTemp") = value
            End Set
        End Property

        ''' <summary>
        ''' Tests by column name rather than through a cached column field.
        ''' </summary>
        Public Function IsMeasureNull() As Boolean
            Return Me.IsNull("Measure")
        End Function

        ''' <summary>
        ''' Sets Measure to DBNull so that IsMeasureNull reports True.
        ''' </summary>
        Public Sub SetMeasureNull()
            Me("Measure") = Global.System.Convert.DBNull
        End Sub
    End Class

    Partial Public Class SAW_PHASESDataTable

        ''' <summary>
        ''' Adds through Rows.Add, which raises the row events with Action Add.
        ''' </summary>
        Public Sub AddSAW_PHASESRow(ByVal row As SAW_PHASESRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Rebinds the column fields of the clone, including the thirty-two Freq and Ordo phase
        ''' columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SAW_PHASESDataTable = CType(MyBase.Clone, SAW_PHASESDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SAW_PHASESDataTable()
        End Function

        ''' <summary>
        ''' Binds PubID, ValueIndex, SN_HTR and ID, then one Freq and one Ordo column for each phase
        ''' 0 to 7 of resonators 0 and 1.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnPubID = MyBase.Columns("PubID")
            Me.columnValueIndex = MyBase.Columns("ValueIndex")
            Me.columnSN_HTR = MyBase.Columns("SN_HTR")
            Me.columnID = MyBase.Columns("ID")
            Me.columnRsn0FreqPhase0 = MyBase.Columns("Rsn0FreqPhase0")
            Me.columnRsn0OrdoPhase0 = MyBase.Columns("Rsn0OrdoPhase0")
            Me.columnRsn0FreqPhase1 = MyBase.Columns("Rsn0FreqPhase1")
            Me.columnRsn0OrdoPhase1 = MyBase.Columns("Rsn0OrdoPhase1")
            Me.columnRsn0FreqPhase2 = MyBase.Columns("Rsn0FreqPhase2")
            Me.columnRsn0OrdoPhase2 = MyBase.Columns("Rsn0OrdoPhase2")
            Me.columnRsn0FreqPhase3 = MyBase.Columns("Rsn0FreqPhase3")
            Me.columnRsn0OrdoPhase3 = MyBase.Columns("Rsn0OrdoPhase3")
            Me.columnRsn0FreqPhase4 = MyBase.Columns("Rsn0FreqPhase4")
            Me.columnRsn0OrdoPhase4 = MyBase.Columns("Rsn0OrdoPhase4")
            Me.columnRsn0FreqPhase5 = MyBase.Columns("Rsn0FreqPhase5")
            Me.columnRsn0OrdoPhase5 = MyBase.Columns("Rsn0OrdoPhase5")
            Me.columnRsn0FreqPhase6 = MyBase.Columns("Rsn0FreqPhase6")
            Me.columnRsn0OrdoPhase6 = MyBase.Columns("Rsn0OrdoPhase6")
            Me.columnRsn0FreqPhase7 = MyBase.Columns("Rsn0FreqPhase7")
            Me.columnRsn0OrdoPhase7 = MyBase.Columns("Rsn0OrdoPhase7")
            Me.columnRsn1FreqPhase0 = MyBase.Columns("Rsn1FreqPhase0")
            Me.columnRsn1OrdoPhase0 = MyBase.Columns("Rsn1OrdoPhase0")
            Me.columnRsn1FreqPhase1 = MyBase.Columns("Rsn1FreqPhase1")
            Me.columnRsn1OrdoPhase1 = MyBase.Columns("Rsn1OrdoPhase1")
            Me.columnRsn1FreqPhase2 = MyBase.Columns("Rsn1FreqPhase2")
            Me.columnRsn1OrdoPhase2 = MyBase.Columns("Rsn1OrdoPhase2")
            Me.columnRsn1FreqPhase3 = MyBase.Columns("Rsn1FreqPhase3")
            Me.columnRsn1OrdoPhase3 = MyBase.Columns("Rsn1OrdoPhase3")
            Me.columnRsn1FreqPhase4 = MyBase.Columns("Rsn1FreqPhase4")
            Me.columnRsn1OrdoPhase4 = MyBase.Columns("Rsn1OrdoPhase4")
            Me.columnRsn1FreqPhase5 = MyBase.Columns("Rsn1FreqPhase5")
            Me.columnRsn1OrdoPhase5 = MyBase.Columns("Rsn1OrdoPhase5")
            Me.columnRsn1FreqPhase6 = MyBase.Columns("Rsn1FreqPhase6")
            Me.columnRsn1OrdoPhase6 = MyBase.Columns("Rsn1OrdoPhase6")
            Me.columnRsn1FreqPhase7 = MyBase.Columns("Rsn1FreqPhase7")
            Me.columnRsn1OrdoPhase7 = MyBase.Columns("Rsn1OrdoPhase7")
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class SAW_PHASESRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' The typed row of SAW_PHASES, created only through the table's row builder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PubID() As Integer
            Get
                Return CType(Me("PubID"), Integer)
            End Get
            Set
                Me("PubID") = value
            End Set
        End Property

        ''' <summary>
        ''' ValueIndex is a Byte; a null cell throws on read, as for the other getters here.
        ''' </summary>
        Public Property ValueIndex() As Byte
            Get
                Return CType(Me("ValueIndex"), Byte)
            End Get
            Set
                Me("ValueIndex") = value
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

        Public Property ID() As Byte
            Get
                Return CType(Me("ID"), Byte)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property

        ''' <summary>Gets or sets the frequency of a point of one phase of one resonator.</summary>
        Public Property Freq(ByVal idxResonator_ As Integer, ByVal idxPhase_ As Integer) As Single
            Get
                ' The column name is built from FMT_COL_FREQ_NAME with the resonator and phase
                ' index. The indexes must name one of the columns that InitVars binds, resonators
                ' 0 and 1 and phases 0 to 7, or the row indexer throws.
                Return CType(Me(String.Format(FMT_COL_FREQ_NAME, idxResonator_, idxPhase_)), Single)
            End Get
            Set
                ' Writes through the same formatted name, so the same index ranges apply to the
                ' setter.
                Me(String.Format(FMT_COL_FREQ_NAME, idxResonator_, idxPhase_)) = value
            End Set
        End Property

        ''' <summary>Gets or sets the magnitude of a point of one phase of one resonator.</summary>
        Public Property Ordo(ByVal idxResonator_ As Integer, ByVal idxPhase_ As Integer) As UShort
            Get
                ' Same naming rule with FMT_COL_ORDO_NAME. The cell is cast to UShort, so a DBNull
                ' cell throws on read.
                Return CType(Me(String.Format(FMT_COL_ORDO_NAME, idxResonator_, idxPhase_)), UShort)
            End Get
            Set
                ' Writes the magnitude through the formatted name, with the same index ranges as
                ' Freq.
                Me(String.Format(FMT_COL_ORDO_NAME, idxResonator_, idxPhase_)) = value
            End Set
        End Property
    End Class

End Class
