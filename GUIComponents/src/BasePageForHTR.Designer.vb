<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BasePageForHTR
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
        Me.DtsGUI = DB_GUI_SWG.DSController.DtsGUI
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DtsGUI
        '
        Me.DtsGUI.DataSetName = "DS_GUI_SWG"
        Me.DtsGUI.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BasePageForHTR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "BasePageForHTR"
        Me.Size = New System.Drawing.Size(883, 581)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents DtsGUI As DB_GUI_SWG.DS_GUI_SWG

End Class
