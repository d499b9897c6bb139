' Shows an HTR device's SAW sensors and partial discharge channels in synthesizer mode, exports
' them to a PDF commissioning report, and lets the user switch the device into or out of measure
' mode. Data loads through a chain of device events. A connection starts the PDD config load. Its
' completion starts the PDD install load, and that completion requests the commissioned SAW list.
' Once that list arrives, the binding source filters are applied. The shared IgnoreEvt flag stops
' CheckedChanged from acting whenever the code itself sets the measure check box.
Imports System.Windows.Forms
Imports SAWSensor
Imports Core
Imports Reader
Imports GUIController

Partial Public Class HTRSynt
    Inherits HTRBasePage

#Region "Constructeur"

    Public Sub New()
        MyBase.New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().

    End Sub

#End Region ' Constructeur

#Region "Properties"

    ''' <summary>
    ''' Returns False without loading if base initialisation fails. If the device is already
    ''' connected, the load chain starts here instead of waiting for EvtConnected.
    ''' </summary>
    Protected Friend Overrides Function FastInitHTR(ByVal htr_ As HTR02) As Boolean
        If Not MyBase.FastInitHTR(htr_) Then Return False
        If ObjHTR.Connected Then BeginLoad()
        Return True
    End Function
    ''' <summary>
    ''' BtnEdit_Click fills {0} with ObjHTR.ProductString and {1} with ObjHTR.SNMain, so product "P"
    ''' and serial "S" give "Comm. report P S.pdf".
    ''' </summary>
    Public Const FMT_PDF_REPORT As String = "Comm. report {0} {1}.pdf" '0=HTR ; 1=SNmain

#End Region ' Properties

#Region "InitText"

    Protected Friend Overrides Sub InitTexts()
        Try
            LblSAWSensors.Text = Texts.CMP_ICOM_LBLSAWSENSORS
            ColSAWAntPair.HeaderText = Texts.CMP_ICOM_COLSAWANTPAIR
            ColSAWGroup.HeaderText = Texts.CMP_ICOM_COLSAWGROUP
            ColSAWSN.HeaderText = Texts.CMP_ICOM_COLSAWSN_SAW
            ColSAWProd.HeaderText = Texts.CMP_ICOM_COLSAWPRODUCTID
            ColSAWCom.HeaderText = Texts.CMP_ICOM_COLSAWCOMMISSIONED
            ColSAWWorkPt.HeaderText = Texts.CMP_ICOM_COLSAWPHASEDEGREE
            ColSAWModReg.HeaderText = Texts.CMP_ICOM_COLSAWMODBUSREGISTER

            LblPartialDischarge.Text = Texts.CMP_ICOM_LBLPARTIALDISCHARGE
            ColPDDAntPair.HeaderText = Texts.CMP_ICOM_COLPDDANTPAIR
            ColPDDChanID.HeaderText = Texts.CMP_ICOM_COLPDDCHANNELID
            ColPDDFreq.HeaderText = Texts.CMP_ICOM_COLPDDFREQUENCY
            ColPDDOffset.HeaderText = Texts.CMP_ICOM_COLPDDOFFSET
            ColPDDBaseLevel.HeaderText = Texts.CMP_ICOM_COLPDDBASELEVEL
            ColPDDRefLvl.HeaderText = Texts.CMP_ICOM_COLPDDREFLEVEL
            ColPDDCal.HeaderText = Texts.CMP_ICOM_COLPDDCALIBRATED

            BtnEditReport.Text = Texts.CMP_ICOM_BTNEDIT

            ' The check box caption names the action still available, so a checked box offers
            ' "stop" and an unchecked one offers "start".
            If ChkMeasurementMode.Checked Then
                ChkMeasurementMode.Text = Texts.CMP_ICOM_CHKSTOPMEASUREMODE
            Else
                ChkMeasurementMode.Text = Texts.CMP_ICOM_CHKSTARTMEASUREMODE
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region ' InitText

