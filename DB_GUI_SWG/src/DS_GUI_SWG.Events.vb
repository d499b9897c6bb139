Option Strict Off
Option Explicit On

Partial Public Class DS_GUI_SWG
    Inherits Global.System.Data.DataSet

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SESSIONRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The table that raises a SESSION row event passes the row and its DataRowAction here. Row
        ''' and Action are read-only auto properties, so this constructor is the only place they are
        ''' set, and every handler of one raise sees the same pair.
        ''' </summary>
        Public Sub New(ByVal row As SESSIONRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        ''' <summary>
        ''' Holds the row object itself, not a copy of its values, so a handler reads the row as it
        ''' stands in the table at the moment it looks.
        ''' </summary>
        Public ReadOnly Property Row() As SESSIONRow

        ''' <summary>
        ''' Says what happened to the row: for example Add when Rows.Add inserts it, Change for an
        ''' edit, Delete, Commit when AcceptChanges accepts it and Rollback when RejectChanges
        ''' undoes it.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
    End Class

    ''' <summary>
    ''' Handler shape for SESSION row events, in the sender plus EventArgs pattern, so a handler
    ''' reads the typed e.Row without casting from DataRow.
    ''' </summary>
    Public Delegate Sub SESSIONRowChangeEventHandler(ByVal sender As Object, ByVal e As SESSIONRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SITESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Stores both arguments as given. Neither is checked, so a Nothing row stays Nothing and a
        ''' handler that dereferences Row without a test would throw.
        ''' </summary>
        Public Sub New(ByVal row As SITESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SITESRow

        ''' <summary>
        ''' With Delete, a handler running in the Deleted stage can no longer read the current
        ''' values of Row; it reads them with DataRowVersion.Original instead.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SITESRowChangeEventHandler(ByVal sender As Object, ByVal e As SITESRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class USERRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The overrides of HTR_SAW, PHASES and SAW_PHASES_DIAGS build a new instance of their
        ''' argument class for each raise, so handlers cannot carry state from one event to the next
        ''' through this object.
        ''' </summary>
        Public Sub New(ByVal row As USERRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As USERRow

        ''' <summary>
        ''' Commit appears when AcceptChanges accepts a row, as SetMeasure and
        ''' DSController.CreateDataSet call it. A handler that cares only about edits filters on
        ''' Action.
        ''' </summary>
        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub USERRowChangeEventHandler(ByVal sender As Object, ByVal e As USERRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class GROUP_PARAM_TYPERowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' An exception thrown by a handler of a Changing event goes back to the code that made the
        ''' change, and the change is not applied. A Changing handler can therefore act as a
        ''' validator through this argument.
        ''' </summary>
        Public Sub New(ByVal row As GROUP_PARAM_TYPERow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As GROUP_PARAM_TYPERow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub GROUP_PARAM_TYPERowChangeEventHandler(ByVal sender As Object, ByVal e As GROUP_PARAM_TYPERowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class GROUPTYPERowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' GROUPTYPE rows are among the reference rows that DSController.CreateDataSet reads with
        ''' ReadXml. Handlers attached to DtsGUI's tables after it is built see none of those
        ''' additions.
        ''' </summary>
        Public Sub New(ByVal row As GROUPTYPERow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As GROUPTYPERow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub GROUPTYPERowChangeEventHandler(ByVal sender As Object, ByVal e As GROUPTYPERowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SAW_TYPERowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Arguments for SAW_TYPE rows, the table that SetSensor consults by ProductID before it
        ''' accepts a sensor.
        ''' </summary>
        Public Sub New(ByVal row As SAW_TYPERow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SAW_TYPERow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SAW_TYPERowChangeEventHandler(ByVal sender As Object, ByVal e As SAW_TYPERowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ANTENNAPAIRRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Writing to e.Row inside a Changed handler raises a new Changing and Changed pair for the
        ''' same row. Such a handler needs a guard against running again on its own edit.
        ''' </summary>
        Public Sub New(ByVal row As ANTENNAPAIRRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As ANTENNAPAIRRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub ANTENNAPAIRRowChangeEventHandler(ByVal sender As Object, ByVal e As ANTENNAPAIRRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SAW_DIAG_RESULTRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row is typed as SAW_DIAG_RESULTRow. The raising table casts e.Row from
        ''' DataRowChangeEventArgs, as the HTR_SAW overrides do with CType, so a row of another type
        ''' would fail in that cast before this constructor runs.
        ''' </summary>
        Public Sub New(ByVal row As SAW_DIAG_RESULTRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SAW_DIAG_RESULTRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SAW_DIAG_RESULTRowChangeEventHandler(ByVal sender As Object, ByVal e As SAW_DIAG_RESULTRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PDD_PROBERowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Events with these arguments run synchronously on the thread that changed the row. A
        ''' handler that touches Windows Forms controls must be on the UI thread or marshal to it.
        ''' </summary>
        Public Sub New(ByVal row As PDD_PROBERow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PDD_PROBERow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub PDD_PROBERowChangeEventHandler(ByVal sender As Object, ByVal e As PDD_PROBERowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class GROUP_PARAMRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Holds no copy of column values. To compare before and after in a Changed handler, read
        ''' e.Row with DataRowVersion.Original and DataRowVersion.Current; an added row has no
        ''' Original version.
        ''' </summary>
        Public Sub New(ByVal row As GROUP_PARAMRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As GROUP_PARAMRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub GROUP_PARAMRowChangeEventHandler(ByVal sender As Object, ByVal e As GROUP_PARAMRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PDD_MEASURESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Several column writes made between BeginEdit and EndEdit on one row give a single Change
        ''' pair at EndEdit, rather than one pair per column.
        ''' </summary>
        Public Sub New(ByVal row As PDD_MEASURESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PDD_MEASURESRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub PDD_MEASURESRowChangeEventHandler(ByVal sender As Object, ByVal e As PDD_MEASURESRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PDD_COMMITRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Rollback comes from RejectChanges, which puts the row back to its last accepted values.
        ''' An added row that is rejected leaves the table.
        ''' </summary>
        Public Sub New(ByVal row As PDD_COMMITRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PDD_COMMITRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub PDD_COMMITRowChangeEventHandler(ByVal sender As Object, ByVal e As PDD_COMMITRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class ENV_MEASURESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Handlers run inside the call that changed the row, so a slow handler delays every add,
        ''' edit or delete of these rows.
        ''' </summary>
        Public Sub New(ByVal row As ENV_MEASURESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As ENV_MEASURESRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub ENV_MEASURESRowChangeEventHandler(ByVal sender As Object, ByVal e As ENV_MEASURESRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SAW_MEASURESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Row and Action name no column. To learn which column changed, a handler compares row
        ''' versions or uses the table's ColumnChanged event.
        ''' </summary>
        Public Sub New(ByVal row As SAW_MEASURESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SAW_MEASURESRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SAW_MEASURESRowChangeEventHandler(ByVal sender As Object, ByVal e As SAW_MEASURESRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class HTR_TYPERowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' HTR_TYPE rows are filled by HTR_TYPEDataTable.AutoFill inside
        ''' DSController.CreateDataSet, before any handler can attach to DtsGUI.
        ''' </summary>
        Public Sub New(ByVal row As HTR_TYPERow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As HTR_TYPERow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub HTR_TYPERowChangeEventHandler(ByVal sender As Object, ByVal e As HTR_TYPERowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PDD_LASTMEASURERowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Action tells what triggered the event; the row's RowState tells whether it is Added,
        ''' Modified or Unchanged at the moment the handler runs.
        ''' </summary>
        Public Sub New(ByVal row As PDD_LASTMEASURERow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PDD_LASTMEASURERow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub PDD_LASTMEASURERowChangeEventHandler(ByVal sender As Object, ByVal e As PDD_LASTMEASURERowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class HTRRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The sender is typed Object. Where a table's overrides pass Me, as the HTR_SAW overrides
        ''' do, a handler can cast it back to the typed table.
        ''' </summary>
        Public Sub New(ByVal row As HTRRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As HTRRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub HTRRowChangeEventHandler(ByVal sender As Object, ByVal e As HTRRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SAW_SENSORRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' SAW_SENSOR rows are the source that SetSensor copies from. An event of this type reports
        ''' a change to that source, not to HTR_SAW places already filled from it, which keep their
        ''' copied values.
        ''' </summary>
        Public Sub New(ByVal row As SAW_SENSORRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SAW_SENSORRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SAW_SENSORRowChangeEventHandler(ByVal sender As Object, ByVal e As SAW_SENSORRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class HTR_SAW_MEASURESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' HTR_SAW_MEASURESDataTable declares its four row events with this argument type. Its
        ''' AddHTR_SAW_MEASURESRow goes through Rows.Add, which reports Action Add.
        ''' </summary>
        Public Sub New(ByVal row As HTR_SAW_MEASURESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As HTR_SAW_MEASURESRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub HTR_SAW_MEASURESRowChangeEventHandler(ByVal sender As Object, ByVal e As HTR_SAW_MEASURESRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PHASESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' PHASESDataTable raises these after the base handlers have run, with the table as sender
        ''' and a PHASESRow cast from the base arguments.
        ''' </summary>
        Public Sub New(ByVal row As PHASESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PHASESRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub PHASESRowChangeEventHandler(ByVal sender As Object, ByVal e As PHASESRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class HTR_PDD_MEASURESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Arguments for the measure rows that SetMeasure adds and that CheckTableSize removes. A
        ''' removal through Rows.Remove is reported as Delete.
        ''' </summary>
        Public Sub New(ByVal row As HTR_PDD_MEASURESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As HTR_PDD_MEASURESRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub HTR_PDD_MEASURESRowChangeEventHandler(ByVal sender As Object, ByVal e As HTR_PDD_MEASURESRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SAW_PHASES_DIAGSRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Raised by the SAW_PHASES_DIAGS overrides. RemoveSAW_PHASES_DIAGSRow uses Rows.Remove, so
        ''' removing a row there yields Deleting and Deleted with Action Delete.
        ''' </summary>
        Public Sub New(ByVal row As SAW_PHASES_DIAGSRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SAW_PHASES_DIAGSRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SAW_PHASES_DIAGSRowChangeEventHandler(ByVal sender As Object, ByVal e As SAW_PHASES_DIAGSRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PDD_CHANNELRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Two instances are never shared between raises. A handler that keeps the argument after
        ''' returning keeps only a reference to the row, which may have changed or left the table by
        ''' the time it is read.
        ''' </summary>
        Public Sub New(ByVal row As PDD_CHANNELRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PDD_CHANNELRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub PDD_CHANNELRowChangeEventHandler(ByVal sender As Object, ByVal e As PDD_CHANNELRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PDD_INSTALLRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' A handler added to a typed event receives only changes made after it was attached; rows
        ''' already in the table produce no event for it.
        ''' </summary>
        Public Sub New(ByVal row As PDD_INSTALLRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As PDD_INSTALLRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub PDD_INSTALLRowChangeEventHandler(ByVal sender As Object, ByVal e As PDD_INSTALLRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class GROUPRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' GROUPDataTable declares GROUPRowChanging with this delegate. InitDefaultName's write to
        ''' Name is one of the edits that such a change event describes.
        ''' </summary>
        Public Sub New(ByVal row As GROUPRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As GROUPRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub GROUPRowChangeEventHandler(ByVal sender As Object, ByVal e As GROUPRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class HTR_SAWRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' DefaultInit adds the places one at a time with Rows.Add, so an HTR_SAW handler sees one
        ''' Add per place rather than one event for the whole batch.
        ''' </summary>
        Public Sub New(ByVal row As HTR_SAWRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As HTR_SAWRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub HTR_SAWRowChangeEventHandler(ByVal sender As Object, ByVal e As HTR_SAWRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SAW_DIAGNOSTICRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' SAW_DIAGNOSTICDataTable declares its four row events with this argument type.
        ''' </summary>
        Public Sub New(ByVal row As SAW_DIAGNOSTICRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SAW_DIAGNOSTICRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SAW_DIAGNOSTICRowChangeEventHandler(ByVal sender As Object, ByVal e As SAW_DIAGNOSTICRowChangeEvent)

    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class SAW_PHASESRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Last of the row-event argument classes. All of them share the same shape: a typed Row, a
        ''' DataRowAction and a matching delegate with sender and arguments.
        ''' </summary>
        Public Sub New(ByVal row As SAW_PHASESRow, ByVal action As DataRowAction)
            Me.Row = row
            Me.Action = action
        End Sub

        Public ReadOnly Property Row() As SAW_PHASESRow

        Public ReadOnly Property Action() As DataRowAction
    End Class

    Public Delegate Sub SAW_PHASESRowChangeEventHandler(ByVal sender As Object, ByVal e As SAW_PHASESRowChangeEvent)

End Class
