' Stand-in for the chart control's chart area, axes, strip lines and cursors
' (System.Windows.Forms.DataVisualization.Charting): the project's own replacement, with only the
' members the program uses. A chart area is drawn as a ZedGraph pane; properties that the program
' sets but that change nothing here are kept so that its designer code runs.

''' <summary>
''' Plotting area of a chart, with its axes; its series name it in Series.ChartArea.
''' </summary>
Public Class ChartArea
    Inherits ChartElement

    ''' <summary>ZedGraph pane that draws this area.</summary>
    Friend ReadOnly Pane As New ZedGraph.GraphPane()

    Public Sub New()
        For Each ax As Axis In New Axis() {Me.AxisX, Me.AxisY, Me.AxisX2, Me.AxisY2}
            ax.Parent = Me
        Next
        Me.Pane.Title.IsVisible = False
        Me.Pane.Legend.IsVisible = False
        Me.Pane.Border.IsVisible = False
        Me.Pane.Chart.Border.IsVisible = False
        Me.Pane.IsFontsScaled = False
        Me.Pane.Margin.All = 6
    End Sub

    Public ReadOnly Property AxisX As New Axis()
    Public ReadOnly Property AxisY As New Axis()
    Public ReadOnly Property AxisX2 As New Axis()
    Public ReadOnly Property AxisY2 As New Axis()

    ''' <summary>Mouse selection along X: dragging zooms the X axis.</summary>
    Public ReadOnly Property CursorX As New Cursor()

    ''' <summary>Mouse selection along Y: dragging zooms the Y axis.</summary>
    Public ReadOnly Property CursorY As New Cursor()

    ''' <summary>Background of the plotting area; transparent shows the chart's colour.</summary>
    Public Property BackColor As Color = Color.Empty

    ''' <summary>Accepted; each axis keeps its own font.</summary>
    Public Property IsSameFontSizeForAllAxes As Boolean

    ''' <summary>
    ''' Set up the pane from this area and the given series, before the chart draws it.
    ''' </summary>
    Friend Sub Sync(g As Graphics, series_ As List(Of Series), back_ As Color)
        Me.Pane.Fill = New ZedGraph.Fill(back_)
        Me.Pane.Chart.Fill = New ZedGraph.Fill(If(Me.BackColor.A = 0, back_, Me.BackColor))
        Me.Pane.CurveList.Clear()
        Me.Pane.GraphObjList.Clear()
        For Each srs As Series In series_
            Me.Pane.CurveList.Add(srs.MakeCurve())
        Next

        ' A zoom made with the mouse keeps its scale until it is undone from the context menu.
        Dim zoomed As Boolean = Not Me.Pane.ZoomStack.IsEmpty
        Dim isDate As Boolean = series_.Any(Function(s) s.IsDateX)
        Me.AxisX.Apply(Me.Pane.XAxis, series_.Count > 0, isDate, zoomed)
        Me.AxisX2.Apply(Me.Pane.X2Axis, False, isDate, zoomed)
        Me.AxisY.Apply(Me.Pane.YAxis, series_.Any(Function(s) s.YAxisType = AxisType.Primary), False, zoomed)
        Me.AxisY2.Apply(Me.Pane.Y2Axis, series_.Any(Function(s) s.YAxisType = AxisType.Secondary), False, zoomed)
        Me.Pane.AxisChange(g)

        If Not zoomed Then
            ' Or, not OrElse: every axis is brought to zero before the scales are computed again.
            If Me.AxisX.FitToZero(Me.Pane.XAxis) Or Me.AxisY.FitToZero(Me.Pane.YAxis) Or Me.AxisY2.FitToZero(Me.Pane.Y2Axis) Then
                Me.Pane.AxisChange(g)
            End If
        End If

        For Each strip As StripLine In Me.AxisX.StripLines
            strip.AddTo(Me.Pane)
        Next
    End Sub

    ''' <summary>
    ''' Zoom to the range between two points of the control, along the directions whose cursor
    ''' allows selection. A click without a drag changes nothing.
    ''' </summary>
    Friend Sub ZoomTo(from_ As Point, to_ As Point)
        If Math.Abs(from_.X - to_.X) < 4 AndAlso Math.Abs(from_.Y - to_.Y) < 4 Then Exit Sub
        Dim x1, x1b, y1, y1b, x2, x2b, y2, y2b As Double
        Me.Pane.ReverseTransform(from_, x1, x1b, y1, y1b)
        Me.Pane.ReverseTransform(to_, x2, x2b, y2, y2b)
        Me.Pane.ZoomStack.Push(Me.Pane, ZedGraph.ZoomState.StateType.Zoom)
        If Me.CursorX.IsUserSelectionEnabled Then
            Me.Pane.XAxis.Scale.Min = Math.Min(x1, x2)
            Me.Pane.XAxis.Scale.Max = Math.Max(x1, x2)
        End If
        If Me.CursorY.IsUserSelectionEnabled Then
            Me.Pane.YAxis.Scale.Min = Math.Min(y1, y2)
            Me.Pane.YAxis.Scale.Max = Math.Max(y1, y2)
            Me.Pane.Y2Axis.Scale.Min = Math.Min(y1b, y2b)
            Me.Pane.Y2Axis.Scale.Max = Math.Max(y1b, y2b)
        End If
    End Sub

End Class

''' <summary>
''' Mouse selection on one direction of a chart area. Dragging over the plotting area zooms it to
''' the range selected; a right click undoes the zooms.
''' </summary>
Public Class Cursor

    ''' <summary>True lets the user drag a range with the mouse, which zooms into it.</summary>
    Public Property IsUserSelectionEnabled As Boolean

