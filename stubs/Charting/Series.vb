' Stand-in for the chart control's series and data points
' (System.Windows.Forms.DataVisualization.Charting): the project's own replacement, with only the
' members the program uses. A series becomes a ZedGraph curve when the chart is drawn.

Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' One point of a series: an X value and its Y values, or an empty point (a gap in the line).
''' </summary>
Public Class DataPoint

    ''' <summary>X value; a date is held as an OLE automation date.</summary>
    Public Property XValue As Double

    ''' <summary>Y values; a line or point series uses the first.</summary>
    Public Property YValues As Double() = {0.0}

    ''' <summary>True when the point has no value and leaves a gap.</summary>
    Public Property IsEmpty As Boolean

End Class

''' <summary>
''' Points of a series.
''' </summary>
Public Class DataPointCollection
    Inherits ChartElementCollection(Of DataPoint)

    Private ReadOnly series As Series

    Friend Sub New(series_ As Series)
        MyBase.New(series_)
        Me.series = series_
    End Sub

    ''' <summary>
    ''' Add a point. A missing value (Nothing or DBNull) gives an empty point; a date X value makes
    ''' the series' X values dates when their type is Auto.
    ''' </summary>
    ''' <returns>Index of the new point.</returns>
    Public Function AddXY(xValue As Object, yValue As Object) As Integer
        Dim pt As New DataPoint
        If xValue Is Nothing OrElse IsDBNull(xValue) OrElse yValue Is Nothing OrElse IsDBNull(yValue) Then
            pt.IsEmpty = True
        Else
            If TypeOf xValue Is Date AndAlso Me.series.XValueType = ChartValueType.Auto Then
                Me.series.XValueType = ChartValueType.DateTime
            End If
            pt.XValue = DataPointCollection.ToDouble(xValue)
            pt.YValues = {DataPointCollection.ToDouble(yValue)}
        End If
        Me.Add(pt)
        Return Me.Count - 1
    End Function

    Private Shared Function ToDouble(value_ As Object) As Double
        If TypeOf value_ Is Date Then Return CDate(value_).ToOADate()
        Return Convert.ToDouble(value_, CultureInfo.InvariantCulture)
    End Function

End Class

