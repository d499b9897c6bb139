' Edits a reader's PDD settings: three probe panels whose binding sources are filtered by probe ID
' and main serial number, each feeding an alarm grid, plus a filtering switch and a 50/60 Hz
' choice. Either FastInitHTR or the connected event starts a config load. The loaded event
' rebuilds the filters and copies the filter and frequency values into the controls. The switch
' and frequency handlers write straight to ObjHTR. Save starts an asynchronous save that
' EvtPDDConfigSaved completes, and Cancel restores both the reader object and the GUI dataset.
Imports System.Windows.Forms.DataVisualization.Charting
Imports Core
Imports DB_GUI_SWG
Imports GUIController.Texts
Imports Reader

Public Class PageConfigPDD : Inherits PageConfigBase
    ''' <summary>
    ''' Set while LoadPDDFilter writes control values, so the filter and frequency change handlers
    ''' return early instead of pushing the same values back to ObjHTR.
    ''' </summary>
    Protected booAntiKickBack As Boolean = False


#Region "Sub & Functions"

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Rebuilt on every loaded event so each source follows the current SNMain; with SNMain 1234,
    ''' BscAnt2 gets "ID = 2 and SN_HTR = 1234" and shows only that probe's row for that reader.
    ''' </summary>
    Protected Sub UpdateBscFilters()
        Try
            BscAnt1.Filter = "ID = 1" + " and SN_HTR = " + CStr(ObjHTR.SNMain)
            BscAnt2.Filter = "ID = 2" + " and SN_HTR = " + CStr(ObjHTR.SNMain)
            BscAnt3.Filter = "ID = 3" + " and SN_HTR = " + CStr(ObjHTR.SNMain)
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Wraps its control writes in booAntiKickBack; the Catch does not rethrow here, so the flag is
    ''' cleared after a failed read too.
    ''' </summary>
    Protected Sub LoadPDDFilter()
        booAntiKickBack = True
        Try
            ChkFiltering.Checked = ObjHTR.PDDFilterEnabled
            ' Exact comparisons: a frequency other than 50.0 or 60.0 leaves both buttons
            ' unchecked.
            Rdb50Hz.Checked = ObjHTR.PDDMainFreq = 50.0
            Rdb60Hz.Checked = ObjHTR.PDDMainFreq = 60.0
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        booAntiKickBack = False
    End Sub

    Protected Sub SavePDD()
        Try
            UseWaitCursor = True
            ' The save runs asynchronously. The wait cursor and status are reset in
            ' ObjHTR_EvtPDDConfigSaved, or here if the save cannot be started.
            SetCommStatus(CMP_CPDD_STS_CONFIG_SAVING, My.Settings.FormForeColor, My.Resources.Processing16)
            ObjHTR.BeginSavePDDConfig()
        Catch ex As Exception
            UseWaitCursor = False
            SetCommStatus(CMP_CPDD_STS_CONFIG_SAVE_FAIL, My.Settings.ErrorCol, My.Resources.Error16)
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Returns False only when the base init fails; if the reader is not yet connected, loading
    ''' waits for ObjHTR_EvtConnected and True is still returned.
    ''' </summary>
    Protected Friend Overrides Function FastInitHTR(htr_ As Reader.HTR02) As Boolean
        If MyBase.FastInitHTR(htr_) = False Then Return False
        If ObjHTR.Connected = True Then
            ObjHTR.BeginLoadPDDConfig()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Probe switch captions are chosen from the current Checked state with probe numbers 1 to 3,
    ''' matching what the CheckedChanged handlers set, so a text refresh keeps each caption
    ''' consistent with its switch.
    ''' </summary>
    Protected Friend Overrides Sub InitTexts()
        Try
            LblProbeAnt1Ratio.Text = CMP_CPDD_LBLRATIO
            LblProbeAnt2Ratio.Text = CMP_CPDD_LBLRATIO
            LblProbeAnt3Ratio.Text = CMP_CPDD_LBLRATIO
            LblProbeAnt1EPPC.Text = CMP_CPDD_LBLEPPC
            LblProbeAnt2EPPC.Text = CMP_CPDD_LBLEPPC
            LblProbeAnt3EPPC.Text = CMP_CPDD_LBLEPPC
            LblMainsVoltageFrequency.Text = CMP_CPDD_LBLMVF
            ChkFiltering.Text = CMP_CPDD_CHKFILTERING
            ColAnt1Warn.HeaderText = CMP_SAWG_COLPARAMWARN
            ColAnt2Warn.HeaderText = CMP_SAWG_COLPARAMWARN
            ColAnt3Warn.HeaderText = CMP_SAWG_COLPARAMWARN
            ColAnt1Alert.HeaderText = CMP_SAWG_COLPARAMALARM
            ColAnt2Alert.HeaderText = CMP_SAWG_COLPARAMALARM
            ColAnt3Alert.HeaderText = CMP_SAWG_COLPARAMALARM
            ColAnt1Dur.HeaderText = CMP_SAWG_COLPARAMDUR
            ColAnt2Dur.HeaderText = CMP_SAWG_COLPARAMDUR
            ColAnt3Dur.HeaderText = CMP_SAWG_COLPARAMDUR
            If ChbProbeAnt1.Checked Then
                ChbProbeAnt1.Text = String.Format(CMP_CPDD_CHB_PROBE_ON, 1)
            Else
                ChbProbeAnt1.Text = String.Format(CMP_CPDD_CHB_PROBE_OFF, 1)
            End If
            If ChbProbeAnt2.Checked Then
                ChbProbeAnt2.Text = String.Format(CMP_CPDD_CHB_PROBE_ON, 2)
            Else
                ChbProbeAnt2.Text = String.Format(CMP_CPDD_CHB_PROBE_OFF, 2)
            End If
            If ChbProbeAnt3.Checked Then
                ChbProbeAnt3.Text = String.Format(CMP_CPDD_CHB_PROBE_ON, 3)
            Else
                ChbProbeAnt3.Text = String.Format(CMP_CPDD_CHB_PROBE_OFF, 3)
            End If
            BtnSave.Text = CMP_CSAW_BTNSAVE
            BtnCancel.Text = CMP_CSAW_BTNCANCEL
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#Region "Events"

    Protected Overridable Sub ObjHTR_EvtConnected(sender As Object, e As EventArgs) Handles ObjHTR.EvtConnected
        ObjHTR.BeginLoadPDDConfig()
    End Sub

    ''' <summary>
    ''' The loaded event is the single point where both the probe bindings and the filter controls
    ''' are refreshed from ObjHTR.
    ''' </summary>
    Protected Overridable Sub ObjHTR_EvtPDDConfigLoaded(sender As Object, e As EventArgs) Handles ObjHTR.EvtPDDConfigLoaded
        UpdateBscFilters()
        LoadPDDFilter()
    End Sub

    ''' <summary>
    ''' Completes SavePDD: clears its wait cursor and shows saved or failed from e.Status.
    ''' </summary>
    Private Sub ObjHTR_EvtPDDConfigSaved(sender As Object, e As StatusBoolEvtArgs) Handles ObjHTR.EvtPDDConfigSaved
        UseWaitCursor = False
        If e.Status = True Then
            SetCommStatus(CMP_CPDD_STS_CONFIG_SAVED, My.Settings.FormForeColor, My.Resources.OK16)
        Else
            SetCommStatus(CMP_CPDD_STS_CONFIG_SAVE_FAIL, My.Settings.ErrorCol, My.Resources.Error16)
        End If
    End Sub
    ''' <summary>
    ''' Enables the probe's alarm grid only while the switch is on; off clears the image and uses a
    ''' gray border. The handlers for probes 2 and 3 are identical apart from their number and grid.
    ''' </summary>
    Private Sub ChbProbeAnt1_CheckedChanged(sender As Object, e As EventArgs) Handles ChbProbeAnt1.CheckedChanged
        Dim booChecked As Boolean = ChbProbeAnt1.Checked
        DgvAnt1Alarms.Enabled = booChecked
        With ChbProbeAnt1
            If booChecked = True Then
                .Text = String.Format(CMP_CPDD_CHB_PROBE_ON, 1)
                .Image = My.Resources.Antenna32
                .FlatAppearance.BorderColor = My.Settings.SelectCol
                .ForeColor = My.Settings.SelectCol
            Else
                .Text = String.Format(CMP_CPDD_CHB_PROBE_OFF, 1)
                .Image = Nothing
                .FlatAppearance.BorderColor = Color.FromArgb(100, 100, 100)
                .ForeColor = My.Settings.FormForeColor
            End If
        End With
    End Sub
    Private Sub ChbProbeAnt2_CheckedChanged(sender As Object, e As EventArgs) Handles ChbProbeAnt2.CheckedChanged
        Dim booChecked As Boolean = ChbProbeAnt2.Checked
        DgvAnt2Alarms.Enabled = booChecked
        With ChbProbeAnt2
            If booChecked = True Then
                .Text = String.Format(CMP_CPDD_CHB_PROBE_ON, 2)
                .Image = My.Resources.Antenna32
                .FlatAppearance.BorderColor = My.Settings.SelectCol
                .ForeColor = My.Settings.SelectCol
            Else
                .Text = String.Format(CMP_CPDD_CHB_PROBE_OFF, 2)
                .Image = Nothing
                .FlatAppearance.BorderColor = Color.FromArgb(100, 100, 100)
                .ForeColor = My.Settings.FormForeColor
            End If
        End With
    End Sub
    Private Sub ChbProbeAnt3_CheckedChanged(sender As Object, e As EventArgs) Handles ChbProbeAnt3.CheckedChanged
        Dim booChecked As Boolean = ChbProbeAnt3.Checked
        DgvAnt3Alarms.Enabled = booChecked
        With ChbProbeAnt3
            If booChecked = True Then
                .Text = String.Format(CMP_CPDD_CHB_PROBE_ON, 3)
                .Image = My.Resources.Antenna32
                .FlatAppearance.BorderColor = My.Settings.SelectCol
                .ForeColor = My.Settings.SelectCol
            Else
                .Text = String.Format(CMP_CPDD_CHB_PROBE_OFF, 3)
                .Image = Nothing
                .FlatAppearance.BorderColor = Color.FromArgb(100, 100, 100)
                .ForeColor = My.Settings.FormForeColor
            End If
        End With
    End Sub

    ''' <summary>
    ''' The change stays on ObjHTR only; it reaches the device through BtnSave.
    ''' </summary>
    Private Sub ChkFiltering_CheckedChanged(sender As Object, e As EventArgs) Handles ChkFiltering.CheckedChanged
        If booAntiKickBack = True Then Return
        If ObjHTR Is Nothing Then Return
        Try
            ObjHTR.PDDFilterEnabled = ChkFiltering.Checked
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Both buttons raise this handler. The value follows the 50 Hz button, so a checked 60 Hz
    ''' button takes the Else branch.
    ''' </summary>
    Private Sub Rdb50Hz_CheckedChanged(sender As Object, e As EventArgs) Handles Rdb50Hz.CheckedChanged, Rdb60Hz.CheckedChanged
        ' Clicking 60 Hz while 50 Hz is checked fires this twice: first 50 Hz unchecks, giving 60,
        ' then 60 Hz checks, giving 60 again, so the final value is always that of the checked
        ' button.
        If booAntiKickBack = True Then Return
        If ObjHTR Is Nothing Then Return
        Try
            If Rdb50Hz.Checked = True Then
                ObjHTR.PDDMainFreq = 50
            Else
                ObjHTR.PDDMainFreq = 60
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Starts the asynchronous save; the result arrives in ObjHTR_EvtPDDConfigSaved.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        SavePDD()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' RestorePDD runs only when a reader object exists, but the binding refresh and dataset
        ' restore below run regardless.
        If ObjHTR IsNot Nothing Then ObjHTR.RestorePDD()
        ' Under Mono, RejectChanges tells no binding of the values it puts back: the probe
        ' switches read their rows again, and the same values they write back on reading are
        ' rejected in turn.
        BscAnt1.ResetBindings(False)
        BscAnt2.ResetBindings(False)
        BscAnt3.ResetBindings(False)
        DSController.DtsGUI.RestoreConfigPDD()
    End Sub


    ''' <summary>
    ''' The current probe row supplies the filter and sort of its alarm list; when the probe filter
    ''' matches no row, Current is Nothing and the alarm source keeps its previous filter. A current
    ''' item that is not a PDD_PROBE row fails the cast and goes to ProcessError.
    ''' </summary>
    Private Sub BscAnt1_CurrentChanged(sender As Object, e As EventArgs) Handles BscAnt1.CurrentChanged
        Try
            If BscAnt1.Current Is Nothing Then Return
            With CType(CType(BscAnt1.Current, DataRowView).Row, DS_GUI_SWG.PDD_PROBERow)
                BscAnt1Alarms.Filter = .AlarmFilter
                BscAnt1Alarms.Sort = .AlarmOrder
            End With
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub BscAnt2_CurrentChanged(sender As Object, e As EventArgs) Handles BscAnt2.CurrentChanged
        Try
            If BscAnt2.Current Is Nothing Then Return
            With CType(CType(BscAnt2.Current, DataRowView).Row, DS_GUI_SWG.PDD_PROBERow)
                BscAnt2Alarms.Filter = .AlarmFilter
                BscAnt2Alarms.Sort = .AlarmOrder
            End With
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Private Sub BscAnt3_CurrentChanged(sender As Object, e As EventArgs) Handles BscAnt3.CurrentChanged
        Try
            If BscAnt3.Current Is Nothing Then Return
            With CType(CType(BscAnt3.Current, DataRowView).Row, DS_GUI_SWG.PDD_PROBERow)
                BscAnt3Alarms.Filter = .AlarmFilter
                BscAnt3Alarms.Sort = .AlarmOrder
            End With
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox cell stays dirty until it loses focus, so committing it here makes a tick reach
    ''' the bound row at once. Only cells whose exact type is DataGridViewCheckBoxCell are
    ''' committed; other cells keep normal editing.
    ''' </summary>
    Private Sub DgvAntAlarms_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DgvAnt1Alarms.CurrentCellDirtyStateChanged, DgvAnt2Alarms.CurrentCellDirtyStateChanged, DgvAnt3Alarms.CurrentCellDirtyStateChanged
        Try
            Dim Dgv As DataGridView = CType(sender, DataGridView)
            If Dgv.IsCurrentCellDirty Then
                If Dgv.CurrentCell.GetType().Equals(GetType(DataGridViewCheckBoxCell)) Then
                    Dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
                End If
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' When the current cell moves, the grid edit ends first and then the BindingSource edit, so
    ''' the previous value is pushed into the underlying row; the cast requires each alarm grid to
    ''' be bound through a BindingSource.
    ''' </summary>
    Private Sub DgvAntAlarms_CurrentCellChanged(sender As Object, e As EventArgs) Handles DgvAnt1Alarms.CurrentCellChanged, DgvAnt2Alarms.CurrentCellChanged, DgvAnt3Alarms.CurrentCellChanged
        Try
            Dim Dgv As DataGridView = CType(sender, DataGridView)
            Dim BoundSource As BindingSource = CType(Dgv.DataSource, BindingSource)
            Dgv.EndEdit()
            BoundSource.EndEdit()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    Private Sub DgvAntAlarms_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvAnt1Alarms.DataError, DgvAnt2Alarms.DataError, DgvAnt3Alarms.DataError
        ' Conversion and validation failures in the three alarm grids are all passed to
        ' ErrorManager.ErrorGrid instead of the grid's default handling.
        ErrorManager.ErrorGrid(sender, e, Nothing, False)
    End Sub


#End Region


End Class
