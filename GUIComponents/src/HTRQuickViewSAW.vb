Imports System.Windows.Forms.DataVisualization.Charting
Imports Core
Imports DB_GUI_SWG
Imports Reader
Imports SAWSensor

Partial Public Class HTRQuickViewSAW
    Inherits GUIComponents.HTRBasePage

#Region "Constants"
    ''' <summary>
    ''' Indicates the fitler to use to bind the BscSAWx.
    ''' </summary>
    Public Const FMT_BSC_SAW_FILTER As String = "ID = {0} AND SN_HTR = {1}"
    ''' <summary>
    ''' Indicates the prefix of the labels showing serie color names.
    ''' </summary>
    Public Const LBL_COLOR_SENSOR_PREFIX As String = "LblColorSensor"

    ''' <summary>
    ''' Indicates the prefix of the binding sources that give SAW's relevances.
    ''' </summary>
    Public Const BSC_SAW_PREFIX As String = "BscSAW"
    ''' <summary>
    ''' Indicates the prefix of the names of the series in the chart.
    ''' </summary>
    Public Const SERIES_PREFIX As String = "SAW"

    ''' <summary>
    ''' Numbers format for tooltip.
    ''' </summary>
    Public Const FMT_NUMBERS As String = "{N1}"
    ''' <summary>
    ''' Date time format for tooltip.
    ''' </summary>
    Public Const FMT_TIME As String = "{HH':'mm':'ss}"
#End Region