''' <summary>
''' A series of points drawn in a chart area, as a line or as markers.
''' </summary>
Public Class Series
    Inherits ChartElement

    ''' <summary>Colour used when the series has none.</summary>
    Private Shared ReadOnly DefaultColor As Color = Color.FromArgb(65, 140, 240)

    ''' <summary>Tooltip keywords: #VALX, #VALY or #VAL, #MIN, #MAX, #SERIESNAME, each with an optional {format}.</summary>
    Private Shared ReadOnly Keywords As New Regex("#(VALX|VALY|VAL|MIN|MAX|SERIESNAME)(\{([^}]*)\})?")

    Private enabled_ As Boolean = True
    Private color_ As Color = Color.Empty
    Private borderWidth_ As Integer = 1
    Private chartType_ As SeriesChartType = SeriesChartType.Line

    Public Sub New()
        Me.Points = New DataPointCollection(Me)
    End Sub

    ''' <summary>Points of the series, added or filled by Chart.DataBind.</summary>
    Public ReadOnly Property Points As DataPointCollection

    ''' <summary>Name of the chart area that shows the series; empty means the first.</summary>
    Public Property ChartArea As String = String.Empty

    ''' <summary>Data source column of the X values; empty numbers the points 1, 2, ...</summary>
    Public Property XValueMember As String = String.Empty

    ''' <summary>Data source column(s) of the Y values, comma separated; the first is drawn.</summary>
    Public Property YValueMembers As String = String.Empty

    ''' <summary>Type of the X values; DateTime makes the X axis a time axis.</summary>
    Public Property XValueType As ChartValueType = ChartValueType.Auto

    ''' <summary>Type of the Y values; accepted, values are drawn as numbers.</summary>
    Public Property YValueType As ChartValueType = ChartValueType.Auto

    ''' <summary>Y axis the series is drawn against.</summary>
    Public Property YAxisType As AxisType = AxisType.Primary

    ''' <summary>Marker drawn at each point.</summary>
    Public Property MarkerStyle As MarkerStyle = MarkerStyle.None

    ''' <summary>Marker size in pixels.</summary>
    Public Property MarkerSize As Integer = 5

    ''' <summary>Marker colour; empty takes the series colour.</summary>
    Public Property MarkerColor As Color = Color.Empty

    ''' <summary>
    ''' Text shown when the mouse rests on a point. Keywords are replaced with the point's values,
    ''' for example "#VALY{N1} at #VALX{HH:mm}"; "\n" starts a new line.
    ''' </summary>
    Public Property ToolTip As String = String.Empty

    ''' <summary>False hides the series.</summary>
    Public Property Enabled As Boolean
        Get
            Return Me.enabled_
        End Get
        Set(value As Boolean)
            Me.enabled_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>Colour of the line and, by default, of the markers.</summary>
    Public Property Color As Color
        Get
            Return Me.color_
        End Get
        Set(value As Color)
            Me.color_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>Line width in pixels.</summary>
    Public Property BorderWidth As Integer
        Get
            Return Me.borderWidth_
        End Get
        Set(value As Integer)
            Me.borderWidth_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>Line or point drawing.</summary>
    Public Property ChartType As SeriesChartType
        Get
            Return Me.chartType_
        End Get
        Set(value As SeriesChartType)
            Me.chartType_ = value
            Me.Changed()
        End Set
    End Property

    ''' <summary>True when the X values are dates.</summary>
    Friend ReadOnly Property IsDateX As Boolean
        Get
            Return Me.XValueType = ChartValueType.DateTime
        End Get
    End Property

    ''' <summary>
    ''' ZedGraph curve drawing the series; an empty point is a missing value, which breaks the line.
    ''' </summary>
    Friend Function MakeCurve() As ZedGraph.LineItem
        Dim lineColor As Color = If(Me.color_.IsEmpty, Series.DefaultColor, Me.color_)
        Dim markColor As Color = If(Me.MarkerColor.IsEmpty, lineColor, Me.MarkerColor)
        Dim isLine As Boolean = Me.chartType_ = SeriesChartType.Line OrElse Me.chartType_ = SeriesChartType.FastLine
        Dim pts As New ZedGraph.PointPairList()

        For Each pt As DataPoint In Me.Points
            If pt.IsEmpty Then
                pts.Add(ZedGraph.PointPair.Missing, ZedGraph.PointPair.Missing)
            Else
                pts.Add(pt.XValue, pt.YValues(0))
            End If
        Next

        Dim curve As New ZedGraph.LineItem(Me.Name, pts, lineColor, ZedGraph.SymbolType.Circle, Me.borderWidth_)
        curve.Line.IsVisible = isLine
        ' A point series with no marker style still shows its points as circles.
        curve.Symbol.IsVisible = Me.MarkerStyle <> MarkerStyle.None OrElse Not isLine
        curve.Symbol.Size = Me.MarkerSize
        curve.Symbol.Fill = New ZedGraph.Fill(markColor)
        curve.Symbol.Border.Color = markColor
        curve.IsY2Axis = Me.YAxisType = AxisType.Secondary
        curve.IsVisible = Me.enabled_
        curve.Label.IsVisible = False
        curve.Tag = Me
        Return curve
    End Function

    ''' <summary>
    ''' ToolTip of the point at the given index with its keywords replaced.
    ''' </summary>
    Friend Function ToolTipOf(iPoint_ As Integer) As String
        If String.IsNullOrEmpty(Me.ToolTip) OrElse iPoint_ < 0 OrElse iPoint_ >= Me.Points.Count Then Return String.Empty
        Dim pt As DataPoint = Me.Points(iPoint_)
        Dim ys As Double() = (From p In Me.Points Where Not p.IsEmpty Select p.YValues(0)).ToArray()

        Return Series.Keywords.Replace(Me.ToolTip.Replace("\n", vbLf),
            Function(m As Match) As String
                Dim fmt As String = m.Groups(3).Value
                Select Case m.Groups(1).Value
                    Case "SERIESNAME"
                        Return Me.Name
                    Case "VALX"
                        If Me.IsDateX Then Return Date.FromOADate(pt.XValue).ToString(fmt)
                        Return pt.XValue.ToString(fmt)
                    Case "MIN"
                        Return If(ys.Length = 0, String.Empty, ys.Min().ToString(fmt))
                    Case "MAX"
                        Return If(ys.Length = 0, String.Empty, ys.Max().ToString(fmt))
                    Case Else
                        Return pt.YValues(0).ToString(fmt)
                End Select
            End Function)
    End Function

End Class
