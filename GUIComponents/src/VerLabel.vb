' Draws its text turned a quarter turn so it reads upward from the bottom-left corner, and
' repaints itself whenever the text or the control's size changes.
Option Strict On

Public Class VerLabel
    Inherits Control

    Private labelText As String = ""

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim rect As Pen = New Pen(Color.Empty, 0)
        Dim backImage As SolidBrush = New SolidBrush(Color.Empty)
        Dim foreImage As SolidBrush = New SolidBrush(Me.ForeColor)

        MyBase.OnPaint(e)

        Dim w As Single = Me.Size.Width
        Dim h As Single = Me.Size.Height

        e.Graphics.DrawRectangle(rect, 0, 0, w, h)
        e.Graphics.FillRectangle(backImage, 0, 0, w, h)

        Dim x As Single = 0
        Dim y As Single = h

        ' The origin moves to the bottom-left corner, and the 270-degree rotation points the x
        ' axis upward, so the string runs from bottom to top along the left edge.
        e.Graphics.TranslateTransform(x, y)
        e.Graphics.RotateTransform(270)

        e.Graphics.DrawString(Me.labelText, Me.Font, foreImage, 0, 0)

        ' New pens and brushes are made on every paint, so each one is released here once drawing
        ' ends.
        rect.Dispose()
        backImage.Dispose()
        foreImage.Dispose()
    End Sub

    Private Sub VTextBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The text's starting point depends on the height, so a resize must trigger a full
        ' repaint.
        Me.Invalidate()
    End Sub

    <System.ComponentModel.Category("Verticallabel")>
    <System.ComponentModel.Description("Text is displayed vertially in container")>
    Public Overrides Property Text() As String
        Get
            Return Me.labelText
        End Get
        Set(ByVal value As String)
            ' The text is kept in its own field, and Invalidate schedules OnPaint to draw the new
            ' value.
            Me.labelText = value
            Me.Invalidate()
        End Set
    End Property

End Class
