Imports System.IO
Imports Core
Imports DB_GUI_SWG.DS_GUI_SWG
Imports SAWSensor.SAWTools
Imports GUIController
Imports SAWSensor

''' <summary>
''' This page lists the available SAW sensors, filtered by the reader tuple, and handles importing,
''' deleting, dragging into groups, and saving.
''' </summary>
Public Class PageConfigSAW
    Inherits PageConfigBase


    ''' <summary>
    ''' Timer tick event
    ''' </summary>
    Public Overrides Sub TimerTick()
        MyBase.TimerTick()
        Try
            If ObjHTR IsNot Nothing Then
                If ObjHTR.SavingProgress > 0 Then
                    ' Progress is shown only while SavingProgress is above zero, and that value is
                    ' passed on as the status progress.
                    SetCommStatus(Texts.CMP_CSAW_MSG_SAW_SAVING, My.Settings.FormForeColor, My.Resources.Processing16, ObjHTR.SavingProgress, StatusType.INFO)
                End If
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex)

        End Try
    End Sub


#Region "BASE METHODS"


    ''' <summary>
    ''' Purpose is to handle event when graphics are set.
    ''' </summary>
    Protected Overrides Sub GraphicLoadSAW()

        MyBase.GraphicLoadSAW()
        Try
            ' The available filter is applied first, then the configuration is committed, then the
            ' groups control receives the reader.
            LoadHTR()
            DtsGUI.CommitConfigSAW()
            UscSAWGroups.HTR = ObjHTR
            Dim strMsg As String = Texts.CNT_MISC_FORMAT_MSG_SAW_LOADED
            SetCommStatus(strMsg, My.Settings.FormForeColor, My.Resources.Info16, 255, StatusType.INFO)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Get and set the texts.
    ''' </summary>
    Protected Friend Overrides Sub InitTexts()
        Try
            LklAddSensors.Text = Texts.CMP_CSAW_LKLADDSENSORS
            LklDeleteSensor.Text = Texts.CMP_CSAW_LKLDELETESENSOR
            BtnCancel.Text = Texts.CMP_CSAW_BTNCANCEL
            BtnSave.Text = Texts.CMP_CSAW_BTNSAVE
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Save the current SAW configuration.
    ''' </summary>
    Protected Sub SaveSAWs()
        Try
            SetCommStatus(Texts.CNT_MISC_FORMAT_MSG_SAVING_SAW, My.Settings.FormForeColor, My.Resources.Processing16, 255, StatusType.INFO)
            UseWaitCursor = True
            ' Install data is purged before the reader starts saving.
            DtsGUI.PurgeInstallSAW()
            ' The groups stay disabled and the wait cursor stays on until ObjHTR_EvtSAWsSaved
            ' resets both.
            UscSAWGroups.Disable()
            UscSAWGroups.HTR.BeginSaveSAWConfig()
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

#End Region

#Region "DELETE AVAILABLE SAW"

    ''' <summary>
    ''' Tasks to be performedperformed before deleting an available SAW
    ''' </summary>
    ''' <param name="rowSAW_">DataGridViewRow to be deleted</param>
    ''' <returns></returns>
    Protected Friend Function PreDeleteAvailableSAW(ByVal rowSAW_ As DataGridViewRow) As Boolean
        Try
            ' If the rowSAW_ is null or belong to another grid
            ' don't do anything
            If rowSAW_ Is Nothing OrElse Not DgvAvailableSAW.Equals(rowSAW_.DataGridView) Then Return False

            ' Check is SAW_SENSOR exist
            Dim drSAW As SAW_SENSORRow = SAWSensorRow(rowSAW_)
            If drSAW Is Nothing Then Return False

            ' Show a confirm messageBox
            Dim dr As DialogResult = MessageBox.Show(String.Format(Texts.CMP_CSAW_FMT_MSG_CONFIRM_DELETE_SAW, drSAW.ProductID, drSAW.SerialNumber), My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr <> DialogResult.Yes Then Return False

            Dim strFileName As String = drSAW.XMLFilePath

            ' Delete the file if exist
            If File.Exists(strFileName) Then
                Try
                    File.Delete(strFileName)

                Catch ex As Exception
                    ' If the file cannot be deleted, returning False keeps the row, so the grid
                    ' does not drop a sensor whose file is still on disk.
                    MessageBox.Show(String.Format(Texts.CMP_CSAW_FMT_MSG_CANT_DELETE_SAW, strFileName), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' File can not be deleted.
                    Return False

                End Try
            End If

            ' File should be deleted.

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        ' This is reached only after an exception, which cancels the deletion.
        Return False

    End Function

    ''' <summary>
    ''' Tasks to be performedperformed after deleting an available SAW
    ''' </summary>
    Protected Sub PostDeleteAvailableSAW()
        Try
            ' The SAW sensor was deleted...
            ' Accept delete.

            BscAvailable.EndEdit()

            ' Accepting here commits the deletion in the dataset, so a later RejectChanges (such
            ' as after a failed import) cannot bring the deleted row back.
            DtsGUI.SAW_SENSOR.AcceptChanges()

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

