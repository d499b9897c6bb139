Imports Core
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class DynMeas

#Region " Methods"
    ''' <summary>
    ''' PART FOR MANAGE PAINT OF THE USER CONTROL.
    ''' </summary>
    ''' <param name="sender">The object which raises the event.</param>
    ''' <param name="e">A System.Windows.Forms.PaintEventArgs that contains the event data.</param>
    Protected Sub ControlPaint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        ' percentValue runs 0 to 100, so the progress arc spans 360 / 100 * percentValue degrees;
        ' for example 25 gives 90°.
        Dim sweepAnglePercent As Single = CSng(Me.MAX_ANGLE_DEGREES / Me.DEFAULT_MAXIMUM_VALUE * percentValue) ' Remaining angle percent value (0% to 100%)
        ' The fill arc takes the rest of the circle, so 25 leaves 270° and both arcs together
        ' always make a full ring.
        Dim sweepAngleLeft As Single = Me.MAX_ANGLE_DEGREES - sweepAnglePercent ' Remaining angle value (0 to 360°)

        Dim Graphics As Graphics = e.Graphics ' Get graphics context.
        ' The ring is drawn over LblProgressBar, shrunk by Thickness + 1 in width and height but
        ' not moved; a 52 px label with thickness 3 gives a 48 x 48 area.
        Dim ellipseArea As New Rectangle(LblProgressBar.Location.X, LblProgressBar.Location.Y, LblProgressBar.Width - Thickness - 1, LblProgressBar.Height - Thickness - 1) ' Set ellipse area to drawn.
        Dim progressPen As New Drawing.Pen(currentProgressColor, Thickness) ' Paint progress color on progress ellipse.
        Dim fillPen As New Drawing.Pen(FillColor, Thickness) ' Paint fill color on progress ellipse.

        ' Define progress smoothness level.
        With Graphics
            .SmoothingMode = SmoothingMode.AntiAlias
            .CompositingQuality = CompositingQuality.HighQuality

            ' GDI+ measures 0° at 3 o'clock and sweeps clockwise; subtracting 90 starts the
            ' progress at 12 o'clock.
            .DrawArc(progressPen, ellipseArea, angleRotationStartValue - 90, sweepAnglePercent) ' Draw progress
            ' The fill starts exactly where the progress arc ends.
            .DrawArc(fillPen, ellipseArea, angleRotationStartValue - 90 + sweepAnglePercent, sweepAngleLeft) ' Draw fill
            ' The status disc is inset 2 * Thickness on every side, leaving a gap inside the ring;
            ' with thickness 3 and a 48 px area it is 36 px wide at offset 6.
            Using statusBrush As New SolidBrush(StatusColor)
                .FillEllipse(statusBrush, ellipseArea.X + (2 * Thickness), ellipseArea.Y + (2 * Thickness), ellipseArea.Width - (4 * Thickness), ellipseArea.Height - (4 * Thickness)) ' Draw status color (background color)
            End Using
        End With
        progressPen.Dispose()
        fillPen.Dispose()
    End Sub

    ''' <summary>
    ''' PART FOR COMPUTE PERCENT VALUE FROM CURRENT VALUE.
    ''' </summary>
    Protected Sub ComputePercentValue()
        ' Any failure here still leaves a defined state: an empty red ring.
        Try
            ' Verify if current value are too low
            If Double.IsNaN(currentValue) OrElse currentValue < Me.Minimum Then

                percentValue = 0
                currentProgressColor = Drawing.Color.Red

            Else
                ' Verify if current value are too high.
                If currentValue > Me.Maximum Then

                    ' Above range, the ring is drawn full and red.
                    percentValue = 100
                    currentProgressColor = Drawing.Color.Red
                Else

                    ' Int truncates, so 99.9 gives 99 and the ring is full only at exactly
                    ' Maximum. Example: range 0 to 200 and value 50 give 25. When Minimum equals
                    ' Maximum the division gives NaN, the Byte conversion fails and the Catch
                    ' applies.
                    percentValue = Int((Me.Value - Me.Minimum) / (Me.Maximum - Me.Minimum) * (Me.DEFAULT_MAXIMUM_VALUE)) ' Compute percent value.
                    currentProgressColor = ProgressColor
                End If
            End If
        Catch ex As Exception
            percentValue = 0
            currentProgressColor = Drawing.Color.Red
        End Try

        ' Refresh repaints now, so the ring matches the new value before this returns.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' PART FOR UPDATE CURRENT VALUE END-USER INTERFACE.
    ''' </summary>
    Protected Sub UpdateDisplayedValue()
        Try
            If Double.IsNaN(currentValue) Then

                LblParamValue.Text = "---"
            Else
                ' Commas from the culture's "F" format are turned into periods.
                LblParamValue.Text = Replace(Format(currentValue, "F" + CStr(Me.DecimalPlaces)), ",", ".")
            End If
            ' The text is set first; the ring and its colour are recomputed afterwards.
            ComputePercentValue()
        Catch ex As Exception
            ' Errors go to ErrorManager instead of escaping from the Value setter.
            ErrorManager.ProcessError(ex, "")
        End Try
    End Sub
#End Region

#Region " Constant and attributes"
    ' Constant

    Public Enum ThicknessValue As Byte
        ''' <summary>
        ''' The Thickness setter ignores values outside 1 to 10.
        ''' </summary>
        MIN_VALUE = 1
        MAX_VALUE = 10
        DEFAULT_VALUE = 3
    End Enum

    Protected Const DEFAULT_DECIMAL_PLACES As Byte = 1
    Protected Const MAX_DECIMAL_PLACES As Byte = 3
    Protected Const DEFAULT_MINIMUM_VALUE As Double = 0.00
    ''' <summary>
    ''' This value is also the 100 % scale of ComputePercentValue and of the paint angles; changing
    ''' it changes the ring maths.
    ''' </summary>
    Protected Const DEFAULT_MAXIMUM_VALUE As Double = 100.00

    Protected ReadOnly MAX_ANGLE_DEGREES As UInt16 = 360 ' This is the maximum angle value.
    Protected ReadOnly DEFAULT_PROGRESS_COLOR As Color = SystemColors.Highlight
    Protected ReadOnly DEFAULT_FILL_COLOR As Color = SystemColors.Control
    Protected ReadOnly DEFAULT_STATUS_COLOR As Color = SystemColors.ControlDark
    Protected progressColor_ As Color = DEFAULT_PROGRESS_COLOR
    Protected fillColor_ As Color = DEFAULT_FILL_COLOR
    Protected statusColor_ As Color = DEFAULT_STATUS_COLOR
    Protected decimalPlaces_ As Byte = DEFAULT_DECIMAL_PLACES
    ''' <summary>
    ''' NaN means no value: it shows as "---" and an empty red ring once the display is updated.
    ''' </summary>
    Protected currentValue As Double = Double.NaN
    Protected minimumValue As Double = DEFAULT_MINIMUM_VALUE
    Protected maximumValue As Double = DEFAULT_MAXIMUM_VALUE
    Protected thickness_ As Byte = ThicknessValue.DEFAULT_VALUE

    ''' <summary>
    ''' ComputePercentValue replaces this with red or with ProgressColor on every update.
    ''' </summary>
    Protected currentProgressColor As Drawing.Color = Me.DEFAULT_PROGRESS_COLOR

    Protected ReadOnly angleRotationStartValue As UInt16 ' This is the angle from where the start.

    Protected unit_ As String = String.Empty
    Protected percentValue As Byte = 0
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
            If IsNothing(Value) Then
                Value = Me.DEFAULT_PROGRESS_COLOR
            End If
            progressColor_ = Value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Get or set fill color.
    ''' </summary>
    <Description("Get or set fill color.")>
    Public Property FillColor As Drawing.Color
        Get
            Return fillColor_
        End Get
        Set(Value As Drawing.Color)
            If IsNothing(Value) Then
                Value = Me.DEFAULT_FILL_COLOR
            End If
            fillColor_ = Value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Get or set status color.
    ''' </summary>
    <Description("Get or set status color.")>
    Public Property StatusColor As Drawing.Color
        Get
            Return statusColor_
        End Get
        Set(Value As Drawing.Color)
            If IsNothing(Value) Then
                Value = Me.DEFAULT_STATUS_COLOR
            End If
            statusColor_ = Value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Get or set fore color of parameter name.
    ''' </summary>
    <Description("Get or set fore color of parameter name.")>
    Public Property ParameterNameForeColor As Drawing.Color
        Get
            Return LblParamName.ForeColor
        End Get
        Set(Value As Drawing.Color)
            If IsNothing(Value) Then
                Value = Me.ForeColor
            End If
            LblParamName.ForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Get or set minimum value.
    ''' </summary>
    <Description("Get or set minimum value.")>
    Public Property Minimum As Double
        Get
            Return minimumValue
        End Get
        Set(Value As Double)
            If IsNothing(Value) Then
                Value = Me.DEFAULT_MINIMUM_VALUE
            End If

            ' Minimum never exceeds Maximum. When widening the range upward, set Maximum first, or
            ' Minimum is clamped to the old Maximum.
            If Value > Me.Maximum Then
                Value = Me.Maximum
            End If
            minimumValue = Value

            ' Changing the range resets a present value to the new Minimum; a NaN value stays NaN.
            If Not Double.IsNaN(Me.Value) Then
                Me.Value = Me.Minimum
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set maximum value.
    ''' </summary>
    <Description("Get or set maximum value.")>
    Public Property Maximum As Double
        Get
            Return maximumValue
        End Get
        Set(Value As Double)
            If IsNothing(Value) Then
                Value = Me.DEFAULT_MAXIMUM_VALUE
            End If
            ' Maximum never drops below Minimum.
            If Value < Me.Minimum Then
                Value = Me.Minimum
            End If
            maximumValue = Value

            ' The value is reset to Minimum, not to Maximum, here as well.
            If Not Double.IsNaN(Me.Value) Then
                Me.Value = Me.Minimum
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set decimal places.
    ''' </summary>
    <Description("Get or set decimal places.")>
    Public Property DecimalPlaces As Byte
        Get
            Return decimalPlaces_
        End Get
        Set(Value As Byte)
            If IsNothing(Value) Then
                Value = Me.DEFAULT_DECIMAL_PLACES
            End If
            ' Larger counts are capped at 3 decimals, not rejected.
            If Value > Me.MAX_DECIMAL_PLACES Then
                Value = Me.MAX_DECIMAL_PLACES
            End If
            decimalPlaces_ = Value

            ' Refresh param value to update accepted decimal places.
            Me.Value = Me.Value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Get or set value.
    ''' </summary>
    <Description("Get or set value.")>
    Public Property Value As Double
        Get
            Return currentValue
        End Get
        Set(Value As Double)
            If IsNothing(Value) Then
                Value = Double.NaN
            End If
            ' With ZeroForbidden, an exact 0 is stored as NaN and shows as "---".
            If Value = 0 AndAlso booZeroForbidden Then
                Value = Double.NaN
            End If
            currentValue = Value

            UpdateDisplayedValue()
        End Set
    End Property

    ''' <summary>
    ''' Get or set thickness.
    ''' </summary>
    <Description("Get or set thickness.")>
    Public Property Thickness As Byte
        Get
            Return thickness_
        End Get
        Set(Value As Byte)
            If IsNothing(Value) Then
                Value = ThicknessValue.DEFAULT_VALUE
            End If
            ' An out-of-range thickness is ignored and the old one kept; an equal value skips the
            ' repaint.
            If Value >= ThicknessValue.MIN_VALUE AndAlso Value <= ThicknessValue.MAX_VALUE AndAlso Value <> thickness_ Then

                thickness_ = Value
                Me.Refresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set parameter name.
    ''' </summary>
    <Description("Get or set parameter name.")>
    Public Property ParameterName As String
        Get
            Return LblParamName.Text
        End Get
        Set(Value As String)
            If IsNothing(Value) Then
                Value = String.Empty
            End If
            ' The name is stored upper-case, so the getter returns it upper-case too.
            LblParamName.Text = Value.ToUpper
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Get or set parameter unit.
    ''' </summary>
    <Description("Get or set parameter unit.")>
    Public Property ParameterUnit As String
        Get
            Return unit_
        End Get
        Set(Value As String)

            If IsNothing(Value) Then
                Value = String.Empty
            End If
            unit_ = Value

            ' The unit sits in the label whose bounds the ring is drawn around.
            LblProgressBar.Text = unit_
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Get a value indicating if zero are forbidden.
    ''' </summary>
    <Description("Get a value indicating if zero are forbidden."), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> Public Property ZeroForbidden As Boolean
        Get
            Return booZeroForbidden
        End Get
        Set(Value As Boolean)
            ' The new setting applies only from the next Value assignment; the current value is
            ' not re-checked.
            booZeroForbidden = Value
        End Set
    End Property
    Protected booZeroForbidden As Boolean = False
#End Region

End Class
