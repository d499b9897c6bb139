' Stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting.Chart): the
' project's own replacement, because Mono's copy throws NotImplementedException. It keeps the
' chart areas and series the program gives it, binds them to a data source, and hands the drawing
' on to ZedGraph, one pane per chart area.

Imports System.ComponentModel

''' <summary>
''' Chart control: chart areas with their axes, and series of points drawn in them.
''' </summary>
Public Class Chart
    Inherits ZedGraph.ZedGraphControl
    Implements ISupportInitialize

    Private dataSource_ As Object
    ''' <summary>True once the series were filled from the data source.</summary>
    Private bound As Boolean
    ''' <summary>Chart area where the user is dragging a selection, Nothing when none.</summary>
    Private selecting As ChartArea
    Private selectStart As Point
    Private selectEnd As Point
    Private ReadOnly tips As New ToolTip()
    Private tipText As String = String.Empty

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' The size is the one given: a form's font does not scale the chart.
        Me.AutoScaleMode = AutoScaleMode.None
        Me.ChartAreas = New ChartElementCollection(Of ChartArea)(Me)
        Me.Series = New ChartElementCollection(Of Series)(Me)
        Me.MasterPane.PaneList.Clear()
        Me.MasterPane.Title.IsVisible = False
        Me.MasterPane.Border.IsVisible = False
        Me.MasterPane.Margin.All = 0
        Me.MasterPane.InnerPaneGap = 0
        ' ZedGraph's own mouse handling is off: its zoom frame calls a Windows library (it fails
        ' under Mono), and its tooltips do not show there. This control selects and shows tips itself.
        Me.IsEnableHZoom = False
        Me.IsEnableVZoom = False
        Me.IsEnableHPan = False
        Me.IsEnableVPan = False
        Me.IsEnableWheelZoom = False
        Me.IsShowContextMenu = False
        Me.IsShowPointValues = False
    End Sub

    ''' <summary>Chart areas, drawn one below the other.</summary>
    Public ReadOnly Property ChartAreas As ChartElementCollection(Of ChartArea)

    ''' <summary>Series, by index or by name.</summary>
    Public ReadOnly Property Series As ChartElementCollection(Of Series)

    ''' <summary>Accepted; series carry their own colours.</summary>
    Public Property Palette As ChartColorPalette = ChartColorPalette.None

    ''' <summary>True ignores errors raised while the chart is drawn.</summary>
    Public Property SuppressExceptions As Boolean

    ''' <summary>
    ''' Rows the series take their points from (a BindingSource, a DataView, a list...); the chart
    ''' binds them when first drawn and again at each DataBind.
    ''' </summary>
    Public Property DataSource As Object
        Get
            Return Me.dataSource_
        End Get
        Set(value As Object)
            Me.dataSource_ = value
            Me.bound = False
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Fill every series that names its Y value member with one point per row of the data source:
    ''' X from XValueMember (or the row number), Y from the first of YValueMembers. A row with no
    ''' value gives an empty point. An unknown member throws ArgumentException.
    ''' </summary>
    Public Sub DataBind()
        Me.bound = True
        Dim rows As IEnumerable
        If TypeOf Me.dataSource_ Is IListSource Then
            rows = CType(Me.dataSource_, IListSource).GetList()
        Else
            rows = TryCast(Me.dataSource_, IEnumerable)
        End If

        For Each srs As Series In Me.Series
            If String.IsNullOrEmpty(srs.YValueMembers) Then Continue For
            srs.Points.Clear()
            If rows Is Nothing Then Continue For
            Dim yMember As String = srs.YValueMembers.Split(","c)(0).Trim()
            Dim iRow As Integer = 0
            For Each row As Object In rows
                iRow += 1
                Dim x As Object = If(String.IsNullOrEmpty(srs.XValueMember), iRow, Chart.MemberValue(row, srs.XValueMember))
                srs.Points.AddXY(x, Chart.MemberValue(row, yMember))
            Next
        Next
        Me.Invalidate()
    End Sub

    Private Shared Function MemberValue(row_ As Object, member_ As String) As Object
        Dim prop As PropertyDescriptor = TypeDescriptor.GetProperties(row_).Find(member_, True)
        If prop Is Nothing Then Throw New ArgumentException("The data source has no member '" & member_ & "'.", NameOf(member_))
        Return prop.GetValue(row_)
    End Function

    ''' <summary>
    ''' Repaint after a collection of the chart changed; a series added after binding is bound at
    ''' the next drawing.
    ''' </summary>
    Friend Sub ElementsChanged(collection_ As Object)
        If collection_ Is Me.Series Then Me.bound = False
        Me.Invalidate()
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Try
            If Not Me.bound AndAlso Me.dataSource_ IsNot Nothing Then Me.DataBind()
            Me.Render(e.Graphics)
            MyBase.OnPaint(e)
            If Me.selecting IsNot Nothing Then
                Using brush As New SolidBrush(Color.FromArgb(64, Color.Gray))
                    e.Graphics.FillRectangle(brush, Rectangle.FromLTRB(Math.Min(Me.selectStart.X, Me.selectEnd.X), Math.Min(Me.selectStart.Y, Me.selectEnd.Y),
                                                                       Math.Max(Me.selectStart.X, Me.selectEnd.X), Math.Max(Me.selectStart.Y, Me.selectEnd.Y)))
                End Using
            End If
        Catch ex As Exception When Me.SuppressExceptions
        End Try
    End Sub

    ''' <summary>
    ''' Set up the ZedGraph panes from the chart areas and their series.
    ''' </summary>
    Private Sub Render(g As Graphics)
        Dim back As Color = Me.OpaqueBackColor()
        Me.MasterPane.Fill = New ZedGraph.Fill(back)
        Me.MasterPane.PaneList.Clear()
        If Me.ChartAreas.Count = 0 Then Return

        For Each area As ChartArea In Me.ChartAreas
            Me.MasterPane.PaneList.Add(area.Pane)
        Next
        Me.MasterPane.Rect = New RectangleF(0, 0, Me.ClientSize.Width, Me.ClientSize.Height)
        Me.MasterPane.SetLayout(g, ZedGraph.PaneLayout.SingleColumn)

        Dim first As ChartArea = Me.ChartAreas(0)
        For Each area As ChartArea In Me.ChartAreas
            ' A series with no chart area name goes to the first area.
            area.Sync(g, (From s As Series In Me.Series
                          Where s.ChartArea = area.Name OrElse (String.IsNullOrEmpty(s.ChartArea) AndAlso area Is first)).ToList(), back)
        Next
    End Sub

    ''' <summary>Background to paint: the chart's own, or for a transparent chart its nearest opaque parent's.</summary>
    Private Function OpaqueBackColor() As Color
        Dim ctl As Control = Me
        Do While ctl IsNot Nothing AndAlso ctl.BackColor.A = 0
            ctl = ctl.Parent
        Loop
        Return If(ctl Is Nothing, SystemColors.Control, ctl.BackColor)
    End Function

    ''' <summary>Chart area whose plotting area holds the point, Nothing if none.</summary>
    Private Function AreaAt(pt As Point) As ChartArea
        Return Me.ChartAreas.FirstOrDefault(Function(area) area.Pane.Chart.Rect.Contains(pt))
    End Function

    ''' <summary>
    ''' A left drag starts a selection in an area whose cursor allows it; a right click undoes the
    ''' area's zooms.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim area As ChartArea = Me.AreaAt(e.Location)
        If area Is Nothing Then Exit Sub
        If e.Button = MouseButtons.Left AndAlso (area.CursorX.IsUserSelectionEnabled OrElse area.CursorY.IsUserSelectionEnabled) Then
            Me.selecting = area
            Me.selectStart = e.Location
            Me.selectEnd = e.Location
        ElseIf e.Button = MouseButtons.Right AndAlso Not area.Pane.ZoomStack.IsEmpty Then
            area.Pane.ZoomStack.PopAll(area.Pane)
            Me.Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If Me.selecting IsNot Nothing Then
            Me.selectEnd = e.Location
            Me.Invalidate()
        Else
            Me.ShowToolTip(e.Location)
        End If
    End Sub

    ''' <summary>Releasing the button zooms the area to the selected range.</summary>
    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If Me.selecting Is Nothing Then Exit Sub
        Me.selecting.ZoomTo(Me.selectStart, e.Location)
        Me.selecting = Nothing
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        Me.tipText = String.Empty
        Me.tips.Hide(Me)
    End Sub

    ''' <summary>Show the ToolTip of the series point nearest the mouse, or hide the tip if none.</summary>
    Private Sub ShowToolTip(pt As Point)
        Dim text As String = String.Empty
        Dim area As ChartArea = Me.AreaAt(pt)
        Dim curve As ZedGraph.CurveItem = Nothing
        Dim iPoint As Integer
        If area IsNot Nothing AndAlso area.Pane.FindNearestPoint(pt, curve, iPoint) Then
            Dim srs As Series = TryCast(curve.Tag, Series)
            If srs IsNot Nothing Then text = srs.ToolTipOf(iPoint)
        End If
        If text = Me.tipText Then Exit Sub
        Me.tipText = text
        If text.Length = 0 Then
            Me.tips.Hide(Me)
        Else
            Me.tips.Show(text, Me, pt.X + 12, pt.Y + 12)
        End If
    End Sub

End Class
