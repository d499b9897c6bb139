Imports System.Windows.Forms.DataVisualization.Charting

Imports ISAW
Imports Core
Imports GUIController

Public Class WorkPtsCharts
    Inherits SAWViewer

#Region "Constantes"

    ''' <summary>
    ''' Must differ from LARGE_LINE, since SelectedPhase reads selection from the width. 2 also
    ''' matches the BorderWidth set in the designer.
    ''' </summary>
    Public Const THIN_LINE As Integer = 2
    Public Const LARGE_LINE As Integer = 5

    ''' <summary>
    ''' Text drawn on the f0 strip lines.
    ''' </summary>
    Public Const FREQ_FIELD As String = "f est."

    ''' <summary>
    ''' Series names are this prefix plus the phase index 0 to 7.
    ''' </summary>
    Public Const SERIES_PHASES_PREFIX As String = "Phase"
    ''' <summary>
    ''' Label names are this prefix plus the phase number 1 to 8.
    ''' </summary>
    Public Const LABEL_PHASES_PREFIX As String = "LblColorPhase"
    Public Const FMT_TEMP As String = "##0.0"
#End Region

#Region "Attributs"

    ''' <summary>
    ''' Strip line of the resonator 1 to draw the f0 values.
    ''' </summary>
    Protected SplRsn0f0 As StripLine = Nothing

    ''' <summary>
    ''' Strip line of the resonator 2 to draw the f0 values.
    ''' </summary>
    Protected SplRsn1f0 As StripLine = Nothing
#End Region

#Region "Composant Windows Form"

    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub

#End Region

#Region "Eléments graphiques"
    ''' <summary>
    ''' Initialise textual propoerties of the control with the appropriate language.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Overrides Sub InitTexts()
        Try
            Me.LblRes1.Text = Texts.CMP_PCHT_LBLRSN1
            Me.LblRes2.Text = Texts.CMP_PCHT_LBLRSN2
            Me.LblCurMMFRRes1.Text = Texts.CMP_PCHT_MMFR
            Me.LblCurMMFRRes2.Text = Texts.CMP_PCHT_MMFR
            Me.LblCurFreqRes1.Text = Texts.CMP_PCHT_FREQ
            Me.LblCurFreqRes2.Text = Texts.CMP_PCHT_FREQ
            Me.LblCurPowTxRes1.Text = Texts.CMP_PCHT_POWTX
            Me.LblCurPowTxRes2.Text = Texts.CMP_PCHT_POWTX
            Me.ChkOnlyValid.Text = Texts.CMP_PCHT_CHKONLYVALID
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Update the temperature format of the phase labels with the current temperature unit.
    ''' </summary>
    Protected Friend Overrides Sub UpdateTempUnit()
        Try
            Dim lbl As WorkPtLeg
            ' Labels are numbered 1 to 8. If the unit string is "°C", a value of 21.46 shows as
            ' "21.5°C".
            For iPhase As Integer = 1 To 8 Step 1
                lbl = Me(iPhase)
                lbl.DataBindings.Item("Temp").FormatString = FMT_TEMP & ObjHTR.FormattedTempUnit
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Change minimum and maximum of the frequency abscissa.
    ''' </summary>
    ''' <param name="minFreqRsn0_">New minimum frequency of resonator 1.</param>
    ''' <param name="maxFreqRsn0_">New maximum frequency of resonator 1.</param>
    ''' <param name="minFreqRsn1_">New minimum frequency of resonator 2.</param>
    ''' <param name="maxFreqRsn1_">New maximum frequency resonator 2.</param>
    ''' <remarks></remarks>
    Public Sub SetMinMaxAbscissa(ByVal minFreqRsn0_ As Single, ByVal maxFreqRsn0_ As Single, ByVal minFreqRsn1_ As Single, ByVal maxFreqRsn1_ As Single)
        Try
            ' Resonator index 0 maps to ChtSAWSpectrumRsn1 and index 1 to ChtSAWSpectrumRsn2. Each
            ' chart has a single chart area.
            Me.ChtSAWSpectrumRsn1.ChartAreas.First.AxisX.Minimum = minFreqRsn0_
            Me.ChtSAWSpectrumRsn1.ChartAreas.First.AxisX.Maximum = maxFreqRsn0_
            Me.ChtSAWSpectrumRsn2.ChartAreas.First.AxisX.Minimum = minFreqRsn1_
            Me.ChtSAWSpectrumRsn2.ChartAreas.First.AxisX.Maximum = maxFreqRsn1_
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draw new strip lines with the input f0 values.
    ''' </summary>
    ''' <param name="rsn0f0_">New f0 value of resonator 1.</param>
    ''' <param name="rsn1f0_">New f0 value of resonator 2.</param>
    ''' <remarks></remarks>
    Public Sub AddStripLinesForf0(ByVal rsn0f0_ As Double, ByVal rsn1f0_ As Double)
        Try
            'Draw the new f0 strip lines 
            Me.ChtSAWSpectrumRsn1.ChartAreas.First.AxisX.StripLines.Clear()
            ' With Interval 0 the strip is drawn once, at IntervalOffset. The width is in x-axis
            ' units, so f0 = 1,000,000 gives a strip from 1,000,000 to 1,000,100.
            Me.SplRsn0f0 = New StripLine With {.BackColor = My.Settings.FormForeColor, .Interval = 0.0, .IntervalOffset = rsn0f0_, .StripWidth = 100.0}
            ' The label text uses the strip colour.
            Me.SplRsn0f0.ForeColor = Me.SplRsn0f0.BackColor
            Me.SplRsn0f0.Text = WorkPtsCharts.FREQ_FIELD
            Me.ChtSAWSpectrumRsn1.ChartAreas.First.AxisX.StripLines.Add(Me.SplRsn0f0)

            Me.ChtSAWSpectrumRsn2.ChartAreas.First.AxisX.StripLines.Clear()
            Me.SplRsn1f0 = New StripLine With {.BackColor = My.Settings.FormForeColor, .Interval = 0.0, .IntervalOffset = rsn1f0_, .StripWidth = 100.0}
            Me.SplRsn1f0.ForeColor = Me.SplRsn1f0.BackColor
            Me.SplRsn1f0.Text = WorkPtsCharts.FREQ_FIELD
            Me.ChtSAWSpectrumRsn2.ChartAreas.First.AxisX.StripLines.Add(Me.SplRsn1f0)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draw new strip lines with the f0 of the input SAW_SENSOR.
    ''' </summary>
    ''' <param name="SAW_">Object SAW_SENSOR containing the new f0 values.</param>
    ''' <param name="dtrDiag">Last diagnostic of the sensor regarding the executed command.</param>
    ''' <remarks></remarks>
    Public Sub AddStripLinesForf0(ByVal SAW_ As SAWSensor.SAWSensor, dtrDiag As DB_GUI_SWG.DS_GUI_SWG.SAW_DIAGNOSTICRow)
        Try
            If (SAW_ Is Nothing) Then Exit Sub

            'Draw the new f0 strip lines 
            Me.ChtSAWSpectrumRsn1.ChartAreas.First.AxisX.StripLines.Clear()
            Dim f0 As Double
            ' The f0 from the diagnostic wins unless it is NaN. Otherwise the sensor calibration
            ' value is used.
            If (dtrDiag IsNot Nothing AndAlso Not Double.IsNaN(dtrDiag.Rsn0f0)) Then
                f0 = dtrDiag.Rsn0f0
            Else
                f0 = SAW_.CalibrationCoefficients.Rsn0f0
            End If
            Me.SplRsn0f0 = New StripLine With {.BackColor = My.Settings.FormForeColor, .Interval = 0.0, .IntervalOffset = f0, .StripWidth = 100.0}
            Me.SplRsn0f0.ForeColor = Me.SplRsn0f0.BackColor
            Me.SplRsn0f0.Text = WorkPtsCharts.FREQ_FIELD
            Me.ChtSAWSpectrumRsn1.ChartAreas.First.AxisX.StripLines.Add(Me.SplRsn0f0)

            Me.ChtSAWSpectrumRsn2.ChartAreas.First.AxisX.StripLines.Clear()
            ' The same rule applies to resonator 2.
            If (dtrDiag IsNot Nothing AndAlso Not Double.IsNaN(dtrDiag.Rsn1f0)) Then
                f0 = dtrDiag.Rsn1f0
            Else
                f0 = SAW_.CalibrationCoefficients.Rsn1f0
            End If
            Me.SplRsn1f0 = New StripLine With {.BackColor = My.Settings.FormForeColor, .Interval = 0.0, .IntervalOffset = f0, .StripWidth = 100.0}
            Me.SplRsn1f0.ForeColor = Me.SplRsn1f0.BackColor
            Me.SplRsn1f0.Text = WorkPtsCharts.FREQ_FIELD
            Me.ChtSAWSpectrumRsn2.ChartAreas.First.AxisX.StripLines.Add(Me.SplRsn1f0)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Compute the ID of the last publication.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub ComputePubID()
        Try
            If (Me.DtsGUI Is Nothing OrElse Me.ObjHTR Is Nothing) Then
                ' -1 is the value the designer filters on, and ClearCharts uses it too.
                Me.idPub = -1
            Else
                Me.idPub = Me.DtsGUI.SAW_PHASES.IDLastPub(Me.ObjHTR.SNMain, idSAW)
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Update the filter of the binding sources with the publication ID.
    ''' </summary>
    ''' <returns>True if the operation succeeds.</returns>
    ''' <remarks></remarks>
    Protected Overrides Function UpdateFilter() As Boolean
        Try
            'Update measures history
            Me.BscCharts.Filter = "PubID = " & Me.idPub.ToString
            Me.BscDiag.Filter = Me.BscCharts.Filter
            ' Rebinds the charts so the series take the rows of the new filter.
            Me.ChtSAWSpectrumRsn1.DataBind()
            Me.ChtSAWSpectrumRsn2.DataBind()
            Me.ChtSAWSpectrumRsn1.Invalidate()
            Me.ChtSAWSpectrumRsn2.Invalidate()

            ' Applies the temperature format again after the filter changes.
            Me.UpdateTempUnit()

            Return True
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Update the publication ID of the control and its components.
    ''' </summary>
    ''' <param name="idPub_">New pub ID.</param>
    ''' <remarks></remarks>
    Protected Overrides Sub UpdatePubID(ByVal idPub_ As Integer)
        Me.idPub = idPub_

        Me.UpdateFilter()

        ' A disabled checkbox means the last check found no valid phase. The check must still run,
        ' or the checkbox would never be enabled again.
        If (Me.ChkOnlyValid.Checked OrElse (Not Me.ChkOnlyValid.Enabled)) Then
            'If the user have selected display only good phases or if there is no ID selected : hide bad phases
            Me.HideBadPhases()
        End If
    End Sub

    ''' <summary>
    ''' Clear the spectrums displayed in the charts.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend Sub ClearCharts()
        ' Uses the same -1 as ComputePubID when there is no dataset or heater.
        Me.idPub = -1
        Me.UpdateFilter()
    End Sub


    ''' <summary>
    ''' Return the current image of the chart components.
    ''' </summary>
    ''' <returns>Current image of the chart components, Nothing if the operation fails.</returns>
    ''' <remarks></remarks>
    Public Function ChtImage() As Bitmap
        Try
            ' Captures the whole control, including the legends and side panels, not only the
            ' charts.
            Dim rectTabMeas As Rectangle = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
            ' The caller owns the returned bitmap. A zero width or height makes the Bitmap
            ' constructor throw, so Nothing is returned.
            Dim image As Bitmap = New Bitmap(rectTabMeas.Width, rectTabMeas.Height, Imaging.PixelFormat.Format32bppArgb)
            Me.DrawToBitmap(image, rectTabMeas)
            ' Mono's DrawToBitmap leaves out the child controls, so each visible one is drawn in
            ' place, the ones behind first.
            Dim drawChildren As Action(Of Control) = Nothing
            drawChildren = Sub(parent_ As Control)
                               For Each ctl As Control In parent_.Controls.Cast(Of Control).Reverse().Where(Function(c) c.Visible)
                                   ctl.DrawToBitmap(image, New Rectangle(Me.PointToClient(ctl.PointToScreen(Point.Empty)), ctl.Size))
                                   drawChildren(ctl)
                               Next
                           End Sub
            drawChildren(Me)
            Return image
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Edit PDF file regarding a SAW diagnostic.
    ''' </summary>
    ''' <param name="imgPath_">Path of the PDF picture.</param>
    ''' <returns>True if the operation succeeds.</returns>
    ''' <remarks></remarks>
    Public Function EditChart(ByVal imgPath_ As String, ByVal SAW_ As SAWSensor.SAWSensor) As Boolean
        Try
            Using imgFinal As Bitmap = Me.ChtImage
                ' Returns False when the capture failed or no sensor is given.
                If (imgFinal IsNot Nothing AndAlso SAW_ IsNot Nothing) Then
                    Return DataSaveInFile.PDFImageSAWDiag(imgPath_, imgFinal, SAW_.Tuple)
                End If
            End Using
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Hide charts curves and the temperature labels of bad phases in respect with a given diagnostic.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub HideBadPhases()
        Dim NewLbl As WorkPtLeg
        Dim objTemp As Object
        Dim measRsn0 As DB_GUI_SWG.DS_GUI_SWG.SAW_DIAGNOSTICRow

        Dim dblT As Double
        Dim iPh As Byte
        Dim visible_, hasMeasure As Boolean

        Dim maskPhasesOK As Integer = 0

        Try
            If (Me.BscDiag.Current Is Nothing) Then Exit Sub
            measRsn0 = CType(CType(Me.BscDiag.Current, DataRowView).Row, DB_GUI_SWG.DS_GUI_SWG.SAW_DIAGNOSTICRow)
            hasMeasure = Not measRsn0.IsMeasureNull

            ' A phase is valid when its temperature lies strictly within 4 degrees of the measure.
            ' For a measure of 25.0, a phase at 28.9 passes and one at 29.0 fails. Bit iPh of
            ' maskPhasesOK stands for phase iPh. A phase with a null temperature keeps its bit
            ' clear, so it counts as invalid.
            For iPh = 0 To 7 Step 1
                If (hasMeasure) Then
                    objTemp = measRsn0.Item("TempPh" & (iPh + 1).ToString)
                    If (Not IsDBNull(objTemp)) Then
                        dblT = CDbl(objTemp)
                        If (dblT > measRsn0.Measure - 4 AndAlso dblT < measRsn0.Measure + 4) Then
                            Tools.ActiveBit(maskPhasesOK, iPh, True)
                        Else
                            Tools.ActiveBit(maskPhasesOK, iPh, False)
                        End If
                    End If
                End If
            Next
            ' When no phase passes, including when there is no measure, every phase is shown
            ' instead. The checkbox is then unchecked and disabled.
            If (maskPhasesOK = 0) Then
                If (Me.ChkOnlyValid.Checked) Then Me.ForceCheckOnlyValid(False)
                ' 255 sets the bits of all eight phases.
                maskPhasesOK = 255
            Else
                ' The checkbox is enabled again once a later publication has at least one valid
                ' phase.
                If (Not Me.ChkOnlyValid.Enabled) Then Me.ForceCheckOnlyValid(True)
            End If

            For iPh = 0 To 7 Step 1
                visible_ = Tools.BitActive(maskPhasesOK, iPh)
                Me.VisibleSerie(0, iPh) = visible_
                Me.VisibleSerie(1, iPh) = visible_

                NewLbl = Me(iPh + 1)
                If (NewLbl IsNot Nothing) Then
                    If (visible_) Then
                        ' The label takes the colour of the resonator 1 curve, so the two keep the
                        ' same palette.
                        NewLbl.BackColor = Me.ChtSAWSpectrumRsn1.Series.Item(iPh).Color
                    Else
                        NewLbl.BackColor = Color.Transparent
                    End If
                End If
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Force the value of the control ChkOnlyValid.
    ''' </summary>
    ''' <param name="check_">Check state of the control.</param>
    ''' <remarks></remarks>
    Protected Sub ForceCheckOnlyValid(ByVal check_ As Boolean)
        ' Blocks CheckedChanged, so forcing the state does not run HideBadPhases or ShowAllPhases
        ' again.
        Me.IgnoreEvt = True

        Try
            ' Checked and Enabled always move together here, so a forced uncheck also locks the
            ' checkbox.
            Me.ChkOnlyValid.Checked = check_
            Me.ChkOnlyValid.Enabled = check_
        Catch ex As Exception
            ErrorManager.ProcessError(ex)

        End Try

        ' Reset after the Try block, so an error does not leave later events ignored.
        Me.IgnoreEvt = False
    End Sub

    ''' <summary>
    ''' Display the curve and temperature of all phases.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub ShowAllPhases()
        Try
            Dim NewLbl As WorkPtLeg
            For iPh As Byte = 0 To 7 Step 1
                Me.VisibleSerie(0, iPh) = True
                Me.VisibleSerie(1, iPh) = True

                NewLbl = Me(iPh + 1)
                If (NewLbl IsNot Nothing) Then
                    NewLbl.BackColor = Me.ChtSAWSpectrumRsn1.Series.Item(iPh).Color
                End If
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Change color of the temperature label and display phases of the charts.
    ''' </summary>
    ''' <param name="sender">Label control : Me.LblColorPhase1 - Me.LblColorPhase8</param>
    ''' <param name="e">Unused</param>
    ''' <remarks></remarks>
    Private Sub LblColorPhase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblColorPhase1.Click, LblColorPhase2.Click, LblColorPhase3.Click, LblColorPhase4.Click, LblColorPhase5.Click, LblColorPhase6.Click, LblColorPhase7.Click, LblColorPhase8.Click
        Try
            Dim NewLbl As WorkPtLeg = CType(sender, WorkPtLeg)
            ' The phase index comes from the label name: "LblColorPhase3" gives 2. Renaming a
            ' label breaks this.
            Dim iPh As Integer = CInt(NewLbl.Name.Replace(LABEL_PHASES_PREFIX, String.Empty)) - 1
            ' The state is read from resonator 1 only, and both charts are then set to it.
            Dim visible_ As Boolean = Not Me.VisibleSerie(0, iPh)

            Me.VisibleSerie(0, iPh) = visible_
            Me.VisibleSerie(1, iPh) = visible_
            If (visible_) Then
                NewLbl.BackColor = Me.ChtSAWSpectrumRsn1.Series.Item(iPh).Color
            Else
                NewLbl.BackColor = Color.Transparent
            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Display only good phases or show all the phases.
    ''' </summary>
    ''' <param name="sender">ChkOnlyValid.</param>
    ''' <param name="e">Unused.</param>
    ''' <remarks></remarks>
    Private Sub ChkOnlyValid_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkOnlyValid.CheckedChanged
        If (Me.IgnoreEvt) Then Exit Sub

        If (Me.ChkOnlyValid.Checked) Then
            Me.HideBadPhases()
        Else
            Me.ShowAllPhases()
        End If
    End Sub

    ''' <summary>
    ''' Get the label color for the specified phase.
    ''' </summary>
    ''' <param name="iPhaseBase1">Index of the phase in range [1..8]</param>
    ''' <returns>The label color for the specified phase. Nothing if the operation fails.</returns>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("Get the label color for the specified phase.")> _
    Default Protected ReadOnly Property LblColorPhase(ByVal iPhaseBase1 As Integer) As WorkPtLeg
        Get
            Try
                ' Looks the label up by name, so phases are numbered 1 to 8. Any other number
                ' finds no control.
                Return CType(Me.TlpColorPerPhase.Controls.Item(WorkPtsCharts.LABEL_PHASES_PREFIX & iPhaseBase1.ToString), WorkPtLeg)
            Catch ex As Exception
                ErrorManager.ProcessError(ex)
            End Try
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Get an array of the charts components.
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.Description("Get an array of the charts components.")> _
    Protected ReadOnly Property ChartTab() As Chart()
        Get
            If (ChtSAWSpectrumRsn1 Is Nothing OrElse ChtSAWSpectrumRsn2 Is Nothing) Then
                ' An empty array makes any index fail, and callers report that through their own
                ' Catch.
                Return New Chart() {}
            Else
                Return New Chart() {Me.ChtSAWSpectrumRsn1, Me.ChtSAWSpectrumRsn2}
            End If
        End Get
    End Property

    ''' <summary>
    ''' Get visibility of the specified serie on the specified chart.
    ''' </summary>
    ''' <param name="iRsn_">Index of the resonator in order to identify the chart component.</param>
    ''' <param name="iPhase_">Index of the serie on the chart. Relative to Me.SERIES_PHASES_PREFIX = "Phase"</param>
    ''' <remarks></remarks>
    Protected Property VisibleSerie(ByVal iRsn_ As Integer, ByVal iPhase_ As Integer) As Boolean
        Get
            Try
                ' Series are found by name, "Phase" plus a 0-based index, matching Phase0 to
                ' Phase7 in the designer. Index 0 is ChtSAWSpectrumRsn1 and index 1 is
                ' ChtSAWSpectrumRsn2.
                Return ChartTab(iRsn_).Series.Item(WorkPtsCharts.SERIES_PHASES_PREFIX & iPhase_).Enabled
            Catch ex As Exception
                ErrorManager.ProcessError(ex)
            End Try
            ' Reached only after an error, so an invalid index reads as hidden.
            Return False
        End Get
        Set(ByVal value As Boolean)
            Try
                ChartTab(iRsn_).Series.Item(WorkPtsCharts.SERIES_PHASES_PREFIX & iPhase_).Enabled = value
            Catch ex As Exception
                ErrorManager.ProcessError(ex)

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Get isolated phase in the amplitude vs. frequency charts.
    ''' </summary>
    ''' <param name="iRsn_">Index of the resonnator in order to identify the chart compoenent.</param>
    ''' <param name="iPhase_">Index of the phase in range [0..7]</param>
    ''' <remarks></remarks>
    Protected Friend Property SelectedPhase(ByVal iRsn_ As Integer, ByVal iPhase_ As Integer) As Boolean
        Get
            Try
                If (iRsn_ >= 0 AndAlso iRsn_ < 2 AndAlso iPhase_ >= 0 AndAlso iPhase_ < 8) Then
                    ' The selected state is read from the line width, so THIN_LINE and LARGE_LINE
                    ' must stay different.
                    Return (Me.ChartTab(iRsn_).Series.Item(WorkPtsCharts.SERIES_PHASES_PREFIX & iPhase_).BorderWidth = LARGE_LINE)
                End If
            Catch ex As Exception
                ErrorManager.ProcessError(ex)
            End Try
            Return False
        End Get
        Set(ByVal value As Boolean)
            Try
                ' A negative iPhase_ passes this test. With value True it only resets every curve
                ' to a thin line and every label to regular font.
                If (iRsn_ >= 0 AndAlso iRsn_ < 2 AndAlso iPhase_ < 8) Then
                    Dim iThinLine As Integer
                    Dim lblPhase As WorkPtLeg
                    Dim chartRsn As Chart = Me.ChartTab(iRsn_)
                    If (value) Then
                        'Display only a selected curves and select the label associated to the curve
                        For iThinLine = 0 To CInt(chartRsn.Series.Count - 1) Step 1
                            chartRsn.Series.Item(WorkPtsCharts.SERIES_PHASES_PREFIX & iThinLine).BorderWidth = THIN_LINE
                            lblPhase = Me(iThinLine + 1)
                            lblPhase.Font = New Font(lblPhase.Font, FontStyle.Regular)
                            lblPhase = Nothing
                        Next

                        If (iPhase_ >= 0) Then
                            chartRsn.Series.Item(WorkPtsCharts.SERIES_PHASES_PREFIX & iPhase_).BorderWidth = LARGE_LINE
                            lblPhase = Me(iPhase_ + 1)
                            lblPhase.Font = New Font(lblPhase.Font, FontStyle.Bold)
                            lblPhase = Nothing
                        End If
                    Else
                        'Display all the curves and all label font normal
                        If (iPhase_ >= 0) Then
                            chartRsn.Series.Item(WorkPtsCharts.SERIES_PHASES_PREFIX & iPhase_).BorderWidth = THIN_LINE

                            lblPhase = Me(iPhase_ + 1)
                            lblPhase.Font = New Font(lblPhase.Font, FontStyle.Regular)
                            lblPhase = Nothing
                        End If
                    End If
                    chartRsn = Nothing
                End If
            Catch ex As Exception
                ErrorManager.ProcessError(ex)

            End Try
        End Set
    End Property
#End Region

End Class
