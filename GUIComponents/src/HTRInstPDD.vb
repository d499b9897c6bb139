' Drives a calibration page for three antennas (IDs 1 to 3), each shown with three channel rows
' (ChannelID 0, 1 and 2, labelled LFB, MFB and HFB). Loading is a chain of ObjHTR events.
' FastInitHTR or EvtConnected starts the config load, EvtPDDConfigLoaded starts the install load,
' and EvtPDDInstallLoaded refilters the binding sources for the current serial number. A base or
' reference link click sets booCalibrating and commits a probe. EvtPDDInstallPub then reports
' progress until a complete publication clears the flag and reloads install data, which runs the
' filter step again. The hover and leave handlers recolour each antenna's group of controls
' together.
Imports Core
Imports GUIController
Imports DB_GUI_SWG
Imports SAWSensor

''' <summary>
''' Behaviour rests on the ObjHTR event handlers below and on overrides of the base members
''' FastInitHTR, InitTexts and HTRMode.
''' </summary>
Public Class HTRInstPDD

#Region "INIT"

    ''' <summary>
    ''' Building of the Object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' InitializeComponent creates the controls that the Handles clauses and every other method
        ' reference, so it must run before any of them is used.
        MyBase.New()

        ' Cet appel est requis par le concepteur.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Fields DeclarationS"

    ''' <summary>
    ''' Boolean. True if next Install Publication if from this Form. 
    ''' </summary>
    ''' <remarks></remarks>
    Protected booCalibrating As Boolean = False

#End Region

#Region "Updates Methods"

    ''' <summary>
    ''' Update all BindingSource Filters
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub UpdateBscFilters()
        ' Each filter is a DataView expression with SNMain inserted unquoted. For SNMain 1234 and
        ' antenna 2, channel 1, the expression is "ID = 2 and ChannelID = 1 and SN_HTR = 1234".
        ' BscAntN filters on antenna only, and the BscInstall sources add ChannelID 0/1/2 for
        ' LFB/MFB/HFB. The assignments run in order, so an exception stops at the failing one and
        ' leaves the later filters unchanged.
        Try
            BscAnt1.Filter = "ID = 1 and SN_HTR = " & ObjHTR.SNMain
            BscAnt2.Filter = "ID = 2 and SN_HTR = " & ObjHTR.SNMain
            BscAnt3.Filter = "ID = 3 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt1LFB.Filter = "ID = 1 and ChannelID = 0 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt1MFB.Filter = "ID = 1 and ChannelID = 1 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt1HFB.Filter = "ID = 1 and ChannelID = 2 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt2LFB.Filter = "ID = 2 and ChannelID = 0 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt2MFB.Filter = "ID = 2 and ChannelID = 1 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt2HFB.Filter = "ID = 2 and ChannelID = 2 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt3LFB.Filter = "ID = 3 and ChannelID = 0 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt3MFB.Filter = "ID = 3 and ChannelID = 1 and SN_HTR = " & ObjHTR.SNMain
            BscInstallAnt3HFB.Filter = "ID = 3 and ChannelID = 2 and SN_HTR = " & ObjHTR.SNMain
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region "HTRBasePage Overrides"

    ''' <summary>
    ''' Entry point for form feature
    ''' </summary>
    ''' <param name="htr_"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Friend Overrides Function FastInitHTR(htr_ As Reader.HTR02) As Boolean
        ' A False from the base stops here with False, and no load is started.
        If MyBase.FastInitHTR(htr_) = False Then Return False
        ' When already connected the load chain starts at once. Otherwise it waits for
        ' EvtConnected, and True is still returned.
        If ObjHTR.Connected Then
            ObjHTR.BeginLoadPDDConfig()
        End If
        Return True
    End Function

    ''' <summary>
    ''' Initialize all Texts
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overrides Sub InitTexts()
        ' The link labels (Lkl) use the BASLVL/REFLVL texts, while the column labels (Lbl) use the
        ' separate BASLVL2/REFLVL2 texts. All three antennas receive the same strings.
        Try
            LklProbeAnt1BaseLvl.Text = Texts.CMP_IPDD_BASLVL
            LklProbeAnt2BaseLvl.Text = Texts.CMP_IPDD_BASLVL
            LklProbeAnt3BaseLvl.Text = Texts.CMP_IPDD_BASLVL
            LklProbeAnt1RefLvl.Text = Texts.CMP_IPDD_REFLVL
            LklProbeAnt2RefLvl.Text = Texts.CMP_IPDD_REFLVL
            LklProbeAnt3RefLvl.Text = Texts.CMP_IPDD_REFLVL
            LblProbeAnt1RFFreq.Text = Texts.CMP_IPDD_RFFREQ
            LblProbeAnt2RFFreq.Text = Texts.CMP_IPDD_RFFREQ
            LblProbeAnt3RFFreq.Text = Texts.CMP_IPDD_RFFREQ
            LblProbeAnt1Offset.Text = Texts.CMP_IPDD_OFFSET
            LblProbeAnt2Offset.Text = Texts.CMP_IPDD_OFFSET
            LblProbeAnt3Offset.Text = Texts.CMP_IPDD_OFFSET
            LblProbeAnt1BaseLvl.Text = Texts.CMP_IPDD_BASLVL2
            LblProbeAnt2BaseLvl.Text = Texts.CMP_IPDD_BASLVL2
            LblProbeAnt3BaseLvl.Text = Texts.CMP_IPDD_BASLVL2
            LblProbeAnt1RefLvl.Text = Texts.CMP_IPDD_REFLVL2
            LblProbeAnt2RefLvl.Text = Texts.CMP_IPDD_REFLVL2
            LblProbeAnt3RefLvl.Text = Texts.CMP_IPDD_REFLVL2
            LblProbeAnt1LFB.Text = Texts.CMP_IPDD_LFB
            LblProbeAnt2LFB.Text = Texts.CMP_IPDD_LFB
            LblProbeAnt3LFB.Text = Texts.CMP_IPDD_LFB
            LblProbeAnt1MFB.Text = Texts.CMP_IPDD_MFB
            LblProbeAnt2MFB.Text = Texts.CMP_IPDD_MFB
            LblProbeAnt3MFB.Text = Texts.CMP_IPDD_MFB
            LblProbeAnt1HFB.Text = Texts.CMP_IPDD_HFB
            LblProbeAnt2HFB.Text = Texts.CMP_IPDD_HFB
            LblProbeAnt3HFB.Text = Texts.CMP_IPDD_HFB
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The Mode of this form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Friend Overrides ReadOnly Property HTRMode() As AlgoMode
        Get
            ' A constant mode value, the same for every instance of this form.
            Return AlgoMode.AlgoPDD
        End Get
    End Property