#Region "Variables"
    ''' <summary>
    ''' Initialization boolean
    ''' </summary>
    Protected booInit As Boolean = False

    ''' <summary>
    ''' Binding sources array to update.
    ''' </summary>
    Protected bscTab As BindingSource()
    ''' <summary>
    ''' Dynamic measure array to update
    ''' </summary>
    Protected dmtTab As DynMeas()
#End Region

    ''' <summary>
    ''' Create the page and its control referential.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Must run after InitializeComponent, because the arrays take the designer-created
        ' controls and binding sources.
        InitCtlTab()
        ' Comes after InitCtlTab, because this setter loops over dmtTab. Zeros stay forbidden
        ' until GraphicLoadSAW has loaded the sensors.
        ZeroForbidden = True
    End Sub

#Region "Base class implementation"

    ''' <summary>
    ''' Get the mode in which the HTR must be in order to use the features of the page.
    ''' </summary>
    <System.ComponentModel.Description("Get the mode in which the HTR must be in order to use the features of the page."), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Protected Friend Overrides ReadOnly Property HTRMode() As SAWSensor.AlgoMode
        Get
            Return AlgoMode.AM_SENSOR_QUICK_VIEW
        End Get
    End Property

    ''' <summary>
    ''' Fast initialization of the page with the specified reader.
    ''' </summary>
    Protected Friend Overrides Function FastInitHTR(ByVal htr_ As HTR02) As Boolean


        ' The chart and gauges are reset before the null check, so the page is blanked even when
        ' no reader is given.
        booInit = False
        ResetChart()
        ResetDmt()

        If (htr_ Is Nothing) Then
            Return False
        End If

        ObjHTR = htr_

        ' The sensors are only loaded into the graph when the reader reports them loaded.
        ' Otherwise the page keeps the reset state.
        booSAWLoaded = ObjHTR.SAWLoaded
        If (booSAWLoaded) Then
            Me.GraphicLoadSAW()
        End If

        Return True
    End Function

    ''' <summary>
    ''' Initialize the texts for the components
    ''' </summary>
    Protected Friend Overrides Sub InitTexts()
        Try
            VlbGroupA.Text = GUIController.Texts.CMP_QSAW_VLBGROUPA

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Update the measurements items with a new temperature unit (°C | °F)
    ''' </summary>
    Protected Friend Overrides Sub UpdateTempUnit()
        Try
            InitToolTips()

            Dim objDmt As DynMeas

            ' Sensor IDs run from 1 to 18, and DmtSAWPerID maps each one to dmtTab index ID - 1.
            For indID = 1 To 18

                objDmt = DmtSAWPerID(indID)

                If (objDmt Is Nothing) Then
                    Continue For
                End If

                ' The old value is cleared, so a reading taken in the previous unit is never shown
                ' under the new unit.
                objDmt.Value = Double.NaN
                objDmt.ParameterUnit = ObjHTR.FormattedTempUnit
            Next indID

            ' The axis title format gets the unit text, so it follows the same unit change as the
            ' gauges.
            ChtKinetic.ChartAreas(0).AxisY.Title = String.Format(GUIController.Texts.CMP_QSAW_FMT_CHT_TEMP, ObjHTR.FormattedTempUnit)

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Initialize SAWs in the graph
    ''' </summary>
    Protected Overrides Sub GraphicLoadSAW()
        Try
            ' Old measures for this reader are purged before reloading, so the chart does not mix
            ' in earlier points.
            DtsGUI.PurgeMeasureSAW(ObjHTR.SNMain)

            ObjHTR.GetCommissionedSAW()

            MyBase.GraphicLoadSAW()

            ' Each binding source is filtered to one sensor of this reader. Until then every
            ' source has the designer filter "ID = 0".
            For id As Integer = 1 To 18
                InitBscFilter(id)
            Next

            ' Zeros are allowed only while the sensors are loaded. The constructor and PreClose
            ' set this back to True.
            ZeroForbidden = False
            HideInactiveSAW()
            BscGraph.Filter = ObjHTR.Tuple.SAWChartFilter
            ' Set last, so an exception in any step above leaves it False and incoming measures
            ' are ignored.
            booInit = True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Provides code executed when the page is closing: here we need to proceed 
    ''' some clean up in order to stop any activity (e.g. acquisition by SAW reader)
    ''' that could be in charge in the page.
    ''' </summary>
    Protected Friend Overrides Sub PreClose()
        Try
            ' Gauges are set back to forbidding zeros before the base class closes the page.
            ZeroForbidden = True
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try

        MyBase.PreClose()
    End Sub

    ''' <summary>
    ''' Initialize the control referential.
    ''' </summary>
    Protected Sub InitCtlTab()

        Try
            '----- SAW ---- ---
            bscTab = New BindingSource() {BscSAW1, _
                                          BscSAW2, _
                                          BscSAW3, _
                                          BscSAW4, _
                                          BscSAW5, _
                                          BscSAW6, _
                                          BscSAW7, _
                                          BscSAW8, _
                                          BscSAW9, _
                                          BscSAW10, _
                                          BscSAW11, _
                                          BscSAW12, _
                                          BscSAW13, _
                                          BscSAW14, _
                                          BscSAW15, _
                                          BscSAW16, _
                                          BscSAW17, _
                                          BscSAW18}

            '----- SAW ---- ---
            dmtTab = New DynMeas() {DmtSensor1, _
                                    DmtSensor2, _
                                    DmtSensor3, _
                                    DmtSensor4, _
                                    DmtSensor5, _
                                    DmtSensor6, _
                                    DmtSensor7, _
                                    DmtSensor8, _
                                    DmtSensor9, _
                                    DmtSensor10, _
                                    DmtSensor11, _
                                    DmtSensor12, _
                                    DmtSensor13, _
                                    DmtSensor14, _
                                    DmtSensor15, _
                                    DmtSensor16, _
                                    DmtSensor17, _
                                    DmtSensor18}
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reset chart
    ''' </summary>
    Protected Sub ResetChart()
        Try
            ' This is the same filter the designer sets. DataBind makes the chart reread the
            ' source at once.
            BscGraph.Filter = "SN_HTR = 0"
            ChtKinetic.DataBind()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reset Dmt
    ''' </summary>
    Protected Sub ResetDmt()
        Try
            Dim objDmt As DynMeas

            For Each objDmt In dmtTab
                objDmt.Value = Double.NaN
            Next

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Initialize tooltip of the series displaying SAW measures
    ''' </summary>
    Protected Sub InitToolTips()

        Try
            If (ObjHTR Is Nothing) Then
                Exit Sub
            End If

            Dim objSAW As DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow
            Dim srs As DataVisualization.Charting.Series

            For Each objSAW In ObjHTR.Tuple.AllSAWs()

                srs = Me.SeriePerID(objSAW.ID)

                ' Only sensors that are both configured and commissioned get a tooltip. The others
                ' are cleared, so no text from an earlier load remains.
                If objSAW.Configured AndAlso objSAW.Commissioned Then
                    ' FMT_NUMBERS and FMT_TIME are passed as arguments, so their braces reach the
                    ' tooltip literally and are not read by String.Format.
                    srs.ToolTip = String.Format(GUIController.Texts.CMP_QSAW_SERIESTOOLTIP, _
                                                             Tools.LetterForNumber(objSAW.GroupID), _
                                                             DS_GUI_SWG.SAWNumberInGroup(objSAW.ID), _
                                                             ObjHTR.FormattedTempUnit, _
                                                             FMT_NUMBERS, _
                                                             FMT_TIME)
                Else
                    srs.ToolTip = String.Empty
                End If
            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Initialize binding source
    ''' </summary>
    ''' <param name="iBscSAW_">Identifier of the SAW</param>
    Protected Sub InitBscFilter(ByVal iBscSAW_ As Integer)

        Try
            Dim bsc As BindingSource = BscSAWPerID(iBscSAW_)

            If (bsc Is Nothing) Then
                Exit Sub
            End If

            ' Binding is suspended while the filter changes, so the bound gauge properties refresh
            ' once, after the new filter applies.
            bsc.SuspendBinding()
            ' Example: ID 5 with SNMain 1234 gives "ID = 5 AND SN_HTR = 1234".
            bsc.Filter = String.Format(FMT_BSC_SAW_FILTER, _
                                       iBscSAW_, _
                                       ObjHTR.SNMain)
            bsc.ResumeBinding()
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Show the indicated state for each SAW
    ''' </summary>
    Protected Sub HideInactiveSAW()

        Try


            Dim objSAW As DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow
            Dim lblColor As Label
            Dim srs As DataVisualization.Charting.Series

            For Each objSAW In ObjHTR.Tuple.AllSAWs

                ' This uses the default property LabelColor, which looks up "LblColorSensor" + ID
                ' inside TlpColorSensors.
                lblColor = Me(objSAW.ID)
                ' The series is taken by position, ID - 1. This relies on the designer adding SAW1
                ' to SAW18 in order, while SeriePerID looks them up by name.
                srs = ChtKinetic.Series(objSAW.ID - 1)

                If (objSAW.Configured) Then
                    ' The label takes the series colour, so the legend matches the curve.
                    ' Transparent marks a hidden curve, for the click handler below.
                    lblColor.BackColor = srs.Color
                Else
                    lblColor.BackColor = Color.Transparent
                End If

                ' Hidden sensors are disabled rather than removed, so a label click can show them
                ' again.
                srs.Enabled = objSAW.Configured

            Next
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

