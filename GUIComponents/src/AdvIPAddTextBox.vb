''' <summary>
''' Text box whose CreateParams replaces its native window class with the common-controls IP address
''' control, so the window it creates is that control. The constructor sets it borderless and
''' centered, capped at 15 characters, the length of 255.255.255.255.
''' </summary>
Public Class AdvIPAddTextBox
    Inherits TextBox

    Private Const MAX_INPUT_LENGTH As Byte = 15

    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
    End Sub

    Public Sub New()
        BorderStyle = BorderStyle.None
        MaxLength = MAX_INPUT_LENGTH
        Multiline = True
        TextAlign = HorizontalAlignment.Center
    End Sub

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        ' Left and Right count as input keys so the arrows reach the control instead of moving
        ' focus.
        If MyBase.IsInputKey(keyData) OrElse keyData = Keys.Left Then Return True
        If keyData = Keys.Right Then Return True
        Return False
    End Function

    <System.ComponentModel.Description("Get parameters created.")>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim parents As CreateParams = MyBase.CreateParams
            parents.ClassName = "SysIPAddress32"
            Return parents
        End Get
    End Property
End Class
