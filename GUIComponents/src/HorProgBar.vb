Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports Core

Partial Public Class HorProgBar
    Implements Core.IProgressBar

#Region " Enumeration"
    ''' <summary>
    ''' PercentValue is a Byte clamped to 0..100; these names mark points on that scale.
    ''' </summary>
    Public Enum Percent As Byte
        MIN_VALUE = 0
        QUARTER_VALUE = 25
        HALF_VALUE = 50
        THREE_QUARTERS = 75
        MAX_VALUE = 100
        DEFAULT_VALUE = 0
    End Enum
#End Region

#Region " Event Member"
    ''' <summary>
    ''' Raised only when the bar moves from a partial value to full.
    ''' </summary>
    Public Event EvtMaxReached As EventHandler
    Protected Overridable Sub OnEvtMaxReached(ByVal e As EventArgs)
        RaiseEvent EvtMaxReached(Me, e)
    End Sub
#End Region

#Region " Method"


    ''' <summary>
    ''' PART FOR MANAGE PAINT OF THE USER CONTROL.
    ''' </summary>
    ''' <param name="sender">The object which raises the event.</param>
    ''' <param name="e">A System.Windows.Forms.PaintEventArgs that contains the event data.</param>
    Private Sub ControlPaint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim Graphics As Graphics = e.Graphics ' Get graphics context.
        ' Only the width scales: a 256 px control at 50 % fills 128 px over the full height.
        Dim rect As New Rectangle(0, 0, CInt(Width * PercentValue / 100.0), Height) ' Set rectangle to draw.
        Dim brsh As Brush = New SolidBrush(ProgressColor) ' Use solid brush with percent value color.

        With Graphics
            .SmoothingMode = SmoothingMode.Default
            .CompositingQuality = CompositingQuality.HighQuality

            .FillRectangle(brsh, rect)
        End With
        brsh.Dispose()

    End Sub

#End Region

#Region " Properties"

    ''' <summary>
    ''' Get or set progress color.
    ''' </summary>
    <Description("Get or set progress color.")>
    Public Property ProgressColor As Drawing.Color
        Get
            Return progressColor_
        End Get

        Set(Value As Drawing.Color)
            ' Setting the same colour again skips the repaint.
            If (Value = progressColor_) Then Return
            progressColor_ = Value
            Refresh()

        End Set
    End Property
    Private progressColor_ As Color = SystemColors.Highlight

    ''' <summary>
    ''' Get or set percent value (from @Percent_MIN_VALUE to @Percent_MAX_VALUE)
    ''' </summary>
    Public Shadows Property PercentValue As Byte Implements IProgressBar.PercentValue
        Get
            Return currentValue
        End Get

        Set(value_ As Byte)
            ' Values over 100 are clamped, not rejected.
            If (value_ > 100) Then
                value_ = 100
            End If

            ' The event fires only on a move from 1..99 to 100; a jump from 0 straight to 100, or
            ' setting 100 again, raises nothing.
            Dim krait As Boolean = currentValue < 100 AndAlso currentValue > 0 AndAlso value_ = 100
            currentValue = value_
            Refresh()

            ' The event is raised after Refresh, so handlers see the bar already drawn full.
            If (krait) Then
                OnEvtMaxReached(New EventArgs)
            End If
        End Set
    End Property
    Private currentValue As Byte = Percent.DEFAULT_VALUE

#End Region
End Class
