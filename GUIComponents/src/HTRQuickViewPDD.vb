' Shows a quick view of PDD measurements for the connected HTR: nine filtered binding sources feed
' the per-antenna, per-channel value displays, and a kinetic chart plots the measures. Loading
' follows a chain of HTR events: connecting requests the PDD config, its arrival requests the PDD
' install, and the install's arrival sets every filter and refreshes the chart. Each later PDD
' measure event updates the status line and rebinds the chart. The colour labels are tied to chart
' series, so hiding an uncalibrated antenna or clicking a label keeps both in step.
Imports Core
Imports DB_GUI_SWG.DS_GUI_SWG
Imports GUIController
Imports Reader
Imports SAWSensor
Imports System.ComponentModel

Public Class HTRQuickViewPDD
    Inherits HTRBasePage

#Region "Members"
    Protected booInit As Boolean = False
    ''' <summary>
    ''' Nine binding sources ordered antenna by antenna (1 to 3), with LFB, MFB and HFB inside each
    ''' antenna, matching the order of each row of dmtMat.
    ''' </summary>
    Protected bscTab() As BindingSource
    ''' <summary>
    ''' Two rows of nine measurement controls: the first row holds the Ratio controls and the second
    ''' the EPPC controls, both in the same antenna and channel order as bscTab.
    ''' </summary>
    Protected dmtMat()() As DynMeas
#End Region

    Public Sub New()

        InitializeComponent()
        ' Must run after InitializeComponent, because the arrays are built from designer-created
        ' controls that are not assigned before then.
        InitCtlTab()

    End Sub