#End Region

#Region "Handle reader's event"

    ''' <summary>
    ''' Handle the reception of a SAW measure
    ''' </summary>
    Protected Overridable Sub ObjHTR_EvtSAWMeasure(ByVal sender As Object, _
                                                   ByVal e As System.EventArgs) _
                                                    Handles ObjHTR.EvtSAWMeasure

        ' Measures that arrive before GraphicLoadSAW has finished are ignored.
        If (booInit = False) Then
            Exit Sub
        End If

        Try
            'atualize the graph
            BscGraph.Filter = ObjHTR.Tuple.SAWChartFilter
            ' The filter is applied again and the chart rebound on each measure, because the chart
            ' does not follow data-source changes on its own.
            ChtKinetic.DataBind()

            Dim sawObj As DB_GUI_SWG.DS_GUI_SWG.HTR_SAWRow = _
                DtsGUI.HTR_SAW.FindBySN_HTRID(ObjHTR.SNMain, ObjHTR.IdLastMeasureSAW)
            If Not sawObj Is Nothing Then

                Dim strSN As String = sawObj.SN_SAW

                SetCommStatus( _
                        String.Format(GUIController.Texts.CMP_ISAW_LAST_UPDATE_FORMAT, sawObj.ProductID, strSN), _
                        My.Settings.FormForeColor, My.Resources.Info16, 255, StatusType.INFO)

            End If
        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Handle the commit of SAWs
    ''' </summary>
    Private Sub ObjHTR_EvtSAWCommitLoaded(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) _
                    Handles ObjHTR.EvtSAWCommitLoaded
        'Initialize the toopltips for series
        InitToolTips()
    End Sub

#End Region