#End Region

#Region "LOAD HTR AND SAW"

    ''' <summary>
    ''' Load SAW selected for the HTR
    ''' </summary>
    Protected Sub LoadHTR()
        ' The filter comes from the reader tuple. Reapplying it after a drag, cancel or removal
        ' keeps the available list in step with the tuple.
        Try
            ' Load the available SAWs from the reader tuple.
            BscAvailable.Filter = ObjHTR.Tuple.AvailableSAWFilter

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Event generate when adding SAWs from file.
    ''' </summary>
    ''' <param name="file_">Full path to the SAWSensor file.</param>
    ''' <param name="newSawresult">NewSAWResult enum in case of error.</param>
    Protected Sub ShowNewSawResult(ByVal file_ As String, ByVal newSawresult As FunctionStatusOfDeclaringNewSAWSensor)
        Try
            ' Display a message 
            Dim strMsg As String = String.Format(Texts.CMP_CSAW_FMT_MSG_TEMP_SAW_FAILED, Path.GetFileNameWithoutExtension(file_))
            ' Result values not listed here show no message.
            Select Case newSawresult
                Case FunctionStatusOfDeclaringNewSAWSensor.SAW_UNKOWN_ERROR
                    MessageBox.Show(strMsg, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case FunctionStatusOfDeclaringNewSAWSensor.SAW_FILE_NOT_FOUND
                    MessageBox.Show(strMsg & vbCrLf & Texts.CMP_CSAW_MSG_SAW_FILE_ERROR, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case FunctionStatusOfDeclaringNewSAWSensor.SAW_PRODUCT_ID_INVALID
                    MessageBox.Show(strMsg & vbCrLf & Texts.CMP_CSAW_MSG_SAW_PROD_ERROR, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case FunctionStatusOfDeclaringNewSAWSensor.SAW_SERIAL_ID_INVALID
                    MessageBox.Show(strMsg & vbCrLf & Texts.CMP_CSAW_MSG_SAW_SN_ERROR, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case FunctionStatusOfDeclaringNewSAWSensor.FUNCTION_STATUS_GVD_NOT_CONSISTENT
                    MessageBox.Show(strMsg & vbCrLf & Texts.CMP_CSAW_MSG_SAW_NOT_COMPATIBLE, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case FunctionStatusOfDeclaringNewSAWSensor.SAW_RSN_ID_INVALID
                    MessageBox.Show(strMsg & vbCrLf & Texts.CMP_CSAW_MSG_SAW_RSN_ERROR, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case FunctionStatusOfDeclaringNewSAWSensor.SAW_CALIB_ERROR
                    MessageBox.Show(strMsg & vbCrLf & Texts.CMP_CSAW_MSG_SAW_CALIB_ERROR, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Case FunctionStatusOfDeclaringNewSAWSensor.SAW_FREQUENCY_ERROR
                    MessageBox.Show(strMsg & vbCrLf & Texts.CMP_CSAW_MSG_SAW_FREQ_ERROR, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Select
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Callback function used on the SAWSensor when using the drag and drop function.
    ''' </summary>
    ''' <param name="sender">The selected element dragged.</param>
    ''' <param name="e">Parameters.</param>
    Protected Sub CallbackDragSAW(ByVal sender As Object, ByVal e As EventArgs)

        ' The drop target calls this after a drop, so the available list is refiltered against the
        ' reader tuple.
        LoadHTR()

    End Sub

    ''' <summary>
    ''' Manage the import from files, who can import multiple SAW.
    ''' </summary>
    Protected Sub AddSAWFromFile()
        Dim iCounter As UShort = 0
        Dim files() As String = Nothing
        Dim strFileName As String = String.Empty
        Dim nbSAWDuplicate As Integer = 0
        Dim nbSAWAdded As Integer = 0

        ' Import is skipped when no reader is loaded.
        If ObjHTR Is Nothing Then
            Exit Sub
        End If

        ' Wait cursor
        Cursor = Cursors.WaitCursor

        Try
            With OfdAvailableSAW
                ' Initial SAW directory
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

                ' Allow multiple selection
                .Multiselect = True

                ' Display the OpenFileDialog
                If .ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub

                files = .FileNames
                ' An empty selection exits without copying anything.
                If files Is Nothing Then Exit Sub
                If files.Count = 0 Then Exit Sub

                Dim statusLoadSAW As ResultLoadGridSAW
                ' The open dialog also offers .txt files, but only .xml files are copied. The
                ' comparison ignores case, so a file ending in ".XML" is also copied.
                For Each strFileName In files
                    ' Only import xml file
                    If Not String.Equals(Path.GetExtension(strFileName), ".xml", StringComparison.OrdinalIgnoreCase) Then Continue For

                    Try
                        ' Overwrite is enabled, so importing a file whose name already exists in
                        ' the sensor directory replaces the earlier copy instead of failing.
                        File.Copy(strFileName, Path.Combine(DataSaveInFile.SAW_SENSOR_DATA_DIRECTORY, Path.GetFileName(strFileName)), True)
                        ' This counts copied files, not sensors that loaded successfully. Load
                        ' failures are reported per file through ShowNewSawResult.
                        nbSAWAdded += 1

                    Catch ex As Exception
                        ' The file is already used
                        MessageBox.Show(String.Format(Texts.CMP_CSAW_FMT_MSG_CANT_ADD_SAW, strFileName), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    End Try

                Next

                If nbSAWAdded > 0 Then
                    ' Load SAW from dir
                    statusLoadSAW = LoadSawSensorsFromDirectory(DataSaveInFile.SAW_SENSOR_DATA_DIRECTORY, AddressOf ShowNewSawResult)
                    ' Verify the result
                    If statusLoadSAW <> ResultLoadGridSAW.SUCCESSFUL Then
                        ' RejectChanges discards every SAW_SENSOR change since the last
                        ' AcceptChanges, including rows added by the failed directory load.
                        DtsGUI.SAW_SENSOR.RejectChanges()
                        Select Case statusLoadSAW
                            Case ResultLoadGridSAW.FAILED
                                MessageBox.Show(Texts.CMP_CSAW_MSG_ERROR_LOAD_DB_SAW_FAILED, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                ' Returning here skips the summary message. The Finally block
                                ' still restores the cursor.
                                Return

                            Case ResultLoadGridSAW.ERROR_DIRECTORY_NOT_EXIST
                                MessageBox.Show(Texts.CMP_CSAW_MSG_ERROR_LOAD_DB_SAW_FAILED & vbCrLf & Texts.CMP_CSAW_MSG_DIR_NOT_FOUND, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return

                            Case ResultLoadGridSAW.NO_SAWSENSOR_IN_DIRECTORY
                                MessageBox.Show(Texts.CMP_CSAW_MSG_NO_SAW_IN_DIR, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Return
                        End Select
                    End If
                ElseIf nbSAWDuplicate > 0 Then
                    DtsGUI.SAW_SENSOR.AcceptChanges()
                End If

                Dim strMsg As String
                ' The total decides between the singular and formatted messages. For example, 3
                ' copied files show the formatted text with 3, and 0 copied files show it with 0.
                If nbSAWAdded + nbSAWDuplicate = 1 Then
                    strMsg = Texts.CMP_CSAW_MSG_SAW_IMPORTED
                Else
                    strMsg = String.Format(Texts.CMP_CSAW_FMT_MSG_SAWS_IMPORTED, nbSAWAdded + nbSAWDuplicate)
                End If

                ' Display message
                MessageBox.Show(strMsg, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Set the focus on the grid
                DgvAvailableSAW.Focus()

                ' Default cursor
                Cursor = Cursors.Default
            End With

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
            Cursor = Cursors.Default
        Finally
            ' The Finally block also runs on every early Exit Sub, such as a cancelled dialog, so
            ' the wait cursor is always cleared.
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region "EVENTS"

    ''' <summary>
    ''' Management of the 'Save SAWs' button.
    ''' </summary>
    ''' <param name="sender">Sender.</param>
    ''' <param name="e">Parameters.</param>
    Protected Friend Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click

        SaveSAWs()

    End Sub

    ''' <summary>
    ''' Management of the 'Cancel' button.
    ''' </summary>
    ''' <param name="sender">Sender.</param>
    ''' <param name="e">Parameters.</param>
    Protected Friend Sub BtnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCancel.Click
        Try
            ' The groups are restored before the filter is reapplied, so the available list
            ' matches the restored groups.
            UscSAWGroups.Restore()

            LoadHTR()
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Manages the delete from link 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LklDeleteSensor_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LklDeleteSensor.LinkClicked
        Try
            ' Remove the row from the available SAWs list if accepted
            If PreDeleteAvailableSAW(DgvAvailableSAW.CurrentRow) = True Then
                ' PreDeleteAvailableSAW is called explicitly first, as no UserDeletingRow is raised
                ' here. The SAW_SENSOR row itself is deleted, which takes its grid row away (Mono's
                ' Rows.Remove on a bound grid leaves the data row in place).
                SAWSensorRow(DgvAvailableSAW.CurrentRow).Delete()
                PostDeleteAvailableSAW()
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The Delete key deletes the selected sensor as the DELETE SENSOR link does. The grid deletes
    ''' no row itself (AllowUserToDeleteRows is off): Mono's grid raises no UserDeletingRow for that
    ''' key, so it would drop the row without the confirmation and leave the sensor's file.
    ''' </summary>
    Private Sub DgvAvailableSAW_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvAvailableSAW.KeyDown
        If e.KeyCode = Keys.Delete Then LklDeleteSensor_LinkClicked(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Manages the add from link 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LklAddSensors_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LklAddSensors.LinkClicked
        ' Load SAW from a file
        AddSAWFromFile()
    End Sub

    ''' <summary>
    ''' Event Hanlder for "EvtSAWsSaved"
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Friend Sub ObjHTR_EvtSAWsSaved(sender As Object, e As Reader.StatusBoolEvtArgs) Handles ObjHTR.EvtSAWsSaved

        Try
            UseWaitCursor = False
            ' This undoes the disabling and the wait cursor that SaveSAWs set.
            UscSAWGroups.Enable()
            If e.Status = True Then
                SetCommStatus(Texts.CNT_MISC_FORMAT_MSG_SAW_SAVED, My.Settings.FormForeColor, My.Resources.OK16, 255, StatusType.INFO)
            Else
                ' A failure is reported both in a message box and in the status line.
                MessageBox.Show(Texts.CMP_SAWC_FMT_MSG_SAW_SAVING_FAIL, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                SetCommStatus(Texts.CMP_SAWC_FMT_MSG_SAW_SAVING_FAIL, My.Settings.FormForeColor, My.Resources.Error16, 255, StatusType.INFO)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Manage mouse down 
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Parameters.</param>
    Protected Friend Sub DgvAvailableSAW_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DgvAvailableSAW.MouseDown
        Dim dghti As DataGridView.HitTestInfo = Nothing
        Dim dgr As DataGridViewRow = Nothing
        Dim dr As SAW_SENSORRow = Nothing
        Dim dSAW As DragSAW = Nothing
        Try
            ' Only a left-button press starts a drag.
            If e.Button <> Windows.Forms.MouseButtons.Left Then
                Exit Sub
            End If

            dghti = DgvAvailableSAW.HitTest(e.X, e.Y)

            ' A hit on the header or on empty space gives a negative row index, and no drag
            ' starts.
            If dghti.RowIndex < 0 Then
                Exit Sub
            End If

            ' Row of the grid being dragged
            dgr = DgvAvailableSAW.Rows(dghti.RowIndex)
            ' The grid is bound through BscAvailable to a DataTable, so each bound item is a
            ' DataRowView wrapping a SAW_SENSORRow.
            dr = CType(CType(dgr.DataBoundItem, DataRowView).Row, SAW_SENSORRow)

            ' Drag data.
            dSAW = New DragSAW
            dSAW.SAWSensorRow = dr
            ' The drag data carries this callback so the receiving control can ask this page to
            ' reload.
            dSAW.CallbackDrag = AddressOf CallbackDragSAW

            ' Start the drag & drop operation
            DgvAvailableSAW.DoDragDrop(dSAW, DragDropEffects.All)

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tasks to be performed before deleting an available SAW
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub DgvAvailableSAW_UserDeletingRow(sender As Object, e As DataGridViewRowCancelEventArgs) Handles DgvAvailableSAW.UserDeletingRow
        ' This runs only if the grid deletes rows itself (AllowUserToDeleteRows, off: the Delete
        ' key goes through DgvAvailableSAW_KeyDown). The row is kept if the user declines the
        ' confirmation or the file cannot be deleted.
        Try
            ' Remove the row from the available SAWs list if accepted
            e.Cancel = Not PreDeleteAvailableSAW(e.Row)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tasks to be performedperformed after deleting an available SAW
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub DgvAvailableSAW_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DgvAvailableSAW.UserDeletedRow
        ' The SAW sensor was deleted...
        ' Accept delete.
        PostDeleteAvailableSAW()
    End Sub

    ''' <summary>
    ''' Handles SelectionChanged of the SAWSensor Datagrid, to suppress the delete button if needed.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Parameters.</param>
    Private Sub DgvAvailableSAW_SelectionChanged(sender As Object, e As EventArgs) Handles DgvAvailableSAW.SelectionChanged
        Try
            ' The delete link is enabled only when the current row maps to a sensor row. A missing
            ' current row disables it.
            LklDeleteSensor.Enabled = (SAWSensorRow(DgvAvailableSAW.CurrentRow) IsNot Nothing)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Manage the error on SAW grid.
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Exception.</param>
    Private Sub DgvAvailableSAW_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvAvailableSAW.DataError
        ErrorManager.ErrorGrid(sender, e, Nothing, False)
    End Sub

    ''' <summary>
    ''' Event Hanlder for "EvtSAWRemoved"
    ''' </summary>
    ''' <param name="sender">Sender of the event.</param>
    ''' <param name="e">Parameters.</param>
    Protected Overridable Sub ObjHTR_EvtSAWRemoved(sender As Reader.Reader, e As Reader.SAWRemovedEvtArgs) Handles ObjHTR.EvtSAWRemoved
        ' Reload the available SAW
        LoadHTR()
    End Sub


#End Region

#Region "PROPERTIES"

    ''' <summary>
    ''' Get the SAW sensor row corresponding to the DataGridViewRow in parameter.
    ''' </summary>
    ''' <param name="dgr_">DataGridViewRow of the grid.</param>
    <System.ComponentModel.Description("Get the SAW sensor row corresponding to the DataGridViewRow in parameter.")> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Protected Default ReadOnly Property SAWSensorRow(ByVal dgr_ As DataGridViewRow) As SAW_SENSORRow
        Get
            Try
                ' A missing row, an unbound row, or a row that is not a SAW_SENSORRow all give
                ' Nothing, so callers treat Nothing as "no sensor".
                If dgr_ Is Nothing Then Return Nothing
                Return CType(CType(dgr_.DataBoundItem, DataRowView).Row, SAW_SENSORRow)
            Catch
                Return Nothing
            End Try
        End Get
    End Property

#End Region
End Class