#End Region

#Region ""

    ''' <summary>
    ''' Used to configure and load PDD_CONFIG Binding Source.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub ObjHTR_EvtConnected(ByVal sender As Object, ByVal e As EventArgs) Handles ObjHTR.EvtConnected
        ' First step of the load chain: config, then install, then filters. This runs on every
        ' connection, and FastInitHTR covers the case where the reader was already connected.
        ObjHTR.BeginLoadPDDConfig()
    End Sub

    ''' <summary>
    ''' Used to configure and load PDD_INSTALL Binding Source.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub ObjHTR_EvtPDDConfigLoaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtPDDConfigLoaded
        ' The install load waits for the config load to finish, so the install rows follow the
        ' config.
        ObjHTR.BeginLoadPDDInstall()
    End Sub

    ''' <summary>
    ''' Used to set Binding Sources Filters
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub ObjHTR_EvtPDDInstallLoaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtPDDInstallLoaded
        ' Filters are reapplied after every install load, including the reload that follows a
        ' completed calibration, so the views show the fresh rows.
        UpdateBscFilters()
    End Sub

    ''' <summary>
    ''' Handle the Progression of PDD_Install Procedures
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ObjHTR_EvtPDDInstallPub(ByVal sender As Object, ByVal e As System.EventArgs) Handles ObjHTR.EvtPDDInstallPub
        ' str stays empty when a complete publication has a ProgressTypeEnm other than BaseLevel
        ' or ReferenceLevel. In that case the OK status is set with an empty message.
        Dim str As String = String.Empty
        Try
            ' Publications are acted on only while a calibration from this form is pending and a
            ' publication object exists.
            If Me.booCalibrating AndAlso Not ObjHTR.LastPubInstallPDD Is Nothing Then
                If ObjHTR.LastPubInstallPDD.Complete Then
                    ' The flag is cleared first, so any later publication is ignored until another
                    ' link click.
                    booCalibrating = False
                    Select Case ObjHTR.LastPubInstallPDD.ProgressTypeEnm
                        Case CommFireFly.PubPDDInstall.PDDInstallType.BaseLevel
                            ' The format receives the level text and the antenna ID from the
                            ' publication. For example, ID 2 fills the antenna slot with 2.
                            str = String.Format(Texts.CMP_IPDD_FMT_STATUS_DONE, Texts.CMP_IPDD_BASLVL2, ObjHTR.LastPubInstallPDD.ID)
                        Case CommFireFly.PubPDDInstall.PDDInstallType.ReferenceLevel
                            str = String.Format(Texts.CMP_IPDD_FMT_STATUS_DONE, Texts.CMP_IPDD_REFLVL2, ObjHTR.LastPubInstallPDD.ID)
                    End Select
                    ' 255 is passed as the progress value on completion, the top of the Byte range
                    ' used for the in-progress values below.
                    SetCommStatus(str, My.Settings.FormForeColor, My.Resources.OK16, 255)
                    Me.UseWaitCursor = False
                    ' Reloads install data. Its EvtPDDInstallLoaded handler then calls
                    ' UpdateBscFilters, so the views refresh with the new levels.
                    ObjHTR.BeginLoadPDDInstall()
                Else
                    Select Case ObjHTR.LastPubInstallPDD.ProgressTypeEnm
                        Case CommFireFly.PubPDDInstall.PDDInstallType.BaseLevel
                            str = String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_BASLVL2, ObjHTR.LastPubInstallPDD.ID)
                        Case CommFireFly.PubPDDInstall.PDDInstallType.ReferenceLevel
                            str = String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_REFLVL2, ObjHTR.LastPubInstallPDD.ID)
                        Case Else
                            ' An in-progress publication of another type returns without touching
                            ' the status.
                            Return
                    End Select
                    ' CByte requires Value in 0 to 255. For example, 128 shows as 128, while a
                    ' value outside that range raises an overflow that the Catch passes to
                    ' ErrorManager.
                    SetCommStatus(str, My.Settings.WarnCol, My.Resources.Processing16, CByte(ObjHTR.LastPubInstallPDD.Value))
                End If
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region " HANDLES "

    ''' <summary>
    ''' Base Level Link Clicked 1
    ''' </summary>
    ''' <param name="sender">Label</param>
    ''' <param name="e">Link Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub LklProbeAnt1BaseLvl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LklProbeAnt1BaseLvl.LinkClicked
        ' Starts a base-level calibration of antenna 1. It shows the progress text, disables this
        ' antenna's reference link, sets booCalibrating, then commits. The flag is set before the
        ' commit so that any publication raised for this commit is accepted.
        Try
            Me.UseWaitCursor = True
            SetCommStatus(String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_BASLVL2, 1), My.Settings.WarnCol, My.Resources.Processing16)
            Me.LklProbeAnt1RefLvl.Enabled = False
            booCalibrating = True
            ' The second argument is False in the base-level handlers and True in the
            ' reference-level handlers.
            ObjHTR.CommitPDDProbe(1, False)
        Catch ex As Exception
            ' Only the wait cursor is undone on failure. booCalibrating and the disabled reference
            ' link keep whatever state was reached before the exception.
            Me.UseWaitCursor = False
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reference Level Link Clicked 1
    ''' </summary>
    ''' <param name="sender">Label</param>
    ''' <param name="e">Link Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub LklProbeAnt1RefLvl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LklProbeAnt1RefLvl.LinkClicked
        ' Reference-level calibration of antenna 1. Unlike the base-level handler, it disables no
        ' link.
        Try
            Me.UseWaitCursor = True
            SetCommStatus(String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_REFLVL2, 1), My.Settings.WarnCol, My.Resources.Processing16)
            booCalibrating = True
            ObjHTR.CommitPDDProbe(1, True)
        Catch ex As Exception
            Me.UseWaitCursor = False
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Base Level Link Clicked 2
    ''' </summary>
    ''' <param name="sender">Label</param>
    ''' <param name="e">Link Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub LklProbeAnt2BaseLvl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LklProbeAnt2BaseLvl.LinkClicked
        ' Same steps as the antenna 1 base-level handler, with ID 2 and antenna 2's reference
        ' link.
        Try
            Me.UseWaitCursor = True
            SetCommStatus(String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_BASLVL2, 2), My.Settings.WarnCol, My.Resources.Processing16)
            Me.LklProbeAnt2RefLvl.Enabled = False
            booCalibrating = True
            ObjHTR.CommitPDDProbe(2, False)
        Catch ex As Exception
            Me.UseWaitCursor = False
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reference Level Link Clicked 2
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LklProbeAnt2RefLvl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LklProbeAnt2RefLvl.LinkClicked
        ' Same steps as the antenna 1 reference-level handler, with ID 2.
        Try
            Me.UseWaitCursor = True
            SetCommStatus(String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_REFLVL2, 2), My.Settings.WarnCol, My.Resources.Processing16)
            booCalibrating = True
            ObjHTR.CommitPDDProbe(2, True)
        Catch ex As Exception
            Me.UseWaitCursor = False
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Base Level Link Cliked 3
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LklProbeAnt3BaseLvl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LklProbeAnt3BaseLvl.LinkClicked
        ' Same steps as the antenna 1 base-level handler, with ID 3 and antenna 3's reference
        ' link.
        Try
            Me.UseWaitCursor = True
            SetCommStatus(String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_BASLVL2, 3), My.Settings.WarnCol, My.Resources.Processing16)
            Me.LklProbeAnt3RefLvl.Enabled = False
            booCalibrating = True
            ObjHTR.CommitPDDProbe(3, False)
        Catch ex As Exception
            Me.UseWaitCursor = False
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reference Level Link Cliked 3
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LklProbeAnt3RefLvl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LklProbeAnt3RefLvl.LinkClicked
        ' Same steps as the antenna 1 reference-level handler, with ID 3.
        Try
            Me.UseWaitCursor = True
            SetCommStatus(String.Format(Texts.CMP_IPDD_FMT_STATUS_PROGRESS, Texts.CMP_IPDD_REFLVL2, 3), My.Settings.WarnCol, My.Resources.Processing16)
            booCalibrating = True
            ObjHTR.CommitPDDProbe(3, True)
        Catch ex As Exception
            Me.UseWaitCursor = False
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Antenna Button Text Changed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnProbeAnt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProbeAnt1.TextChanged, BtnProbeAnt2.TextChanged, BtnProbeAnt3.TextChanged
        ' Recolours a probe button whenever its text changes, from the Calibrated column of the
        ' row its matching BscAntN currently points at. Each button is paired with the binding
        ' source of the same number. The current row is cast to PDD_COMMITRow, so a source bound
        ' to another row type throws, and the Catch reports it.
        Try
            If sender Is Me.BtnProbeAnt1 Then
                ' With no current row (for example, no row matches the serial-number filter), the
                ' button keeps its previous colours.
                If Me.BscAnt1.Current Is Nothing Then Return
                With CType(sender, CheckBox)
                    If CType(CType(Me.BscAnt1.Current, DataRowView).Row, DS_GUI_SWG.PDD_COMMITRow).Calibrated Then
                        ' Calibrated antennas get SelectCol for both the text and the border.
                        .ForeColor = My.Settings.SelectCol
                        .FlatAppearance.BorderColor = My.Settings.SelectCol
                    Else
                        .ForeColor = My.Settings.FormForeColor
                        ' When not calibrated, the border takes the form's background colour
                        ' rather than a foreground colour.
                        .FlatAppearance.BorderColor = My.Settings.FormBackColor
                    End If
                End With
            ElseIf sender Is Me.BtnProbeAnt2 Then
                If Me.BscAnt2.Current Is Nothing Then Return
                With CType(sender, CheckBox)
                    If CType(CType(Me.BscAnt2.Current, DataRowView).Row, DS_GUI_SWG.PDD_COMMITRow).Calibrated Then
                        .ForeColor = My.Settings.SelectCol
                        .FlatAppearance.BorderColor = My.Settings.SelectCol
                    Else
                        .ForeColor = My.Settings.FormForeColor
                        .FlatAppearance.BorderColor = My.Settings.FormBackColor
                    End If
                End With
            ElseIf sender Is Me.BtnProbeAnt3 Then
                If Me.BscAnt3.Current Is Nothing Then Return
                With CType(sender, CheckBox)
                    If CType(CType(Me.BscAnt3.Current, DataRowView).Row, DS_GUI_SWG.PDD_COMMITRow).Calibrated Then
                        .ForeColor = My.Settings.SelectCol
                        .FlatAppearance.BorderColor = My.Settings.SelectCol
                    Else
                        .ForeColor = My.Settings.FormForeColor
                        .FlatAppearance.BorderColor = My.Settings.FormBackColor
                    End If
                End With
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "ONMOUSEHOVER"

    ''' <summary>
    ''' Button Change BackColor When Mouse hover
    ''' </summary>
    ''' <param name="sender">Button Object</param>
    ''' <param name="e">Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub BtnProbeAnt1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProbeAnt1.MouseHover

        ' While hovering, all 22 controls of antenna 1 (button, two links, three channel rows and
        ' four column labels) take the plain form background together, whether or not the button
        ' is checked.
        Dim clr As Color = My.Settings.FormBackColor
        BtnProbeAnt1.BackColor = clr
        LklProbeAnt1BaseLvl.BackColor = clr
        LklProbeAnt1RefLvl.BackColor = clr

        ' Each channel row has a label and four text boxes: RF frequency, offset, base level and
        ' reference level.
        LblProbeAnt1LFB.BackColor = clr
        TxtProbeAnt1LFBRFFreq.BackColor = clr
        TxtProbeAnt1LFBOffset.BackColor = clr
        TxtProbeAnt1LFBBaseLvl.BackColor = clr
        TxtProbeAnt1LFBRefLvl.BackColor = clr

        LblProbeAnt1MFB.BackColor = clr
        TxtProbeAnt1MFBRFFreq.BackColor = clr
        TxtProbeAnt1MFBOffset.BackColor = clr
        TxtProbeAnt1MFBBaseLvl.BackColor = clr
        TxtProbeAnt1MFBRefLvl.BackColor = clr

        LblProbeAnt1HFB.BackColor = clr
        TxtProbeAnt1HFBRFFreq.BackColor = clr
        TxtProbeAnt1HFBOffset.BackColor = clr
        TxtProbeAnt1HFBBaseLvl.BackColor = clr
        TxtProbeAnt1HFBRefLvl.BackColor = clr

        LblProbeAnt1RFFreq.BackColor = clr
        LblProbeAnt1Offset.BackColor = clr
        LblProbeAnt1BaseLvl.BackColor = clr
        LblProbeAnt1RefLvl.BackColor = clr
    End Sub

    ''' <summary>
    ''' Button Change BackColor When Mouse leave
    ''' </summary>
    ''' <param name="sender">Button Object</param>
    ''' <param name="e">Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub BtnProbeAnt1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProbeAnt1.MouseLeave

        ' On leave, a checked button restores its CheckedBackColor across the whole group. An
        ' unchecked one keeps the form background, so hover and leave look the same for it.
        Dim clr As Color = If(BtnProbeAnt1.Checked, BtnProbeAnt1.FlatAppearance.CheckedBackColor, My.Settings.FormBackColor)
        BtnProbeAnt1.BackColor = clr
        LklProbeAnt1BaseLvl.BackColor = clr
        LklProbeAnt1RefLvl.BackColor = clr

        LblProbeAnt1LFB.BackColor = clr
        TxtProbeAnt1LFBRFFreq.BackColor = clr
        TxtProbeAnt1LFBOffset.BackColor = clr
        TxtProbeAnt1LFBBaseLvl.BackColor = clr
        TxtProbeAnt1LFBRefLvl.BackColor = clr

        LblProbeAnt1MFB.BackColor = clr
        TxtProbeAnt1MFBRFFreq.BackColor = clr
        TxtProbeAnt1MFBOffset.BackColor = clr
        TxtProbeAnt1MFBBaseLvl.BackColor = clr
        TxtProbeAnt1MFBRefLvl.BackColor = clr

        LblProbeAnt1HFB.BackColor = clr
        TxtProbeAnt1HFBRFFreq.BackColor = clr
        TxtProbeAnt1HFBOffset.BackColor = clr
        TxtProbeAnt1HFBBaseLvl.BackColor = clr
        TxtProbeAnt1HFBRefLvl.BackColor = clr

        LblProbeAnt1RFFreq.BackColor = clr
        LblProbeAnt1Offset.BackColor = clr
        LblProbeAnt1BaseLvl.BackColor = clr
        LblProbeAnt1RefLvl.BackColor = clr
    End Sub

    ''' <summary>
    ''' Button Change BackColor When Mouse hover
    ''' </summary>
    ''' <param name="sender">Button Object</param>
    ''' <param name="e">Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub BtnProbeAnt2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProbeAnt2.MouseHover

        ' Same recolouring as the antenna 1 hover handler, applied to antenna 2's controls.
        Dim clr As Color = My.Settings.FormBackColor
        BtnProbeAnt2.BackColor = clr
        LklProbeAnt2BaseLvl.BackColor = clr
        LklProbeAnt2RefLvl.BackColor = clr

        LblProbeAnt2LFB.BackColor = clr
        TxtProbeAnt2LFBRFFreq.BackColor = clr
        TxtProbeAnt2LFBOffset.BackColor = clr
        TxtProbeAnt2LFBBaseLvl.BackColor = clr
        TxtProbeAnt2LFBRefLvl.BackColor = clr

        LblProbeAnt2MFB.BackColor = clr
        TxtProbeAnt2MFBRFFreq.BackColor = clr
        TxtProbeAnt2MFBOffset.BackColor = clr
        TxtProbeAnt2MFBBaseLvl.BackColor = clr
        TxtProbeAnt2MFBRefLvl.BackColor = clr

        LblProbeAnt2HFB.BackColor = clr
        TxtProbeAnt2HFBRFFreq.BackColor = clr
        TxtProbeAnt2HFBOffset.BackColor = clr
        TxtProbeAnt2HFBBaseLvl.BackColor = clr
        TxtProbeAnt2HFBRefLvl.BackColor = clr

        LblProbeAnt2RFFreq.BackColor = clr
        LblProbeAnt2Offset.BackColor = clr
        LblProbeAnt2BaseLvl.BackColor = clr
        LblProbeAnt2RefLvl.BackColor = clr
    End Sub

    ''' <summary>
    ''' Button Change BackColor When Mouse leave
    ''' </summary>
    ''' <param name="sender">Button Object</param>
    ''' <param name="e">Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub BtnProbeAnt2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProbeAnt2.MouseLeave

        ' Same checked/unchecked choice as antenna 1's leave handler, using BtnProbeAnt2's state.
        Dim clr As Color = If(BtnProbeAnt2.Checked, BtnProbeAnt2.FlatAppearance.CheckedBackColor, My.Settings.FormBackColor)
        BtnProbeAnt2.BackColor = clr
        LklProbeAnt2BaseLvl.BackColor = clr
        LklProbeAnt2RefLvl.BackColor = clr

        LblProbeAnt2LFB.BackColor = clr
        TxtProbeAnt2LFBRFFreq.BackColor = clr
        TxtProbeAnt2LFBOffset.BackColor = clr
        TxtProbeAnt2LFBBaseLvl.BackColor = clr
        TxtProbeAnt2LFBRefLvl.BackColor = clr

        LblProbeAnt2MFB.BackColor = clr
        TxtProbeAnt2MFBRFFreq.BackColor = clr
        TxtProbeAnt2MFBOffset.BackColor = clr
        TxtProbeAnt2MFBBaseLvl.BackColor = clr
        TxtProbeAnt2MFBRefLvl.BackColor = clr

        LblProbeAnt2HFB.BackColor = clr
        TxtProbeAnt2HFBRFFreq.BackColor = clr
        TxtProbeAnt2HFBOffset.BackColor = clr
        TxtProbeAnt2HFBBaseLvl.BackColor = clr
        TxtProbeAnt2HFBRefLvl.BackColor = clr

        LblProbeAnt2RFFreq.BackColor = clr
        LblProbeAnt2Offset.BackColor = clr
        LblProbeAnt2BaseLvl.BackColor = clr
        LblProbeAnt2RefLvl.BackColor = clr
    End Sub

    ''' <summary>
    ''' Button Change BackColor When Mouse hover
    ''' </summary>
    ''' <param name="sender">Button Object</param>
    ''' <param name="e">Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub BtnProbeAnt3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProbeAnt3.MouseHover

        ' Same recolouring as the antenna 1 hover handler, applied to antenna 3's controls.
        Dim clr As Color = My.Settings.FormBackColor
        BtnProbeAnt3.BackColor = clr
        LklProbeAnt3BaseLvl.BackColor = clr
        LklProbeAnt3RefLvl.BackColor = clr

        LblProbeAnt3LFB.BackColor = clr
        TxtProbeAnt3LFBRFFreq.BackColor = clr
        TxtProbeAnt3LFBOffset.BackColor = clr
        TxtProbeAnt3LFBBaseLvl.BackColor = clr
        TxtProbeAnt3LFBRefLvl.BackColor = clr

        LblProbeAnt3MFB.BackColor = clr
        TxtProbeAnt3MFBRFFreq.BackColor = clr
        TxtProbeAnt3MFBOffset.BackColor = clr
        TxtProbeAnt3MFBBaseLvl.BackColor = clr
        TxtProbeAnt3MFBRefLvl.BackColor = clr

        LblProbeAnt3HFB.BackColor = clr
        TxtProbeAnt3HFBRFFreq.BackColor = clr
        TxtProbeAnt3HFBOffset.BackColor = clr
        TxtProbeAnt3HFBBaseLvl.BackColor = clr
        TxtProbeAnt3HFBRefLvl.BackColor = clr

        LblProbeAnt3RFFreq.BackColor = clr
        LblProbeAnt3Offset.BackColor = clr
        LblProbeAnt3BaseLvl.BackColor = clr
        LblProbeAnt3RefLvl.BackColor = clr
    End Sub

    ''' <summary>
    ''' Button Change BackColor When Mouse leave
    ''' </summary>
    ''' <param name="sender">Button Object</param>
    ''' <param name="e">Mouse Data</param>
    ''' <remarks></remarks>
    Private Sub BtnProbeAnt3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnProbeAnt3.MouseLeave

        ' Same checked/unchecked choice as antenna 1's leave handler, using BtnProbeAnt3's state.
        Dim clr As Color = If(BtnProbeAnt3.Checked, BtnProbeAnt3.FlatAppearance.CheckedBackColor, My.Settings.FormBackColor)
        BtnProbeAnt3.BackColor = clr
        LklProbeAnt3BaseLvl.BackColor = clr
        LklProbeAnt3RefLvl.BackColor = clr

        LblProbeAnt3LFB.BackColor = clr
        TxtProbeAnt3LFBRFFreq.BackColor = clr
        TxtProbeAnt3LFBOffset.BackColor = clr
        TxtProbeAnt3LFBBaseLvl.BackColor = clr
        TxtProbeAnt3LFBRefLvl.BackColor = clr

        LblProbeAnt3MFB.BackColor = clr
        TxtProbeAnt3MFBRFFreq.BackColor = clr
        TxtProbeAnt3MFBOffset.BackColor = clr
        TxtProbeAnt3MFBBaseLvl.BackColor = clr
        TxtProbeAnt3MFBRefLvl.BackColor = clr

        LblProbeAnt3HFB.BackColor = clr
        TxtProbeAnt3HFBRFFreq.BackColor = clr
        TxtProbeAnt3HFBOffset.BackColor = clr
        TxtProbeAnt3HFBBaseLvl.BackColor = clr
        TxtProbeAnt3HFBRefLvl.BackColor = clr

        LblProbeAnt3RFFreq.BackColor = clr
        LblProbeAnt3Offset.BackColor = clr
        LblProbeAnt3BaseLvl.BackColor = clr
        LblProbeAnt3RefLvl.BackColor = clr
    End Sub

#End Region

End Class
