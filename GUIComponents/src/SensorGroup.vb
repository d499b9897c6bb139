' A panel that edits one SAW sensor group. It binds its grids and fields to binding sources
' filtered from the group's Tuple, accepts sensor drops onto the SAW grid, and clears a sensor's
' or the group's Configured flag when it is deleted. Assigning SAWGroup runs InitGroup, which sets
' every filter and takes the HTR from the group. Removals go through ObjHTR.NotifyRemoveSAW.
' Entering the panel makes it the container's current panel, and leaving it commits the group
' fields. Several handlers commit edits at once because Mono's grid raises fewer events.
Imports Core
Imports GUIController

Public Class SensorGroup
    Inherits BasePageForHTR

    ''' <summary>
    ''' Assigned only by InitGroup (the SAWGroup setter). LoadAntennaPairs and the drop handler read
    ''' it without a check of their own, so a group must be assigned before they run.
    ''' </summary>
    Protected objSAWGroup As SAWSensor.SAWSensorsGroup = Nothing         'Handle the selected SAW group
    ''' <summary>
    ''' Set by SetGroupContainer. OnEnter writes this panel into it as the current group panel.
    ''' </summary>
    Protected WithEvents GroupContainer As SensorGroups = Nothing

#Region "Public functions"
    ''' <summary>
    ''' InitPanel runs after InitializeComponent because the grids and columns it sets up are
    ''' created by the designer call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitPanel()

    End Sub
    ''' <summary>
    ''' Initialize texts and localization
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overrides Sub InitTexts()
        UpdateTempUnit()
        Try
            'Columns'titles
            ColParamAlarmValue.HeaderText = Texts.CMP_SAWG_COLPARAMALARM
            ColParamWarningValue.HeaderText = Texts.CMP_SAWG_COLPARAMWARN
            ColParamDuration.HeaderText = Texts.CMP_SAWG_COLPARAMDUR
            ColSAWName.HeaderText = Texts.CMP_SAWG_COLSAWNAME
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    Protected Friend Overrides Sub UpdateTempUnit()
        Dim uniteTemp As String = String.Empty

        Try
            ' With no HTR the unit stays empty, so both labels show their format text with an
            ' empty unit.
            If (Not ObjHTR Is Nothing) Then uniteTemp = ObjHTR.FormattedTempUnit
            ' UpdateTempUnit has its own Try, so these labels are set even when a header
            ' assignment in InitTexts later throws.
            LblOverheating.Text = String.Format(Texts.CMP_SAWG_FMT_OVH, uniteTemp)
            LblDeviation.Text = String.Format(Texts.CMP_SAWG_FMT_DEV, uniteTemp)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    Protected Sub InitPanel()
        Try
            ' With AutoGenerateColumns off, each grid shows only its designer columns, not every
            ' field of the bound table.
            DgvSAW.AutoGenerateColumns = False
            DgvParams.AutoGenerateColumns = False
            ColSAWName.ReadOnly = False
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    Protected Sub InitGroup(ByVal group_ As SAWSensor.SAWSensorsGroup)
        Try
            ' The field is stored before the Nothing check. Passing Nothing clears the group but
            ' leaves the earlier filters and HTR as they were.
            objSAWGroup = group_
            If (objSAWGroup Is Nothing) Then Exit Sub
            ' Sensors, parameters and antenna pairs are filtered first, and the group row filter
            ' comes last. ResetBindings then follows that last filter, as the comment below
            ' explains.
            bscSAW.Filter = objSAWGroup.Tuple.AllSAWFilter
            BscGroupParams.Filter = objSAWGroup.Tuple.GpaFilter
            LoadAntennaPairs()
            BscGroup.Filter = objSAWGroup.Tuple.MyFilter
            ' The bound controls read the group row again: under Mono they keep showing what was
            ' typed before a Restore (RejectChanges) when the filter stays the same.
            BscGroup.ResetBindings(False)
            ' The panel's HTR is taken from the group, so it changes whenever a different group is
            ' assigned.
            Me.HTR = objSAWGroup.HTR
            DgvSAW.Refresh()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    Protected Friend Sub LoadAntennaPairs()
        Try
            ' When no group has been assigned, reading Tuple throws; the exception is reported
            ' through ErrorManager and the filter stays as it was.
            BscAnt.Filter = objSAWGroup.Tuple.AntFilter
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    Protected Sub DeleteSAWSensorsGroup()
        ' Without an HTR or a group this does nothing. Otherwise the order is: notify the HTR,
        ' clear the group's Configured flag, then dispose the panel. The control must not be used
        ' after this call.
        If (HTR Is Nothing) OrElse (SAWGroup Is Nothing) Then Exit Sub
        Try
            NotifyDeleteGroup()
            SAWGroup.Configured = False
            Me.Dispose()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Has the EventHandler shape, so it can be passed wherever such a callback is taken. It only
    ''' sends the removal notice.
    ''' </summary>
    Protected Sub CallbackDragSAW(ByVal sender As Object, ByVal e As EventArgs)
        NotifyDeleteGroup()
    End Sub
    Protected Sub NotifyDeleteGroup()
        Try
            ObjHTR.NotifyRemoveSAW()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    Protected Friend Sub SetGroupContainer(ByVal grCnt_ As SensorGroups)
        GroupContainer = grCnt_
    End Sub
    ''' <summary>
    ''' Returns the HTR_SAW row bound to the grid row at the point, or Nothing when no row is there
    ''' or an error occurs. The drag handlers pass DragEventArgs X and Y, which are screen
    ''' coordinates, together with fromDrag_ = True.
    ''' </summary>
    Protected Function GetSawRowAtPoint(ByVal X_ As Integer, ByVal Y_ As Integer, ByVal fromDrag_ As Boolean) As DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow
        Dim dgv_row As DataGridViewRow = Nothing

        Try
            If (Tools.GetGridRowAtPoint(DgvSAW, X_, Y_, dgv_row, fromDrag_)) Then Return DirectCast(CType(dgv_row.DataBoundItem, DataRowView).Row, DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return Nothing
    End Function
#End Region

#Region "Events"

    ''' <summary>
    ''' Evènement déclanché lors du clic souris sur le panel
    ''' </summary>
    ''' <remarks></remarks>
    Public Event EvtGroupPanelSelected As EventHandler

    ''' <summary>
    ''' Déclancheur de l'évènement EvtGroupPanelSelected
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub OnEvtGroupPanelSelected(e As EventArgs)
        RaiseEvent EvtGroupPanelSelected(Me, e)
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        MyBase.OnEnter(e)
        ' The container is told about this panel only when one has been set.
        If (Not GroupContainer Is Nothing) Then GroupContainer.CurrentGroupPanel = Me
    End Sub
    ''' <summary>
    ''' Quitte le mode édition du binding source (sauvegarde des changements)
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub OnLeave(e As EventArgs)
        Try
            ' EndEdit pushes pending edits in the group fields into the bound row before focus
            ' moves. Errors are reported, and the base OnLeave still runs.
            Me.BscGroup.EndEdit()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        MyBase.OnLeave(e)
    End Sub

    Private Sub DgvSAW_UserDeletingRow(sender As Object, e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles DgvSAW.UserDeletingRow
        Try
            ' Cancelling keeps the grid from removing the row, so the sensor's slot stays in the
            ' table. Only its Configured flag is cleared, and then the HTR is notified.
            e.Cancel = True
            Dim curent_row As DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow = DirectCast(CType(e.Row.DataBoundItem, DataRowView).Row, DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow)
            curent_row.Configured = False : ObjHTR.NotifyRemoveSAW()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The Delete key hands each selected sensor to DgvSAW_UserDeletingRow. The grid deletes no
    ''' row itself (AllowUserToDeleteRows is off): Mono's grid raises no UserDeletingRow for that
    ''' key and would delete the sensor's place from HTR_SAW.
    ''' </summary>
    Private Sub DgvSAW_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvSAW.KeyDown
        If e.KeyCode <> Keys.Delete Then Exit Sub
        ' Each selected row goes through the same handler with fresh event args, so the Cancel it
        ' sets does not affect the key press.
        For Each row As DataGridViewRow In DgvSAW.SelectedRows
            DgvSAW_UserDeletingRow(sender, New DataGridViewRowCancelEventArgs(row))
        Next
    End Sub

    'Handle droping of sensors on DGV_SAW
    Private Sub DgvSAW_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles DgvSAW.DragDrop
        Try
            Dim src As SAWSensor.DragSAW
            ' Only a DragSAW payload is accepted; any other drop is ignored.
            If (e.Data.GetDataPresent(GetType(SAWSensor.DragSAW))) Then
                src = CType(e.Data.GetData(GetType(SAWSensor.DragSAW)), SAWSensor.DragSAW)
            Else
                Exit Sub
            End If

            'Find first free SAW or get the row at mouse pointer
            Dim sng_row As DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow

            ' The row under the pointer takes priority. For example, a drop below the last row
            ' finds no row, so the group's first free SAW is used instead. If neither exists, the
            ' drop is discarded.
            sng_row = GetSawRowAtPoint(e.X, e.Y, True)
            If (sng_row Is Nothing) Then sng_row = objSAWGroup.Tuple.FirstFreeSAW
            If (sng_row Is Nothing) Then Exit Sub 'No SAW available

            'Assign Sensor to GROUP and SAW
            objSAWGroup.Configured = True
            ' The group was marked configured just above, so it stays configured even when
            ' SetSensor rejects the sensor here.
            If (Not sng_row.SetSensor(src.SAWSensorRow)) Then
                ' On rejection, the sensor's product type is looked up by ProductID to name it in
                ' the message. When no type matches, the handler exits without a message.
                Dim SAWT As DB_GUI_SWG.DS_GUI_SWG.SAW_TYPERow = DB_GUI_SWG.DSController.DtsGUI.SAW_TYPE.FindByProductID(src.SAWSensorRow.ProductID)
                If (SAWT Is Nothing) Then Exit Sub
                Dim msg As String = String.Format(Texts.CMP_SAWG_MSG_SAW_NOT_COMPATIBLE, SAWT.ProductString)
                MessageBox.Show(msg, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The sensor object bound to the receiving row is passed as sender to the drag
            ' source's callback. This lets the source know which sensor took the drop.
            Dim csw As SAWSensor.SAWSensor = CType(sng_row.BindObject, SAWSensor.SAWSensor)
            Dim hdlr As EventHandler = src.CallbackDrag
            If (Not hdlr Is Nothing) Then hdlr(csw, New EventArgs)

            DgvSAW.Refresh()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub DgvSAW_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles DgvSAW.DragOver
        Dim grd_row As DataGridViewRow = Nothing
        Try
            ' The row under the pointer is selected to show the target. The effect is set to All
            ' either way, so a drop is allowed anywhere on the grid and falls back to the first
            ' free SAW.
            If (Tools.GetGridRowAtPoint(DgvSAW, e.X, e.Y, grd_row, True)) Then grd_row.Selected = True
            e.Effect = DragDropEffects.All
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Handles clicking sensor Name which it is readonly by default
    ''' </summary>
    Private Sub DgvSAW_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvSAW.CellContentClick
        Try
            ' A content click in the name column unlocks both the column and that one cell for
            ' editing.
            If (ColSAWName.Equals(DgvSAW.Columns(e.ColumnIndex))) Then
                ColSAWName.ReadOnly = False : DgvSAW.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub DgvSAW_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvSAW.DataError
        ErrorManager.ErrorGrid(sender, e, Nothing, False)
    End Sub

    Private Sub DgvParams_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvParams.CellEndEdit
        Try
            ' The header row, the check box column and the name column are skipped. In any other
            ' cell, text that Tools.StrToDouble parses is written back as a Double; otherwise the
            ' cell keeps what was typed.
            If (e.RowIndex < 0) OrElse (e.ColumnIndex = ColParamEnabled.Index) Then Exit Sub
            If (e.ColumnIndex = ColParamName.Index) Then Exit Sub
            Dim txt_value As String = DgvParams.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
            Dim val_double As Double

            If (Tools.StrToDouble(txt_value, val_double)) Then
                DgvParams.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = val_double
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    'checkbox load information after click on cell without put out the focus' cell
    Private Sub DgvParams_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DgvParams.CurrentCellDirtyStateChanged
        Try
            If (DgvParams.IsCurrentCellDirty) Then
                ' Only check box cells are committed at once, so a tick reaches the data source
                ' without leaving the cell. Text cells wait for the end of the edit.
                If (DgvParams.CurrentCell.GetType.Equals(GetType(System.Windows.Forms.DataGridViewCheckBoxCell))) Then
                    DgvParams.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End If
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A click on the relay box is committed at once, as the handler above does: Mono's grid
    ''' raises no CurrentCellDirtyStateChanged.
    ''' </summary>
    Private Sub DgvParams_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvParams.CellContentClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = ColParamEnabled.Index Then DgvParams.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub DgvParams_CurrentCellChanged(sender As Object, e As EventArgs) Handles DgvParams.CurrentCellChanged
        Try
            ' Moving to another cell ends the grid edit and then pushes it into BscGroupParams, so
            ' each finished cell lands in the bound row.
            DgvParams.EndEdit() : BscGroupParams.EndEdit()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub DgvParams_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvParams.DataError
        ErrorManager.ErrorGrid(sender, e, Nothing, False)
    End Sub

    Private Sub ChkGroupPanel_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkGroupPanel.CheckedChanged
        Dim selected As Boolean = ChkGroupPanel.Checked
        With ChkGroupPanel
            ' When checked, the text uses SelectCol and the fields take the check box's checked
            ' back colour. When unchecked, they use the form colour and the check box's own back
            ' colour.
            .ForeColor = If(selected, My.Settings.SelectCol, My.Settings.FormForeColor)
            TxtGroupName.BackColor = If(selected, .FlatAppearance.CheckedBackColor, .BackColor)
            CboGroupType.BackColor = If(selected, .FlatAppearance.CheckedBackColor, .BackColor)
            CboAntPair.BackColor = If(selected, .FlatAppearance.CheckedBackColor, .BackColor)
            LblOverheating.BackColor = If(selected, .FlatAppearance.CheckedBackColor, .BackColor)
            LblDeviation.BackColor = If(selected, .FlatAppearance.CheckedBackColor, .BackColor)
        End With
    End Sub

    Private Sub ChkGroupPanel_MouseEnter(sender As System.Object, e As System.EventArgs) Handles ChkGroupPanel.MouseEnter
        With ChkGroupPanel
            ' While hovering, all fields take the form back colour. MouseLeave restores them by
            ' the same Checked rule as CheckedChanged.
            TxtGroupName.BackColor = My.Settings.FormBackColor
            CboGroupType.BackColor = My.Settings.FormBackColor
            CboAntPair.BackColor = My.Settings.FormBackColor
            LblOverheating.BackColor = My.Settings.FormBackColor
            LblDeviation.BackColor = My.Settings.FormBackColor
        End With
    End Sub

    Private Sub ChkGroupPanel_MouseLeave(sender As System.Object, e As System.EventArgs) Handles ChkGroupPanel.MouseLeave
        With ChkGroupPanel
            TxtGroupName.BackColor = If(.Checked, .FlatAppearance.CheckedBackColor, .BackColor)
            CboGroupType.BackColor = If(.Checked, .FlatAppearance.CheckedBackColor, .BackColor)
            CboAntPair.BackColor = If(.Checked, .FlatAppearance.CheckedBackColor, .BackColor)
            LblOverheating.BackColor = If(.Checked, .FlatAppearance.CheckedBackColor, .BackColor)
            LblDeviation.BackColor = If(.Checked, .FlatAppearance.CheckedBackColor, .BackColor)
        End With
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Hidden keeps the designer from writing the group into generated code. The setter goes
    ''' through InitGroup, so each assignment rebinds the whole panel.
    ''' </summary>
    <System.ComponentModel.Description("Get or set SAW sensors group object."), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SAWGroup() As SAWSensor.SAWSensorsGroup
        Get
            Return objSAWGroup
        End Get
        Set(value As SAWSensor.SAWSensorsGroup)
            InitGroup(value)
        End Set
    End Property

#End Region

    Private Sub CboAntPair_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles CboAntPair.SelectedValueChanged
        If (Not CboAntPair.SelectedValue Is Nothing) Then
            ' "&&" shows as a single ampersand, because a Label treats one & as a mnemonic prefix
            ' by default. For example, a selected value of 3 reads "Antenna pair 3A & 3B".
            LblAntPair.Text = "Antenna pair " + CboAntPair.SelectedValue.ToString + "A && " + CboAntPair.SelectedValue.ToString + "B"
        End If
    End Sub

End Class