#Region "Initializations"

    ''' <summary>
    ''' Clears the chart before the base class switches to the new HTR, so data for the old reader
    ''' is not left on screen. Returns False only when base initialization fails. If the HTR is not
    ''' yet connected, the config request is made later by ObjHTR_EvtConnected.
    ''' </summary>
    Protected Friend Overrides Function FastInitHTR(ByVal htr_ As HTR02) As Boolean

        ' Initialize
        ResetChart()

        ' Initialize base class
        If Not MyBase.FastInitHTR(htr_) Then Return False

        ' If HTR is connected: request PDD config
        If ObjHTR.Connected Then ObjHTR.BeginLoadPDDConfig()

        Return True

    End Function

    Protected Friend Overrides Sub InitTexts()
        Try

            ' Assign values
            VlaProbeAnt.Text = Texts.CMP_QPDD_VLAPROBEANT

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    Protected Sub InitCtlTab()
        Try

            ' Create control array
            bscTab = {BscAnt1LFB, BscAnt1MFB, BscAnt1HFB,
                      BscAnt2LFB, BscAnt2MFB, BscAnt2HFB,
                      BscAnt3LFB, BscAnt3MFB, BscAnt3HFB}

            ' Create matrix
            dmtMat = {New DynMeas() {DmtAnt1LFBRatio, DmtAnt1MFBRatio, DmtAnt1HFBRatio,
                                     DmtAnt2LFBRatio, DmtAnt2MFBRatio, DmtAnt2HFBRatio,
                                     DmtAnt3LFBRatio, DmtAnt3MFBRatio, DmtAnt3HFBRatio},
                      New DynMeas() {DmtAnt1LFBEPPC, DmtAnt1MFBEPPC, DmtAnt1HFBEPPC,
                                     DmtAnt2LFBEPPC, DmtAnt2MFBEPPC, DmtAnt2HFBEPPC,
                                     DmtAnt3LFBEPPC, DmtAnt3MFBEPPC, DmtAnt3HFBEPPC}}

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Updates"

    Protected Sub ResetChart()
        Try

            ' No value for this SN
            BscGraph.Filter = "SN_HTR = 0"

            ' Update bound data
            ChtKinetic.DataBind()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Runs at the end of the load chain, once the PDD install has loaded. The table is auto-filled
    ''' first so that each of the nine filters below has a row for this serial number, even after a
    ''' flush.
    ''' </summary>
    Protected Sub UpdateBscFilters()
        Try

            ' In order to empty values from flush, force auto-fill
            DtsGUI.PDD_LASTMEASURE.Autofill(ObjHTR.SNMain)

            ' Ant1 LFB
            BscAnt1LFB.Filter = "AntPair = 1 and ChannelID = 0 and SN_HTR = " & ObjHTR.SNMain
            ' Ant1 MFB
            BscAnt1MFB.Filter = "AntPair = 1 and ChannelID = 1 and SN_HTR = " & ObjHTR.SNMain
            ' Ant1 HFB
            BscAnt1HFB.Filter = "AntPair = 1 and ChannelID = 2 and SN_HTR = " & ObjHTR.SNMain
            ' Ant2 LFB
            BscAnt2LFB.Filter = "AntPair = 2 and ChannelID = 0 and SN_HTR = " & ObjHTR.SNMain
            ' Ant2 MFB
            BscAnt2MFB.Filter = "AntPair = 2 and ChannelID = 1 and SN_HTR = " & ObjHTR.SNMain
            ' Ant2 HFB
            BscAnt2HFB.Filter = "AntPair = 2 and ChannelID = 2 and SN_HTR = " & ObjHTR.SNMain
            ' Ant3 LFB
            BscAnt3LFB.Filter = "AntPair = 3 and ChannelID = 0 and SN_HTR = " & ObjHTR.SNMain
            ' Ant3 MFB
            BscAnt3MFB.Filter = "AntPair = 3 and ChannelID = 1 and SN_HTR = " & ObjHTR.SNMain
            ' Ant3 HFB
            BscAnt3HFB.Filter = "AntPair = 3 and ChannelID = 2 and SN_HTR = " & ObjHTR.SNMain

            ' Write in DB
            DtsGUI.PDD_LASTMEASURE.AcceptChanges()

            ' Hide PDD incomplete
            HideInactivePDD()

            ' Update the chart filter
            BscGraph.Filter = ObjHTR.Tuple.PDDChartFilter

            ' Update the chart
            ChtKinetic.DataBind()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' For each of the three antennas, looks up its PDD_COMMIT row by ID and serial number. When
    ''' the row is calibrated, the three channel labels take their series colour and their series
    ''' are shown. When it is not, the labels become transparent and the series are hidden. A
    ''' missing row counts as not calibrated.
    ''' </summary>
    Protected Sub HideInactivePDD()
        Try

            Dim dstLine As PDD_COMMITRow

            ' For each PDD (each antenna)
            For i1 As Byte = 1 To 3
                dstLine = DtsGUI.PDD_COMMIT.FindByIDSN_HTR(i1, ObjHTR.SNMain)

                ' Check if the PDD_COMMIT is calibrated
                Dim i1_dstLine_Calibrated As Boolean = (dstLine IsNot Nothing AndAlso dstLine.Calibrated)

                ' For each channel (LFB, MFB HFb)
                For i2 As Byte = 0 To 2
                    Dim lclChannel As Channel = CType(i2, Channel)

                    ' Builds names such as LblColorLFB1 when the Channel value prints as LFB,
                    ' which match the labels handled by LblColorChannel_Click.
                    Dim ctlName As String = "LblColor" & lclChannel.ToString() & i1.ToString
                    Dim lbl As Control = TlpColorSensors.Controls(ctlName)
                    ' Each antenna and channel pair owns two consecutive series starting at
                    ' ((antenna - 1) * 3 + channel) * 2. For example, antenna 2 with channel 1
                    ' gives (3 + 1) * 2 = 8, so series 8 and 9 are used.
                    Dim int1 As Integer = CType(CType(((i1 - 1) * 3) + i2, UInt16) * CType(2, UInt16), UInt16)
                    Dim srs1 = ChtKinetic.Series(int1)
                    Dim srs2 = ChtKinetic.Series(int1 + 1)

                    ' Only if control is existing
                    If Tools.CompareType(lbl, GetType(Label)) AndAlso srs1 IsNot Nothing Then
                        Dim lblLabel As Label = CType(lbl, Label)

                        ' If the antenna above is calibrated, display associated values
                        If i1_dstLine_Calibrated Then
                            lblLabel.BackColor = srs1.Color
                        Else

                            ' If not, disable the label and the graph
                            lblLabel.BackColor = Color.Transparent
                        End If
                        srs1.Enabled = i1_dstLine_Calibrated
                        srs2.Enabled = i1_dstLine_Calibrated
                    End If
                Next
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clear removes every row of PDD_MEASURES, not only the rows for this HTR's serial number.
    ''' </summary>
    Protected Friend Overrides Sub PreClose()
        Try

            ' Reset the chart
            DtsGUI.PDD_MEASURES.Clear()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Starts the load chain again on every reconnection, so the filters are rebuilt with fresh
    ''' config and install data.
    ''' </summary>
    Protected Overridable Sub ObjHTR_EvtConnected(sender As Object, e As EventArgs) Handles ObjHTR.EvtConnected

        ' Initialize
        ObjHTR.BeginLoadPDDConfig()

    End Sub

    Protected Overridable Sub ObjHTR_EvtPDDConfigLoaded(sender As Object, e As EventArgs) Handles ObjHTR.EvtPDDConfigLoaded

        ' Initialize
        ObjHTR.BeginLoadPDDInstall()

    End Sub

    Protected Overridable Sub ObjHTR_EvtPDDInstallLoaded(sender As Object, e As EventArgs) Handles ObjHTR.EvtPDDInstallLoaded

        ' After installing PDD
        UpdateBscFilters()

    End Sub

    ''' <summary>
    ''' The status update and the chart refresh are in separate Try blocks, so a failure while
    ''' formatting the status still lets the chart rebind. If there is no measure for this serial
    ''' number, the status is left unchanged.
    ''' </summary>
    Private Sub ObjHTR_EvtPDDMeasure(sender As Object, e As EventArgs) Handles ObjHTR.EvtPDDMeasure
        Try

            ' Take the latest measure
            Dim dstMea As PDD_MEASURESRow = DtsGUI.PDD_MEASURES.LastMeasure(ObjHTR.SNMain)

            ' If there is data
            If dstMea IsNot Nothing Then

                ' Set the status
                Dim strStatus As String = String.Format(Texts.CMP_QPDD_STS_REFRESHED, dstMea.AntPair,
                                                        CType(dstMea.ChannelID, Channel))
                SetCommStatus(strStatus, My.Settings.FormForeColor, My.Resources.Info16, 255, BasePageForHTR.StatusType.INFO)

            End If

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        Try

            ' Update the chart
            BscGraph.Filter = ObjHTR.Tuple.PDDChartFilter
            ChtKinetic.DataBind()

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Toggle LFB/MFB/HFB Graph"

    ''' <summary>
    ''' Each label's Tag holds the index of the first of its two chart series, using the same layout
    ''' HideInactivePDD computes. Both series are toggled together, and the label takes the first
    ''' series' colour while visible and turns transparent when hidden.
    ''' </summary>
    Private Sub LblColorChannel_Click(sender As Object, e As EventArgs) _
        Handles LblColorLFB1.Click, LblColorMFB1.Click, LblColorHFB1.Click,
                LblColorLFB2.Click, LblColorMFB2.Click, LblColorHFB2.Click,
                LblColorLFB3.Click, LblColorMFB3.Click, LblColorHFB3.Click
        Try

            ' Get clicked control
            Dim lblNewState As Label = DirectCast(sender, Label)

            ' Get the index of the associated serie in chart
            Dim bytIndex As Byte = CType(lblNewState.Tag, Byte)

            ' Declarations 
            Dim serLFB = ChtKinetic.Series(bytIndex)
            Dim serEPPC = ChtKinetic.Series(bytIndex + 1)
            Dim booNewState As Boolean

            ' Toggle the seriesen
            booNewState = Not serLFB.Enabled
            booNewState = Not serEPPC.Enabled

            If booNewState Then
                lblNewState.BackColor = serLFB.Color
            Else
                lblNewState.BackColor = Color.Transparent
            End If
            serLFB.Enabled = booNewState
            serEPPC.Enabled = booNewState

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Properties"

    <Description("Get the mode in which the HTR must be in order to use the features of the page."),
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Protected Friend Overrides ReadOnly Property HTRMode As AlgoMode
        Get
            Return AlgoMode.PDD
        End Get
    End Property

    <Description("Get the string to format with reader's name and to show when page is ready."),
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Protected Overrides ReadOnly Property FormatStatusReady As String
        Get
            Return Texts.CMP_QPDD_FMT_STS_READY
        End Get
    End Property

    ''' <summary>
    ''' Pushes the same value to all eighteen controls in both rows of dmtMat.
    ''' </summary>
    <Description("Set a value indicating if 0 are forbidden in DynamicMeasurement."),
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Protected WriteOnly Property ZeroForbidden As Boolean
        Set
            Try

                For Each i1() As DynMeas In dmtMat
                    For Each dmt As DynMeas In i1
                        dmt.ZeroForbidden = Value
                    Next
                Next

            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property

#End Region

End Class