#Region "Page management"

    ''' <summary>
    ''' Restores the cursor that ChkMeasurementMode_CheckedChanged sets to a wait cursor when it
    ''' changes mode.
    ''' </summary>
    Protected Overrides Sub Activation(ByVal booActivated_ As Boolean)
        Cursor = Cursors.Default
    End Sub

    Protected Overrides Sub GraphicLoadSAW()

        UpdateTempUnit()

        ' Setting Checked below raises CheckedChanged, and this flag keeps that handler from
        ' showing its confirmation dialog. The flag is cleared after the Try, so it is reset even
        ' when an error is caught.
        IgnoreEvt = True
        Try
            With ChkMeasurementMode
                ' With no device the box shows unchecked.
                .Checked = Not ObjHTR Is Nothing AndAlso ObjHTR.IsMeasuring
                If .Checked Then
                    .Text = Texts.CMP_ICOM_CHKSTOPMEASUREMODE
                Else
                    .Text = Texts.CMP_ICOM_CHKSTARTMEASUREMODE
                End If
            End With
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
        IgnoreEvt = False

    End Sub

    Protected Friend Overrides ReadOnly Property HTRMode() As AlgoMode
        Get
            Return AlgoMode.Synthetizer
        End Get
    End Property

    Protected Sub UpdateBscFilters()
        Try
            ' The SAW grid's source is limited to the active SAW filter, while the group and PDD
            ' sources take the full SAW filter.
            BscSAW.Filter = ObjHTR.Tuple.ActiveSAWFilter 'Ligne à ignorer pour la démo
            BscGroup.Filter = ObjHTR.Tuple.SAWFilter 'Ligne pour charger TOUTES les SAW du HTR
            BscPDD.Filter = ObjHTR.Tuple.SAWFilter 'Ligne pour charger TOUTES les SAW du HTR
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' First step of the load chain. Errors are reported here rather than thrown, so FastInitHTR
    ''' still returns True.
    ''' </summary>
    Protected Sub BeginLoad()
        Try
            ObjHTR.BeginLoadPDDConfig()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Protected Overridable Sub ObjHTR_EvtConnected(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtConnected
        BeginLoad()
    End Sub

    ''' <summary>
    ''' Second step: the config is loaded, so the install data is requested.
    ''' </summary>
    Protected Overridable Sub ObjHTR_EvtPDDConfigLoaded(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtPDDConfigLoaded
        ObjHTR.BeginLoadPDDInstall()
    End Sub

    ''' <summary>
    ''' Third step: requests the commissioned SAW list, whose completion event arrives in
    ''' ObjHTR_EvtSAWCommitLoaded.
    ''' </summary>
    Protected Overridable Sub ObjHTR_EvtPDDInstallLoaded(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtPDDInstallLoaded
        ObjHTR.GetCommissionedSAW()
    End Sub

    ''' <summary>
    ''' Last step of the chain: filters are applied only after the commissioned SAW data is loaded.
    ''' </summary>
    Private Sub ObjHTR_EvtSAWCommitLoaded(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtSAWCommitLoaded
        UpdateBscFilters()
    End Sub

    Private Sub Dgv_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvSAW.DataError, DgvPDD.DataError
        ' Sends grid binding errors from both grids to the shared error handler.
        ErrorManager.ErrorGrid(sender, e, Nothing, False)
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEditReport.Click
        Try

            Dim strPDFFile As String = String.Format(FMT_PDF_REPORT, ObjHTR.ProductString, ObjHTR.SNMain)

            Dim DgvCommit As DataGridView
            ' A grid is passed only when its table has rows, and Nothing is passed in its place
            ' otherwise.
            If DtsGUI.HTR_SAW.Rows.Count > 0 Then DgvCommit = DgvSAW Else DgvCommit = Nothing
            Dim DgvInstall As DataGridView
            If DtsGUI.PDD_INSTALL.Rows.Count > 0 Then DgvInstall = DgvPDD Else DgvInstall = Nothing
            If DataSaveInFile.EditCommitReport(DgvCommit, DgvInstall, strPDFFile, ObjHTR) Then
                Dim strMessage As String = String.Format(Texts.CMP_ICOM_FMT_PDF_DONE, strPDFFile, ObjHTR.ProductString, ObjHTR.SNMain10Chars)

                ' Answering Yes opens the generated PDF with the shell's default application for
                ' that file type.
                If MessageBox.Show(strMessage, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    System.Diagnostics.Process.Start(strPDFFile)
                End If
            Else
                Dim strMessage As String = String.Format(Texts.CMP_ICOM_FMT_PDF_FAIL, strPDFFile, ObjHTR.ProductString, ObjHTR.SNMain10Chars)
                MessageBox.Show(strMessage, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region ' Page management

#Region "Measure mode"
    Private Sub ChkMeasurementMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMeasurementMode.CheckedChanged
        ' Ignores changes made by the code itself or made while no device is attached. The flag is
        ' then raised so that reverting Checked below does not re-enter this handler.
        If IgnoreEvt OrElse Me.ObjHTR Is Nothing Then Exit Sub
        IgnoreEvt = True
        Try
            If ChkMeasurementMode.Checked Then
                If MessageBox.Show(Texts.CMP_ICOM_MSG_MEASURE, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Cursor = Cursors.WaitCursor
                    Me.HTR.CurrentAlgoMode = AlgoMode.Measure

                    ChkMeasurementMode.Text = Texts.CMP_ICOM_CHKSTOPMEASUREMODE
                Else
                    ' The user declined, so the box returns to its previous state without changing
                    ' the device mode.
                    ChkMeasurementMode.Checked = False
                End If
            Else
                If MessageBox.Show(Texts.CMP_ICOM_MSG_NO_MEASURE, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                    Cursor = Cursors.WaitCursor
                    Me.HTR.CurrentAlgoMode = AlgoMode.Synthetizer
                    ChkMeasurementMode.Text = Texts.CMP_ICOM_CHKSTARTMEASUREMODE
                Else
                    ChkMeasurementMode.Checked = True
                End If
            End If
        Catch ex As Exception
            ' On failure the cursor is restored and the box is flipped back, so it matches the
            ' mode that was not changed.
            Cursor = Cursors.Default
            ChkMeasurementMode.Checked = Not ChkMeasurementMode.Checked
            ErrorManager.ProcessError(ex, "")
        End Try
        ' Cleared outside the Try so later user clicks are handled again whatever the outcome.
        IgnoreEvt = False
    End Sub

#End Region ' Measure mode


End Class
