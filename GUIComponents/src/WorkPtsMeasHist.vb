Imports System.ComponentModel
Imports DB_GUI_SWG

''' <summary>
''' Work points measures history component.
''' </summary>
Public Class WorkPtsMeasHist
    Inherits SAWViewer

    ' --- CONSTANTS ---

    ''' <summary>
    ''' Format for result filter.
    ''' </summary>
    Public Const FMT_RESULT_FILTER As String = "ResultName = '{0}'"

    ' --- MEMBERS ---

    ''' <summary>
    ''' Only done diagnostic must be displayed.
    ''' </summary>
    Protected booOnlyFound As Boolean = False

    ''' <summary>
    ''' Selected Diagnostic result.
    ''' </summary>
    Protected enmResult As SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult = SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult._ALL

    ''' <summary>
    ''' Id of last pub taken into account if frozen.
    ''' </summary>
    Protected idLastPubForFreeze As Integer = -1

    ''' <summary>
    ''' Must events from BSC be ignored ?
    ''' </summary>
    Protected booIgnoreBscEvt As Boolean = False

    ' --- CONSTRUCTOR ---

    Public Sub New()
        InitializeComponent()
    End Sub

    ' --- PRIVATE METHODS ---

    ''' <summary>
    ''' Refresh filter. 
    ''' </summary>
    ''' <returns>True if filters updated, false if not.</returns>
    Protected Overrides Function UpdateFilter() As Boolean

        Dim lst As New List(Of String)

        Try
            If BscDiags IsNot Nothing AndAlso DtsGUI IsNot Nothing AndAlso ObjHTR IsNot Nothing Then
                'General
                lst.Add(DS_GUI_SWG.FilterOnHTRSAW(ObjHTR.SNMain, idSAW))
                'ResultName
                If enmResult <> SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult._ALL Then lst.Add(String.Format(FMT_RESULT_FILTER, enmResult))
                'PubID
                If idLastPubForFreeze > 0 Then lst.Add("PubID <= " & idLastPubForFreeze)
                ' All clauses must match at once; this replaces the designer's "PubID=-1", which
                ' keeps the grid empty until the first update.
                BscDiags.Filter = Join(lst.ToArray, " AND ")
                ' Reselects after filtering so idPub matches the new first row, the newest one
                ' given the descending sort.
                Select1stPub()
                Return True
            Else
                ' Without the binding source, data set or HTR, the filter is left unchanged and
                ' the SAW id is cleared.
                idSAW = 0
            End If
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try

        ' Reached when a prerequisite is missing or building the filter failed.
        Return False
    End Function

    ''' <summary>
    ''' Update temperature formatting string.
    ''' </summary>
    Protected Friend Overrides Sub UpdateTempUnit()
        Try
            ' The unit suffix replaces the designer's fixed °C; "##0" still rounds to whole
            ' degrees.
            ColMeasure.DefaultCellStyle.Format = "##0" & ObjHTR.FormattedTempUnit
            ColLocalTemp.DefaultCellStyle.Format = "##0" & ObjHTR.FormattedTempUnit
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Select the 1st Pub.
    ''' Pub Id will be extracted and events will be raised.
    ''' </summary>
    Protected Friend Sub Select1stPub()
        Try
            BscDiags.MoveFirst()
            ExtractPubID()
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Extract PubID from selected line (current line in binding source).
    ''' </summary>
    Protected Friend Sub ExtractPubID()
        Try
            Dim rowDiag As DS_GUI_SWG.SAW_DIAGNOSTICRow = CurrentDiag
            ' An empty filtered list leaves no current row, giving -1.
            If rowDiag Is Nothing Then idPub = -1 Else idPub = rowDiag.PubID
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Process a freeze operation.
    ''' </summary>
    ''' <param name="booFreeze_">New state.</param>
    Protected Overridable Sub ProcessFreeze(ByVal booFreeze_ As Boolean)
        Try
            If booFreeze_ Then
                ' The grid then shows only rows with PubID up to this value, so later publications
                ' stay hidden until unfrozen.
                idLastPubForFreeze = DtsGUI.SAW_PHASES.IDLastPub(ObjHTR.SNMain, idSAW)
            Else
                idLastPubForFreeze = -1
            End If
            UpdateFilter()
        Catch ex As Exception
            Core.ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Changing row in the binding source.
    '''       Selected value extracted and change event raised.
    ''' </summary>
    Private Sub BscDiags_CurrentChanged(sender As Object, e As EventArgs) Handles BscDiags.CurrentChanged
        ' idPub is updated before the event is raised, so handlers read the new value.
        ExtractPubID()
        OnEvtSelectedPubChange(e)
    End Sub

    ''' <summary>
    ''' Process a data error in the grid.
    ''' </summary>
    ''' <param name="sender">DataGrid.</param>
    ''' <param name="e">Arguments (used to avoid default error message).</param>
    Private Sub DgvDiags_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvDiags.DataError
        ' Handled here so the grid does not show its default error dialog.
        Core.ErrorManager.ErrorGrid(sender, e, Nothing, False)
    End Sub

    ' --- EVENTS ---

    ''' <summary>
    ''' Raised on selecting a new row (Pub selected)
    ''' </summary>
    Public Event EvtSelectedPubChange As EventHandler

    ''' <summary>
    ''' Raised on selecting a new row (Pub selected)
    ''' </summary>
    ''' <param name="e">Event parameters.</param>
    Protected Overridable Sub OnEvtSelectedPubChange(e As EventArgs)
        RaiseEvent EvtSelectedPubChange(Me, e)
    End Sub

    ' --- PROPERTIES ---

    ''' <summary>
    ''' Get or set a value indicating if only done diagnostic must be displayed on the grid.
    ''' </summary>
    <Description("Get or set a value indicating if only done diagnostic must be displayed on the grid.")>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property OnlyFound As Boolean
        Get
            Return booOnlyFound
        End Get
        Set(value As Boolean)
            booOnlyFound = value
            If booOnlyFound Then
                ' Only DONE diagnostics pass the result filter; clearing the flag removes that
                ' clause.
                enmResult = SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult.FOUND
            Else
                enmResult = SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult._ALL
            End If
            UpdateFilter()
        End Set
    End Property

    ''' <summary>
    ''' Get or set a value indicating if component is frozen.
    ''' </summary>
    <Description("Get or set a value indicating if component is frozen.")>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Frozen As Boolean
        Get
            ' Freezing stores a positive PubID cap, so -1 or any id of 0 or less reads as not
            ' frozen.
            Return idLastPubForFreeze > 0
        End Get
        Set(value As Boolean)
            ' ProcessFreeze runs only on a real change, so freezing again while frozen keeps the
            ' earlier cap instead of moving it to a newer pub.
            If value <> Frozen Then
                'Process change
                ProcessFreeze(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get the current diagnostic row.
    ''' </summary>
    <Description("Get the current diagnostic row.")>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property CurrentDiag As DS_GUI_SWG.SAW_DIAGNOSTICRow
        Get
            Try
                ' Rows come from a DataTable, so Current is a DataRowView wrapping the typed row.
                If BscDiags.Current IsNot Nothing Then Return DirectCast(DirectCast(BscDiags.Current, DataRowView).Row, DS_GUI_SWG.SAW_DIAGNOSTICRow)
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Get the number of the selected phase in base 0 for the specified resonator.
    ''' </summary>
    <Description("Get the number of the selected phase in base 0 for the spezcified resonator.")>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Default ReadOnly Property NumPhaseSelected(iRsn_ As Integer) As Integer
        Get
            Try
                If BscDiags.Current IsNot Nothing Then
                    With CurrentDiag
                        If .Result = SAWSensor.SAWDiagnosticValues.SAWDiagnosticResult.FOUND Then
                            ' Integer division maps the phase in degrees to a base-0 index, e.g.
                            ' 135 \ 45 = 3 and 170 \ 45 = 3.
                            If iRsn_ = 0 Then Return .Rsn0PhaseSelected \ 45 Else Return .Rsn1PhaseSelected \ 45
                        End If
                    End With
                End If
            Catch ex As Exception
                Core.ErrorManager.ProcessError(ex, "")
            End Try
            ' -1 when there is no current row, the result is not DONE, or reading the row failed.
            Return -1
        End Get
    End Property

End Class