#Region "Handle GUI component's event"

    ''' <summary>
    ''' Handle a click to a color group label.
    ''' </summary>
    Private Sub LblColorSensor_Click(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) _
                                    Handles LblColorSensor12.Click, _
                                        LblColorSensor13.Click, _
                                        LblColorSensor10.Click, _
                                        LblColorSensor11.Click, _
                                        LblColorSensor14.Click, _
                                        LblColorSensor17.Click, _
                                        LblColorSensor18.Click, _
                                        LblColorSensor15.Click, _
                                        LblColorSensor16.Click, _
                                        LblColorSensor3.Click, _
                                        LblColorSensor4.Click, _
                                        LblColorSensor1.Click, _
                                        LblColorSensor2.Click, _
                                        LblColorSensor5.Click, _
                                        LblColorSensor8.Click, _
                                        LblColorSensor9.Click, _
                                        LblColorSensor6.Click, _
                                        LblColorSensor7.Click

        Try
            Dim lblSender As Label = CType(sender, Label)
            ' Tag holds the zero-based series index ("0" to "17"), not the one-based sensor ID. A
            ' non-numeric tag throws here and is handled by the catch below.
            Dim idSAW As Byte = CByte(lblSender.Tag)

            Dim serieSAW = ChtKinetic.Series(idSAW)
            ' Each click toggles the curve. The label colour is kept in step with the series
            ' state, using the same rule as HideInactiveSAW.
            Dim booVisible As Boolean = Not serieSAW.Enabled

            If (booVisible) Then
                lblSender.BackColor = serieSAW.Color
            Else
                lblSender.BackColor = Color.Transparent
            End If

            serieSAW.Enabled = booVisible

        Catch ex As Exception
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region "Properties"

#Region "Base class implementation"
    ''' <summary>
    ''' Get the string to format with reader's name and to show when page is ready.
    ''' </summary>
    <System.ComponentModel.Description("Get the string to format with reader's name and to show when page is ready."), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Protected Overrides ReadOnly Property FormatStatusReady() As String
        Get
            Return GUIController.Texts.CMP_QSAW_FMT_STS_READY
        End Get
    End Property

    ''' <summary>
    ''' Get the label who shows the color of the serie displaying mesaures of the SAW
    ''' with  specified identifier.
    ''' </summary>
    <System.ComponentModel.Description("Get the label who shows the color of the serie displaying mesaures of the SAW with specified identifier."), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Protected Default ReadOnly Property LabelColor(ByVal idSAW_ As Integer) As Label
        Get
            Try
                ' The lookup is by control Name, within TlpColorSensors only. A label placed
                ' elsewhere is not found.
                Return CType(TlpColorSensors.Controls(LBL_COLOR_SENSOR_PREFIX + idSAW_.ToString()), Label)
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Get the serie displaying mesaures of the SAW with specified identifier.
    ''' </summary>
    Protected ReadOnly Property SeriePerID(ByVal iSAW_ As Integer) As System.Windows.Forms.DataVisualization.Charting.Series
        Get
            Try
                ' Example: ID 7 looks up "SAW7". An unknown name throws, which is handled here,
                ' and the property returns Nothing.
                Return ChtKinetic.Series(SERIES_PREFIX + CStr(iSAW_))
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Get bindingsource of SAW with specified identifier
    ''' </summary>
    ''' <value></value>
    ''' <returns>BindingSource</returns>
    Protected ReadOnly Property BscSAWPerID(ByVal iBscSAW_ As Integer) As System.Windows.Forms.BindingSource
        Get
            Try
                If (iBscSAW_ < 0) OrElse (iBscSAW_ > 18) Then
                    Return Nothing
                End If
                ' Maps sensor ID to array index, for example 18 gives 17.
                Return Me.bscTab(iBscSAW_ - 1)

            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Set a value indicating if 0 are forbidden in DynamicMeasurement.
    ''' </summary>
    <System.ComponentModel.Description("Set a value indicating if 0 are forbidden in DynamicMeasurement."), _
    System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
     Protected WriteOnly Property ZeroForbidden() As Boolean
        Set(ByVal forZero_ As Boolean)

            Try

                Dim mkt As DynMeas

                ' Applies the same setting to all eighteen gauges. dmtTab must already be built.
                For Each mkt In dmtTab
                    mkt.ZeroForbidden = forZero_
                Next
            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Gets the indexed DMT representing the temperature of the sensor with specified ID.
    ''' </summary>
    ''' <value></value>
    ''' <returns>DynMeas</returns>
    Protected ReadOnly Property DmtSAWPerID(ByVal iDmt_ As Integer) As DynMeas
        Get
            Try
                ' Accepts only IDs from 1 to 18, matching the eighteen entries of dmtTab.
                If (iDmt_ <= 0 OrElse iDmt_ > 18) Then
                    Return Nothing
                End If
                Return Me.dmtTab(iDmt_ - 1)

            Catch ex As Exception
                ErrorManager.ProcessError(ex, "")
            End Try
            Return Nothing
        End Get
    End Property

#End Region

#End Region

End Class
