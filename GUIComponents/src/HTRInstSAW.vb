' Drives SAW sensor commissioning for an HTR reader through two tabs: a grid of sensors and a
' diagnostic view with a working-point chart and a history grid (SAWDiag). Selecting a grid row
' loads that sensor into selectedSAW and SAWDiag. A double click, or a click in the status column,
' also switches to the diagnostic tab, which sets ObjHTR.CurrentSAWScanned and draws the latest
' publication. Reader events then refresh the status line, the cursor, the scan button and the
' charts. Shared flags keep handlers from reacting to changes the code makes itself: booInit and
' booLocalTempChange for the temperature controls, booCellCheck for grid checkbox edits, and
' booLastPubShown so ShowLastPub draws the charts exactly once.
Imports Reader
Imports SAWSensor
Imports Core
Imports System.IO
Imports System.ComponentModel
Imports DB_GUI_SWG
Imports GUIController

''' <summary>
''' Provides a screen to install SAW sensors.
''' <para>
''' As soon as a wrong temperature is used for the SAW commissioning, the tension calculation will be 
''' wrong.
''' </para>
''' <seealso cref="NumAmbientTemperature_ValueChanged"/>
''' </summary>
Public Class HTRInstSAW
    Inherits HTRBasePage

    ''' <summary>Associate a SAW sensor to change HTR local temperature and other parameters</summary>
    Protected selectedSAW As SAWSensor.SAWSensor = Nothing
    ''' <summary>
    ''' Bit sum as a Phase value for each type of sensors downloaded in the current HTR
    ''' </summary>
    Protected intFilledPhases As UShort = 0
    ''' <summary>True if initialization is going on.</summary>
    Protected booInit As Boolean = False

    ''' <summary>
    ''' Raised only while ShowHTRLocalTemp writes both temperature controls, so
    ''' NumAmbientTemperature_ValueChanged does not push that value back into ObjHTR.LocalTemp.
    ''' </summary>
    Protected booLocalTempChange As Boolean = False

    ''' <summary>
    ''' Set when a checkbox edit is committed early in CurrentCellDirtyStateChanged; consumed once
    ''' by CurrentCellChanged to end the edit on both the grid and BscSAW.
    ''' </summary>
    Protected booCellCheck As Boolean = False
    ''' <summary>
    ''' Reset by ShowLastPub and set by UpdateCharts, so ShowLastPub can tell whether Select1stPub
    ''' already caused a chart update through EvtSelectedPubChange.
    ''' </summary>
    Protected booLastPubShown As Boolean = False
    ''' <summary>
    ''' Placeholders are product string, serial number and extension; it names both the PDF and the
    ''' CSV export, e.g. extension "csv" gives "Comm. report &lt;product&gt; &lt;SN&gt;.csv".
    ''' </summary>
    Public Const FMT_PDF_REPORT As String = "Comm. report {0} {1}.{2}"

    ''' <summary>
    ''' First call to init. a page for a HTR.
    ''' <para>Initialize the related UI components and highlight the first available tab.</para>
    ''' </summary>
    ''' <param name="htr_">A <see cref="HTR02"/> to init this pages from</param>
    ''' <returns>True if success, False otherwise.</returns>
    Protected Friend Overrides Function InitHTR(ByVal htr_ As HTR02) As Boolean

        ' Raised before the base init so value-change handlers fired by the base class or by the
        ' tab selection are ignored; the Catch swallows errors, so the flag is always cleared at
        ' the end.
        booInit = True
        InitHTR = False
        Try
            ' When the base init fails, Exit Try leaves the result False and the sensor-list tab
            ' is not forced.
            If Not MyBase.InitHTR(htr_) Then Exit Try
            TbcInstallSAW.SelectedTab = TbpSAW
            InitHTR = True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        booInit = False

    End Function

    ''' <summary>
    ''' Complete initialization of the HTR page screen when the HTR instance links are reopened.
    ''' </summary>
    ''' <param name="htr_">A <see cref="HTR02"/> to init this pages from</param>
    ''' <returns>True if success, False otherwise.</returns>
    Protected Friend Overrides Function FastInitHTR(ByVal htr_ As HTR02) As Boolean

        ' The previous flag is restored rather than cleared because this method can run nested
        ' inside InitHTR: selecting TbpSAW there fires TbcInstallSAW_SelectedIndexChanged, which
        ' calls FastInitHTR.
        Dim booPrevious As Boolean = booInit
        FastInitHTR = False
        booInit = True
        Try
            'Init pages that didn't put a link to the HTR instance
            ChtWorkPoint.InitHTR(htr_)
            SAWDiag.InitHTR(htr_)
            'Filter sensors.
            BscSAW.Filter = htr_.Tuple.ActiveSAWFilter
            'Note: in case where after a Modbus relink and the SAW view is displayed directly. 
            'Page is INIT, but controls are not because calls to active function are required.
            FastInitHTR = MyBase.FastInitHTR(htr_)
            ' Install data is reset for the reader's main serial number only when the base fast
            ' init reported success.
            If FastInitHTR Then DtsGUI.HTR_SAW.ResetInstallDatas(ObjHTR.SNMain)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        booInit = booPrevious

    End Function

    Protected Friend Overrides Sub ComeBackHome()

        MyBase.ComeBackHome()

    End Sub

    ''' <summary>
    ''' Updates UI temperature unit for the currently selected HTR.
    ''' <para><see cref="SAWDiag"/> control is updated.</para>
    ''' </summary>
    Protected Friend Overrides Sub UpdateTempUnit()

        Try
            SAWDiag.UpdateTempUnit()
            ' Both labels embed the reader's current unit, so they must be reformatted whenever
            ' the unit changes.
            LblLocTempSensor.Text = String.Format(Texts.CMP_ISAW_FMT_AMBIENT, ObjHTR.TempUnit)
            LblLocalTemp.Text = String.Format(Texts.CMP_ISAW_LBLLOCALTEMP, ObjHTR.TempUnit)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' <inheritdoc/>
    ''' <para>This version updates the concerned <see cref="Label"/> texts.</para>
    ''' </summary>
    Protected Friend Overrides Sub InitTexts()

        Try
            LblSensorsInstall.Text = Texts.CMP_ISAW_LBLSAWSENSORS
            LblCloseDoors.Text = Texts.CMP_ISAW_LBLCLOSEDOORS
            LblCBServiceMode.Text = Texts.CMP_ISAW_LBLSERVICEMODE
            ' ObjHTR can be Nothing when texts are set before a reader is linked; the temperature
            ' labels then keep their earlier text until UpdateTempUnit runs.
            If (ObjHTR IsNot Nothing) Then
                LblLocalTemp.Text = String.Format(Texts.CMP_ISAW_LBLLOCALTEMP, ObjHTR.TempUnit)
                LblLocTempSensor.Text = String.Format(Texts.CMP_ISAW_FMT_AMBIENT, ObjHTR.TempUnit)
            End If
            ' With no sensor chosen yet the header shows a fixed caption instead of the product
            ' and serial number.
            If (selectedSAW Is Nothing) Then
                LblSSensorComm.Text = "SAW SENSOR COMMISSIONING"
            Else
                LblSSensorComm.Text = String.Format(Texts.CMP_ISAW_LBLSAWSENSOR, selectedSAW.ProductString, selectedSAW.SN)
            End If
            LblRecWorkPoint.Text = Texts.CMP_ISAW_LBLRECWORKPOINT
            LblSelWorkPoint.Text = Texts.CMP_ISAW_LBLSELWORKPOINT
            LblCommitSensor.Text = Texts.CMP_ISAW_LBLCOMMITSENSOR
            ChkUseLocalTemp.Text = Texts.CMP_ISAW_CHKUSELOCALTEMP
            LklSaveLog.Text = Texts.CMP_ISAW_LKLSAVELOGFILE
            LklSaveGraphs.Text = Texts.CMP_ISAW_LKLSAVEIMAGEFILE
            LklBackSensorsList.Text = Texts.CMP_ISAW_LKLBACKTOSAWSENSORS
            ChkOnlyFoundWorkPoints.Text = Texts.CMP_ISAW_CHKONLYFOUND
            ChkShowHist.Text = Texts.CMP_ISAW_CHKLOG
            BtnSaveWorkPoint.Text = Texts.CMP_ISAW_BTNCOMMIT
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Protected Overrides Sub GraphicLoadSAW()

        ' The temperature controls are filled under the booLocalTempChange guard before the base
        ' graphic load, so loading does not write a temperature back to the reader.
        ShowHTRLocalTemp()
        MyBase.GraphicLoadSAW()

        '-----------------SHOW CURRENT SAW

        Try
            TbcInstallSAW.SelectedTab = TbpSAW
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ' Kept in its own Try so a failing tab selection does not prevent fetching commissioned
        ' sensors and starting the install scan; ShowScanMode runs even if both blocks fail.
        Try
            ObjHTR.GetCommissionedSAW()
            DgvSensors.AutoGenerateColumns = False
            ObjHTR.InitScanForInstall()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        ShowScanMode()
    End Sub

    Protected Overridable Sub ObjHTR_EvtConnected(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ObjHTR.EvtConnected
        ' The event arguments' ToString result is shown as the status text.
        SetCommStatus(e.ToString(), My.Settings.FormForeColor, My.Resources.Transceiver16, 255, BasePageForHTR.StatusType.INFO)
    End Sub

    Protected Overridable Sub ObjHTR_EvtSensorDiagnostic(sender_ As Reader.Reader, e_ As SensorDiagnosticEvtArgs) Handles ObjHTR.EvtSensorDiagnostic
        ' Status text is refreshed on every diagnostic, whichever sensor sent it.
        UpdateStatusTimeLastReception()
        ' The recommended working point is bound to the shown sensor's row; Mono's binding does
        ' not push a change of that row, so the value is read again on each diagnostic.
        LblRecWorkPointVal.DataBindings(0).ReadValue()
        ' The chart follows live data only for the shown sensor, only while the diagnostic tab is
        ' visible, and only while SAWDiag is not frozen (by the play button or during an export).
        If selectedSAW IsNot Nothing AndAlso selectedSAW.ID = e_.SAWSensorID AndAlso _
                TbpDiagnostic.Equals(TbcInstallSAW.SelectedTab) AndAlso Not SAWDiag.Frozen Then ShowLastPub()
        Refresh()

    End Sub

    ''' <summary>
    ''' Call this after a full measured sequence
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ObjHTR_EvtSAWDiagLoopDone(sender As Object, e As EventArgs) Handles ObjHTR.EvtSAWDiagLoopDone
        ' Cursor is reset first; ShowScanMode sets the wait cursor again if the reader is still
        ' out of pass-through mode.
        Cursor = Cursors.Default
        ShowScanMode()
    End Sub

    ''' <summary>
    ''' Call this after a single reception of measure update from the current SAW sensor
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub ObjHTR_EvtIDSAWScannedChange(sender As Object, e As EventArgs) Handles ObjHTR.EvtIDSAWScannedChange
        ' Same handling as the loop-done event: default cursor, then the button and cursor follow
        ' the current scan mode.
        Cursor = Cursors.Default
        ShowScanMode()
    End Sub

    Protected Sub ShowHTRLocalTemp()
        If ObjHTR Is Nothing Then Exit Sub
        booLocalTempChange = True
        Try
            ' Int rounds down, so 21.7 becomes 21 and -3.2 becomes -4. A value outside the
            ' control's Minimum/Maximum makes the Value setter throw, and the second control is
            ' then not updated.
            NudLocTempSensor.Value = CDec(Int(ObjHTR.LocalTemp))
            NudLocTemp.Value = NudLocTempSensor.Value
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        booLocalTempChange = False
    End Sub

    Private Sub ObjHTR_EvtLocalTempChanged(sender As Object, e As EventArgs) Handles ObjHTR.EvtLocalTempChanged
        ShowHTRLocalTemp()
    End Sub

    Protected Overridable Sub ObjHTR_EvtCommissioningRequestFailed(sender As Object, e As EventArgs) Handles ObjHTR.EvtCommissioningRequestFailed
        Me.Cursor = Cursors.Default
        ' Relies on selectedSAW being set, which holds once a commit has been requested from the
        ' diagnostic tab.
        MessageBox.Show(String.Format(Texts.CMP_ISAW_MSG_SAW_COMMIT_FAILED, String.Empty, selectedSAW.SN), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Protected Overridable Sub ObjHTR_Evtf0Shifted(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.Evtf0Shifted
        Me.Cursor = Cursors.Default
        ' PhaseForShiftedCalib None is the only outcome treated as a successful commit, and only
        ' that case returns to the sensor list; every other value is reported as a failure.
        Select Case CType(e, F0ShiftedEvtArgs).F0Shifted.PhaseForShiftedCalib
            Case (enuPhaseForShiftedCalib.None)
                MessageBox.Show(String.Format(Texts.CMP_ISAW_MSG_SAW_COMMIT_DONE, String.Empty, selectedSAW.SN), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                TbcInstallSAW.SelectedTab = TbpSAW
            Case Else
                MessageBox.Show(String.Format(Texts.CMP_ISAW_MSG_SAW_COMMIT_FAILED, String.Empty, selectedSAW.SN), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
    End Sub

    Private Sub TbcInstallSAW_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TbcInstallSAW.SelectedIndexChanged
        Try
            ' Tabs are matched by control name.
            Select Case TbcInstallSAW.SelectedTab.Name
                Case TbpSAW.Name
                    ' Leaving the diagnostic view clears the scanned sensor and reruns
                    ' FastInitHTR, which reapplies the grid filter and resets install data.
                    ObjHTR.CurrentSAWScanned = Nothing
                    FastInitHTR(ObjHTR)
                Case TbpDiagnostic.Name
                    ' Opening the diagnostic tab with no sensor selected changes nothing.
                    If selectedSAW IsNot Nothing Then
                        SetCommStatus(Texts.CMP_ISAW_WAITING_SAW, My.Settings.FormForeColor, My.Resources.Processing16, 255, BasePageForHTR.StatusType.INFO)
                        ObjHTR.CurrentSAWScanned = selectedSAW
                        ShowLastPub()
                        'Fixes #522: the actual phase will be shown and not H as in first implementation of sensor identification procedure
                        If selectedSAW.Commissioned Then
                            ' PhaseCode is used directly as the combo index. Uncommissioned
                            ' sensors get index 8, which hides the save button through
                            ' CboPhase_SelectedIndexChanged and clears the local-temperature
                            ' option.
                            CboPhase.SelectedIndex = selectedSAW.PhaseCode
                        Else
                            CboPhase.SelectedIndex = 8
                            ChkUseLocalTemp.Checked = False
                        End If
                    End If
            End Select
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub DgvSAWSensors_SelectionChanged(sender As Object, e As EventArgs) Handles DgvSensors.SelectionChanged
        Try
            ' Loads the sensor without switching tabs, so just moving the selection does not open
            ' the diagnostic view.
            If DgvSensors.SelectedRows.Count = 0 Then Exit Sub
            'Avoid launching a diag as soon as a cell linked page is displayed.
            PerformSAWSensorDiagnostic(False)
            SetCommStatus("READY", My.Settings.FormForeColor, My.Resources.Info16, 255, BasePageForHTR.StatusType.INFO)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub DgvSAWSensors_MouseDown(sender As Object, e As MouseEventArgs) Handles DgvSensors.MouseDown
        Dim rowMouseDown As DataGridViewRow = Nothing

        Try
            ' Selects the row under the pointer on any mouse button, so SelectionChanged loads
            ' that sensor before a context action or double click.
            If Tools.GetGridRowAtPoint(DgvSensors, e.X, e.Y, rowMouseDown, False) Then rowMouseDown.Selected = True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub DgvSAWSensors_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvSensors.DataError
        ' Grid binding errors go to ErrorManager.ErrorGrid instead of the grid's default error
        ' dialog.
        ErrorManager.ErrorGrid(sender, e, Nothing, False)
    End Sub

    Private Sub DgvSAWSensors_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvSensors.CellContentClick

        Try
            ' RowIndex >= 0 excludes header clicks; only the status column opens the diagnostic.
            If e.RowIndex >= 0 AndAlso ColComStatus.Equals(DgvSensors.Columns(e.ColumnIndex)) Then PerformSAWSensorDiagnostic(True)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    'NB: we need this because CellContentClick is not triggered in the LinkCell area
    Private Sub DgvSAWSensors_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DgvSensors.MouseDoubleClick
        ' Fires anywhere on the grid; with no current row CurrentSAW is Nothing, so selectedSAW is
        ' cleared and no tab switch happens.
        PerformSAWSensorDiagnostic(True)
    End Sub

    Private Sub DgvSAWSensors_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DgvSensors.CurrentCellDirtyStateChanged
        Try
            ' A checkbox cell normally commits only when the cell is left; committing on the dirty
            ' state pushes the check into the bound row at once, and booCellCheck asks for the
            ' edit to be ended on the next cell change.
            If DgvSensors.IsCurrentCellDirty AndAlso Tools.CompareType(DgvSensors.CurrentCell,
                GetType(DataGridViewCheckBoxCell)) Then
                booCellCheck = True
                DgvSensors.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub DgvSAWSensors_CurrentCellChanged(sender As Object, e As EventArgs) Handles DgvSensors.CurrentCellChanged
        Try
            ' The flag is cleared before ending the edits, so this runs once per committed check.
            If booCellCheck Then
                booCellCheck = False
                DgvSensors.EndEdit()
                BscSAW.EndEdit()
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub ChbOnlyFound_CheckedChanged(sender As Object, e As EventArgs) Handles ChkOnlyFoundWorkPoints.CheckedChanged
        Try
            ' Filter choice is forwarded to the diagnostic history grid.
            SAWDiag.OnlyFound = ChkOnlyFoundWorkPoints.Checked
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub CboPhase_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboPhase.SelectedIndexChanged
        Try
            'Fixes #546
            BtnSaveWorkPoint.Visible = CboPhase.SelectedIndex < 8

            ' Pushes any pending edit to the bound data source.
            BscSAW.EndEdit()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub BtnPlayStop_Click(sender As Object, e As EventArgs) Handles BtnPerfMeas.Click

        Try
            'Don't put end diagnostic here, it has to be ended in every page
            Cursor = Cursors.WaitCursor
            ' SetScanMode returns True only when it switched to pass-through, which freezes
            ' SAWDiag. Starting the diagnostic loop returns False and unfreezes it. The status
            ' text and ShowScanMode (via reader events) take it from there.
            SAWDiag.Frozen = SetScanMode()
            SetCommStatus(String.Format(Texts.CMP_ISAW_STS_NO_DIAG, selectedSAW.ProductString, selectedSAW.SN), My.Settings.WarnCol, My.Resources.Processing16, 255, BasePageForHTR.StatusType.INFO)
            Cursor = Cursors.Default
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub BtnHistoDiag_Click(sender As Object, e As EventArgs) Handles ChkShowHist.CheckedChanged
        SAWDiag.Visible = ChkShowHist.Checked
        ' The chart gets 384 pixels when the history grid is shown and 512 when it is hidden.
        ChtWorkPoint.Height = If(SAWDiag.Visible, 384, 512)

    End Sub

    Private Sub BtnEditDiag_Click(sender As Object, e As EventArgs) Handles LklSaveLog.LinkClicked, LklSaveGraphs.LinkClicked
        Dim strMessageT As String, booSaveImage As Boolean, booFrozen As Boolean
        Dim booImport As Boolean, strFileName As String, strOutputFile As String

        Try
            ' One handler serves both links: the chart link exports the chart to PDF, the log link
            ' exports the history grid to CSV.
            booSaveImage = sender Is LklSaveGraphs
            'Save current mode.
            booFrozen = SAWDiag.Frozen
            SAWDiag.Frozen = True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Try
            If booSaveImage Then
                SfdEdit.Filter = "PDF files|*.pdf"
                SfdEdit.DefaultExt = "pdf"
            Else
                SfdEdit.Filter = "CSV files|*.csv"
                SfdEdit.DefaultExt = "csv"
            End If
            strFileName = String.Format(FMT_PDF_REPORT, selectedSAW.ProductString, selectedSAW.SN, SfdEdit.DefaultExt)
            SfdEdit.FileName = strFileName
            ' Dialog starts in the user's Documents folder, in a subfolder named after the
            ' application's company.
            SfdEdit.InitialDirectory = Path.Combine(FileIO.SpecialDirectories.MyDocuments, My.Application.Info.CompanyName)
            If SfdEdit.ShowDialog = DialogResult.OK Then
                If booSaveImage Then
                    booImport = ChtWorkPoint.EditChart(SfdEdit.FileName, selectedSAW)
                Else
                    booImport = Tools.CsvGrid(SAWDiag.DgvDiags, SfdEdit.FileName)
                End If
                If booImport Then
                    ' The dialog returns a full path, so Path.Combine yields FileName unchanged.
                    strOutputFile = Path.Combine(SfdEdit.InitialDirectory, SfdEdit.FileName)
                    strMessageT = String.Format(Texts.CMP_ISAW_FMT_FILE_DONE, strOutputFile, String.Empty, selectedSAW.SN)
                    ' Answering Yes opens the file with the application associated with its
                    ' extension.
                    If MessageBox.Show(strMessageT, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then Process.Start(strOutputFile)
                Else
                    MessageBox.Show(String.Format(Texts.CMP_ISAW_FMT_FILE_FAIL, SfdEdit.FileName, String.Empty, selectedSAW.SN), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        'Restore edit mode
        Try
            SAWDiag.Frozen = booFrozen
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub LklBackToSAWSensors_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LklBackSensorsList.LinkClicked
        TbcInstallSAW.SelectedTab = TbpSAW
    End Sub

    Private Sub BtnSaveWorkPoint_Click(sender As Object, e As EventArgs) Handles BtnSaveWorkPoint.Click

        Dim bytSelectedPhase As Byte
        Try
            ' An empty selection exits, and phases 8 and above are ignored. The wait cursor set
            ' below is reset here only on exception; otherwise Evtf0Shifted or
            ' EvtCommissioningRequestFailed reset it.
            If CboPhase.SelectedValue Is Nothing Then Exit Sub
            bytSelectedPhase = CByte(CboPhase.SelectedValue)
            If bytSelectedPhase < 8 Then
                'Don't put end diagnostic here, it has to be ended in every page
                Cursor = Cursors.WaitCursor
                ObjHTR.SetLocalTempAsRef(ChkUseLocalTemp.Checked, bytSelectedPhase)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub NumAmbientTemperature_ValueChanged(sender As Object, e As EventArgs) Handles NudLocTempSensor.ValueChanged, NudLocTemp.ValueChanged

        ' If booInit, we do nothing and let the control FastInit do what is necessary.
        ' If NOT booInit, we update the other TempRef. It avoids to test sender but simplifies the traitement.
        If booInit OrElse booLocalTempChange OrElse ObjHTR Is Nothing Then Exit Sub
        Try
            'Don't put end diagnostic here, it has to be ended in every page
            Dim nudThis As NumericUpDown = CType(sender, NumericUpDown)
            'As soon as the NudLocTempSensor control gets in action, the other control takes the same value
            ObjHTR.LocalTemp = CSng(nudThis.Value)
            ' The Value setter cannot go past the limits, so >= Maximum means the value sits at
            ' the top limit and the user is warned it cannot rise further.
            If nudThis.Value >= nudThis.Maximum Then
                SetCommStatus(Texts.CMP_ISAW_STS_CANT_INCREASE_TMP, My.Settings.FormBackColor, My.Resources.Warning16, 255, BasePageForHTR.StatusType.INFO)
            ElseIf nudThis.Value <= nudThis.Minimum Then
                SetCommStatus(Texts.CMP_ISAW_STS_CANT_DECREASE_TMP, My.Settings.FormBackColor, My.Resources.Warning16, 255, BasePageForHTR.StatusType.INFO)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Private Sub SawDiag_EvtSelectedPubChange(sender As Object, e As EventArgs) Handles SAWDiag.EvtSelectedPubChange
        ' A publication picked in the history grid redraws the charts under a wait cursor.
        Cursor = Cursors.WaitCursor
        UpdateCharts()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Toggles the reader's scan mode. Pass-through switches to the non-storing diagnostic loop and
    ''' returns False; any other mode switches to pass-through and returns True. A missing reader or
    ''' an exception returns False.
    ''' </summary>
    Protected Function SetScanMode() As Boolean

        Try
            If ObjHTR Is Nothing Then Exit Try
            If ObjHTR.CurrentScanMode = SAWScanMode.SetSAWPassThrough Then
                ObjHTR.CurrentScanMode = SAWScanMode.SetSAWDiagnosticLoopNoStore
            Else
                ObjHTR.CurrentScanMode = SAWScanMode.SetSAWPassThrough
                Return True
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Shows the current scan mode.
    ''' </summary>
    Protected Sub ShowScanMode()

        Try
            If ObjHTR Is Nothing Then Exit Try
            ' Pass-through counts as idle: button enabled with the start icon. In any other mode
            ' the button is disabled, shows the stop icon and the wait cursor stays on.
            If ObjHTR.CurrentScanMode = SAWScanMode.SetSAWPassThrough Then
                BtnPerfMeas.Enabled = True
                BtnPerfMeas.Image = My.Resources.Start32
                Cursor = Cursors.Default
            Else
                BtnPerfMeas.Enabled = False
                BtnPerfMeas.Image = My.Resources.Stop32
                Cursor = Cursors.WaitCursor
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
            Cursor = Cursors.Default
        End Try

    End Sub

    Protected Sub ShowLastPub()
        ' The flag is cleared, then the first publication is selected. If that fires
        ' EvtSelectedPubChange, UpdateCharts has already run and set the flag; otherwise the
        ' charts are drawn here, so they are drawn once either way.
        booLastPubShown = False
        SAWDiag.Select1stPub()
        'This will be true if Select1stPub has raised a SelectedIndexChanged event
        If Not booLastPubShown Then
            Cursor = Cursors.WaitCursor
            UpdateCharts()
            Cursor = Cursors.Default
        End If

    End Sub

    Protected Sub UpdateCharts()
        Dim rowDiag As DS_GUI_SWG.SAW_DIAGNOSTICRow = Nothing

        ' Set first so ShowLastPub sees the update even if the steps below fail.
        booLastPubShown = True
        Try
            rowDiag = SAWDiag.CurrentDiag
            ' With no diagnostic row the status warns and the axis limits stay as they were; strip
            ' lines are still requested below with a Nothing row.
            If rowDiag Is Nothing Then
                SetCommStatus(String.Format(Texts.CMP_ISAW_STS_NO_DIAG, selectedSAW.ProductString, selectedSAW.SN), My.Settings.WarnCol, My.Resources.Processing16, 255, BasePageForHTR.StatusType.INFO)
            Else
                ' Axis limits come from the min/max frequencies stored for both resonators.
                ChtWorkPoint.SetMinMaxAbscissa(rowDiag.Rsn0MinFreq, rowDiag.Rsn0MaxFreq, rowDiag.Rsn1MinFreq, rowDiag.Rsn1MaxFreq)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Try
            ChtWorkPoint.AddStripLinesForf0(selectedSAW, rowDiag)
            ' The value SAWDiag gives for each resonator index is the phase marked as selected on
            ' the chart.
            ChtWorkPoint.SelectedPhase(SAWTools.TemperatureResonatorIndex.Rsn0, SAWDiag(SAWTools.TemperatureResonatorIndex.Rsn0)) = True
            ChtWorkPoint.SelectedPhase(SAWTools.TemperatureResonatorIndex.Rsn1, SAWDiag(SAWTools.TemperatureResonatorIndex.Rsn1)) = True
            ChtWorkPoint.SelectedPubID = SAWDiag.SelectedPubID
            Refresh()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try


    End Sub

    Protected Sub ToggleHistoGrid()
        Try
            ' Unlike the ChkShowHist handler, this leaves the chart height and the checkbox as
            ' they are.
            SAWDiag.Visible = Not SAWDiag.Visible
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    Protected Sub UpdateStatusTimeLastReception()

        Dim objDefault As New Date(0)
        Dim selectedSAW_ As SAWSensor.SAWSensor
        Dim strReceivedFrom As String = String.Empty

        Try
            ' On the diagnostic tab the status names the selected sensor, or stays empty if none.
            ' On the list tab it names the reader's last updated sensor; a Nothing there throws
            ' and is reported.
            If TbpDiagnostic.Equals(TbcInstallSAW.SelectedTab) Then
                If selectedSAW IsNot Nothing Then strReceivedFrom = String.Format(Texts.CMP_ISAW_LAST_UPDATE_FORMAT, selectedSAW.ProductString, selectedSAW.SN)
            Else
                selectedSAW_ = ObjHTR.Tuple.LastUpdatedSAW.BindObject
                strReceivedFrom = String.Format(Texts.CMP_ISAW_LAST_UPDATE_FORMAT, selectedSAW_.ProductString, selectedSAW_.SN)
            End If
            SetCommStatus(strReceivedFrom, My.Settings.FormForeColor, My.Resources.Info16, 255, BasePageForHTR.StatusType.INFO)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Event listener to double click event on the <see cref="DgvSensors"/> object.
    ''' Will launch diagnostic for the selected SAW sensor. Manage the loading graphics.
    ''' </summary>
    Private Sub PerformSAWSensorDiagnostic(Optional booSwitchTab_ As Boolean = True)
        ' Returns without touching selectedSAW while the page is not activated.
        If Not Activated Then Exit Sub
        'Prepare selectedSAW object
        selectedSAW = CurrentSAW
        ' The tab switch happens only when loading succeeded and was requested; it fires
        ' TbcInstallSAW_SelectedIndexChanged, which starts the diagnostic view.
        If LoadSAWSensorDiagnostic() AndAlso booSwitchTab_ Then
            Cursor = Cursors.WaitCursor
            TbcInstallSAW.SelectedTab = TbpDiagnostic
            Cursor = Cursors.Default
        End If
    End Sub

    Protected Function LoadSAWSensorDiagnostic() As Boolean

        ' Returns False for no sensor or on exception; otherwise the header shows the sensor and
        ' SAWDiag is pointed at it by its byte ID.
        If selectedSAW Is Nothing Then
            Return False
        End If
        Try
            LblSSensorComm.Text = String.Format(Texts.CMP_ISAW_LBLSAWSENSOR, selectedSAW.ProductString, selectedSAW.SN)
            SAWDiag.SelectedSAWID = selectedSAW.IDByte
            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        Return False

    End Function

    <Description("Get the SAW corresponding to the current row of the grid.")>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Protected ReadOnly Property CurrentSAW As SAWSensor.SAWSensor
        Get
            Try
                ' The bound item is expected to be a DataRowView over an HTR_SAWRow whose
                ' BindObject is the sensor; any failed cast is reported and Nothing returned.
                If DgvSensors IsNot Nothing AndAlso DgvSensors.CurrentRow IsNot Nothing AndAlso
                    DgvSensors.CurrentRow.DataBoundItem IsNot Nothing Then
                    Return CType(CType(DgvSensors.CurrentRow.DataBoundItem, DataRowView).Row, DS_GUI_SWG.HTR_SAWRow).BindObject
                End If
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return Nothing
        End Get
    End Property

    <Description("Get the mode in which the HTR must be in order to use the features of the page."),
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Protected Friend Overrides ReadOnly Property HTRMode As SAWSensor.AlgoMode
        Get
            ' The reader must be in install mode to use this page.
            Return SAWSensor.AlgoMode.Install
        End Get
    End Property

    <Description("Get the string to format with reader's name and to show when page is ready."),
        DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Protected Overrides ReadOnly Property FormatStatusReady As String
        Get
            Return Texts.CMP_ISAW_FMT_STS_READY
        End Get
    End Property

    Private Sub LblRecWorkPt_TextChanged(sender As Object, e As EventArgs) Handles LblRecWorkPointVal.TextChanged
        ' Dim (8) gives nine slots, 0 to 8: letters A to H for phase codes 0 to 7 and "---" for
        ' code 8.
        Dim susPhaseString(8) As String
        Dim strRecWrkPoint As String
        Dim strTemp As String
        susPhaseString(0) = "A"
        susPhaseString(1) = "B"
        susPhaseString(2) = "C"
        susPhaseString(3) = "D"
        susPhaseString(4) = "E"
        susPhaseString(5) = "F"
        susPhaseString(6) = "G"
        susPhaseString(7) = "H"
        susPhaseString(8) = "---"

        If Me.selectedSAW Is Nothing Then Exit Sub

        'Shows recommended working point with temperature and phase number
        strRecWrkPoint = susPhaseString(Me.selectedSAW.PhaseCode)
        ' NaN means no diagnostic temperature. Otherwise "###.0" keeps one decimal and drops a
        ' leading zero, so 23.46 gives "23.5" and 0.4 gives ".4"; the unit is appended when a
        ' reader is linked.
        If Single.IsNaN(Me.selectedSAW.DiagTemp) Then
            strTemp = "---"
        Else
            strTemp = Me.selectedSAW.DiagTemp.ToString("###.0")
            If Me.ObjHTR IsNot Nothing Then
                strTemp += ObjHTR.FormattedTempUnit
            End If

        End If

        ' Rewrites the bound label it listens to, replacing the raw bound value (reread on each
        ' diagnostic) with the phase letter and temperature on two lines.
        LblRecWorkPointVal.Text = strRecWrkPoint & Microsoft.VisualBasic.ChrW(13) & Microsoft.VisualBasic.ChrW(10) & strTemp

    End Sub

End Class