End Class

''' <summary>
''' Spacing of labels, grid lines or tick marks; accepted, ZedGraph spaces them from Axis.Interval.
''' </summary>
Public MustInherit Class IntervalSettings
    Public Property Interval As Double
    Public Property IntervalOffset As Double
    Public Property IntervalType As DateTimeIntervalType = DateTimeIntervalType.Auto
    Public Property IntervalOffsetType As DateTimeIntervalType = DateTimeIntervalType.Auto
End Class

''' <summary>
''' Font, colour and format of an axis' labels.
''' </summary>
Public Class LabelStyle
    Inherits IntervalSettings

    Public Property Font As Font = Control.DefaultFont
    Public Property ForeColor As Color = Color.Black

    ''' <summary>.NET format string of the labels, for example "N2" or "HH:mm:ss"; empty is automatic.</summary>
    Public Property Format As String = String.Empty
End Class

''' <summary>
''' Grid lines across the plotting area at each label of an axis.
''' </summary>
Public Class Grid
    Inherits IntervalSettings

    Public Property Enabled As Boolean = True
    Public Property LineColor As Color = Color.Black
    Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid
End Class

''' <summary>
''' Tick marks beside an axis' labels.
''' </summary>
Public Class TickMark
    Inherits Grid
End Class

''' <summary>
''' Scroll bar of a zoomed axis; accepted, a zoom is undone from the chart's context menu.
''' </summary>
Public Class AxisScrollBar
    Public Property BackColor As Color
    Public Property ButtonColor As Color
    Public Property LineColor As Color
    Public Property Size As Double
End Class

