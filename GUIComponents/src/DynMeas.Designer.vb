<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DynMeas
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblParamName = New System.Windows.Forms.Label()
        Me.LblProgressBar = New System.Windows.Forms.Label()
        Me.LblParamValue = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblParamName
        '
        Me.LblParamName.AutoEllipsis = True
        Me.LblParamName.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblParamName.Location = New System.Drawing.Point(6, 6)
        Me.LblParamName.Margin = New System.Windows.Forms.Padding(0)
        Me.LblParamName.Name = "LblParamName"
        Me.LblParamName.Size = New System.Drawing.Size(128, 16)
        Me.LblParamName.TabIndex = 0
        Me.LblParamName.Text = "PARAMETER"
        '
        'LblProgressBar
        '
        Me.LblProgressBar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblProgressBar.BackColor = System.Drawing.Color.Transparent
        Me.LblProgressBar.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProgressBar.Location = New System.Drawing.Point(134, 6)
        Me.LblProgressBar.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProgressBar.Name = "LblProgressBar"
        Me.LblProgressBar.Size = New System.Drawing.Size(52, 52)
        Me.LblProgressBar.TabIndex = 3
        Me.LblProgressBar.Text = "Unit"
        Me.LblProgressBar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblParamValue
        '
        Me.LblParamValue.AutoSize = True
        Me.LblParamValue.Font = New System.Drawing.Font("Century Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblParamValue.Location = New System.Drawing.Point(2, 22)
        Me.LblParamValue.Margin = New System.Windows.Forms.Padding(0)
        Me.LblParamValue.Name = "LblParamValue"
        Me.LblParamValue.Size = New System.Drawing.Size(103, 42)
        Me.LblParamValue.TabIndex = 2
        Me.LblParamValue.Text = "00.00"
        '
        'DynMeas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LblProgressBar)
        Me.Controls.Add(Me.LblParamValue)
        Me.Controls.Add(Me.LblParamName)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximumSize = New System.Drawing.Size(192, 64)
        Me.MinimumSize = New System.Drawing.Size(128, 64)
        Me.Name = "DynMeas"
        Me.Size = New System.Drawing.Size(192, 64)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblParamName As System.Windows.Forms.Label
    Friend WithEvents LblParamValue As System.Windows.Forms.Label
    Friend WithEvents LblProgressBar As System.Windows.Forms.Label
End Class