''' <summary>
''' An axis of a chart area: its range, labels, grid, title and strip lines.
''' </summary>
Public Class Axis
    Inherits ChartElement

    Private minimum_ As Double = Double.NaN
    Private maximum_ As Double = Double.NaN
    Private interval_ As Double = 0.0
    Private title_ As String = String.Empty

    Public Sub New()
        Me.StripLines = New ChartElementCollection(Of StripLine)(Me)
    End Sub

    ''' <summary>Strip lines drawn across the plotting area (shown for the X axis).</summary>
    Public ReadOnly Property StripLines As ChartElementCollection(Of StripLine)

    Public Property Enabled As AxisEnabled = AxisEnabled.Auto

    ''' <summary>True leaves a margin between the data and the ends of an automatic scale.</summary>
    Public Property IsMarginVisible As Boolean = True

    ''' <summary>True makes an automatic scale include zero.</summary>
    Public Property IsStartedFromZero As Boolean = True

    ''' <summary>Accepted; label size follows LabelStyle.Font.</summary>
    Public Property IsLabelAutoFit As Boolean = True

    ''' <summary>Colour of the axis line and its tick marks (Transparent hides them).</summary>
    Public Property LineColor As Color = Color.Black

    ''' <summary>Accepted; the axis line is solid.</summary>
    Public Property LineDashStyle As ChartDashStyle = ChartDashStyle.Solid

    Public ReadOnly Property LabelStyle As New LabelStyle()
    Public ReadOnly Property MajorGrid As New Grid()
    Public ReadOnly Property MajorTickMark As New TickMark()
    Public ReadOnly Property ScrollBar As New AxisScrollBar()

    Public Property TitleFont As Font = Control.DefaultFont
    Public Property TitleForeColor As Color = Color.Black

    ''' <summary>Rotated270 makes a vertical title read from bottom to top.</summary>
    Public Property TextOrientation As TextOrientation = TextOrientation.Auto

    Public Property Title As String
        Get
            Return Me.title_
        End Get
        Set(value As String)
            Me.title_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>Lowest value shown; NaN lets the data decide.</summary>
    Public Property Minimum As Double
        Get
            Return Me.minimum_
        End Get
        Set(value As Double)
            Me.minimum_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>Highest value shown; NaN lets the data decide.</summary>
    Public Property Maximum As Double
        Get
            Return Me.maximum_
        End Get
        Set(value As Double)
            Me.maximum_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>Step between labels and grid lines; 0 lets the data decide.</summary>
    Public Property Interval As Double
        Get
            Return Me.interval_
        End Get
        Set(value As Double)
            Me.interval_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>
    ''' Set up a ZedGraph axis from this one. The range is left alone while the user has zoomed.
    ''' </summary>
    ''' <param name="used_">True when a series is drawn against this axis (shows an Auto axis).</param>
    Friend Sub Apply(zAxis As ZedGraph.Axis, used_ As Boolean, isDate_ As Boolean, zoomed_ As Boolean)
        ' The type goes first: changing it gives the axis a new scale.
        zAxis.Type = If(isDate_, ZedGraph.AxisType.Date, ZedGraph.AxisType.Linear)
        zAxis.IsVisible = Me.Enabled = AxisEnabled.True OrElse (Me.Enabled = AxisEnabled.Auto AndAlso used_)
        zAxis.Color = Me.LineColor

        zAxis.Title.Text = Me.title_
        zAxis.Title.IsVisible = Not String.IsNullOrEmpty(Me.title_)
        ' New fonts keep ZedGraph's angles, which turn the texts of each axis its own way.
        zAxis.Title.FontSpec = Axis.MakeFont(Me.TitleFont, Me.TitleForeColor, zAxis.Title.FontSpec.Angle)
        If Me.TextOrientation = TextOrientation.Rotated270 AndAlso TypeOf zAxis Is ZedGraph.Y2Axis Then
            zAxis.Title.FontSpec.Angle = 180
        End If

        zAxis.Scale.FontSpec = Axis.MakeFont(Me.LabelStyle.Font, Me.LabelStyle.ForeColor, zAxis.Scale.FontSpec.Angle)
        If String.IsNullOrEmpty(Me.LabelStyle.Format) Then
            zAxis.Scale.FormatAuto = True
        Else
            zAxis.Scale.Format = Me.LabelStyle.Format
        End If
        ' Labels show whole values, never scaled by a power of ten.
        zAxis.Scale.MagAuto = False
        zAxis.Scale.Mag = 0

        zAxis.MajorGrid.IsVisible = Me.MajorGrid.Enabled
        zAxis.MajorGrid.IsZeroLine = False
        zAxis.MajorGrid.Color = Me.MajorGrid.LineColor
        zAxis.MajorGrid.DashOn = If(Me.MajorGrid.LineDashStyle = ChartDashStyle.Dash, 5.0F, 1.0F)
        zAxis.MajorGrid.DashOff = If(Me.MajorGrid.LineDashStyle = ChartDashStyle.Dash, 5.0F, 0.0F)
        zAxis.MinorTic.IsAllTics = False
        zAxis.MajorTic.IsAllTics = False
        zAxis.MajorTic.IsOutside = Me.MajorTickMark.Enabled
        zAxis.MajorTic.Color = Me.MajorTickMark.LineColor

        zAxis.Scale.MajorStepAuto = Not (Me.interval_ > 0)
        If Me.interval_ > 0 Then zAxis.Scale.MajorStep = Me.interval_
        zAxis.Scale.MinorStepAuto = True

        If Not zoomed_ Then
            zAxis.Scale.MinAuto = Double.IsNaN(Me.minimum_)
            If Not zAxis.Scale.MinAuto Then zAxis.Scale.Min = Me.minimum_
            zAxis.Scale.MaxAuto = Double.IsNaN(Me.maximum_)
            If Not zAxis.Scale.MaxAuto Then zAxis.Scale.Max = Me.maximum_
            zAxis.Scale.MinGrace = If(Me.IsMarginVisible, 0.05, 0.0)
            zAxis.Scale.MaxGrace = zAxis.Scale.MinGrace
        End If
    End Sub

    ''' <summary>
    ''' Bring an automatic scale computed from the data to zero when IsStartedFromZero asks for it.
    ''' </summary>
    ''' <returns>True when the scale was changed and must be computed again.</returns>
    Friend Function FitToZero(zAxis As ZedGraph.Axis) As Boolean
        If Not Me.IsStartedFromZero OrElse zAxis.Type = ZedGraph.AxisType.Date Then Return False
        If zAxis.Scale.MinAuto AndAlso zAxis.Scale.Min > 0 Then
            zAxis.Scale.Min = 0
            Return True
        End If
        If zAxis.Scale.MaxAuto AndAlso zAxis.Scale.Max < 0 Then
            zAxis.Scale.Max = 0
            Return True
        End If
        Return False
    End Function

    ''' <summary>ZedGraph font from a font, a colour and an angle, without box or fill.</summary>
    Friend Shared Function MakeFont(font_ As Font, color_ As Color, Optional angle_ As Single = 0) As ZedGraph.FontSpec
        Dim spec As New ZedGraph.FontSpec(font_.FontFamily.Name, font_.SizeInPoints, color_, font_.Bold, font_.Italic, font_.Underline)
        spec.Angle = angle_
        spec.Border.IsVisible = False
        spec.Fill.IsVisible = False
        Return spec
    End Function

End Class

''' <summary>
''' A band across the plotting area at a value of the X axis, with an optional text.
''' </summary>
Public Class StripLine
    Inherits ChartElement

    Public Property BackColor As Color = Color.Empty
    Public Property ForeColor As Color = Color.Black
    Public Property Text As String = String.Empty

    ''' <summary>Accepted; the strip is drawn once, at IntervalOffset.</summary>
    Public Property Interval As Double

    ''' <summary>Axis value where the strip starts.</summary>
    Public Property IntervalOffset As Double

    ''' <summary>Width of the strip in axis units.</summary>
    Public Property StripWidth As Double

    ''' <summary>
    ''' Add the strip, with a one-pixel border so that a strip narrower than a pixel still shows,
    ''' and its text at the top, right of the strip.
    ''' </summary>
    Friend Sub AddTo(pane_ As ZedGraph.GraphPane)
        Dim box As New ZedGraph.BoxObj(Me.IntervalOffset, 0.0, Me.StripWidth, 1.0, Me.BackColor, Me.BackColor)
        box.Location.CoordinateFrame = ZedGraph.CoordType.XScaleYChartFraction
        box.IsClippedToChartRect = True
        box.ZOrder = ZedGraph.ZOrder.E_BehindCurves
        pane_.GraphObjList.Add(box)

        If Not String.IsNullOrEmpty(Me.Text) Then
            Dim label As New ZedGraph.TextObj(Me.Text, Me.IntervalOffset + Me.StripWidth, 0.0, ZedGraph.CoordType.XScaleYChartFraction, ZedGraph.AlignH.Left, ZedGraph.AlignV.Top)
            label.FontSpec = Axis.MakeFont(Control.DefaultFont, Me.ForeColor)
            label.IsClippedToChartRect = True
            pane_.GraphObjList.Add(label)
        End If
    End Sub

End Class
