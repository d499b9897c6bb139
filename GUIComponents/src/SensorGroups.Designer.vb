<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SensorGroups
  Inherits BasePageForHTR

  'Control overrides dispose to clean up the component list.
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

  'Required by the Control Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Control Designer
  'It can be modified using the Control Designer.  Do not modify it
  'using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.ToolTip_Description = New System.Windows.Forms.ToolTip(Me.components)
    Me.SawGroupPanel1 = New GUIComponents.SensorGroup()
    Me.SawGroupPanel2 = New GUIComponents.SensorGroup()
    Me.SawGroupPanel3 = New GUIComponents.SensorGroup()
    Me.SawGroupPanel4 = New GUIComponents.SensorGroup()
    Me.SawGroupPanel5 = New GUIComponents.SensorGroup()
    Me.SawGroupPanel6 = New GUIComponents.SensorGroup()
    CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'ToolTip_Description
    '
    Me.ToolTip_Description.AutoPopDelay = 30000
    Me.ToolTip_Description.InitialDelay = 100
    Me.ToolTip_Description.ReshowDelay = 100
    '
    'SawGroupPanel1
    '
    Me.SawGroupPanel1.AllowDrop = True
    Me.SawGroupPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
    Me.SawGroupPanel1.Font = New System.Drawing.Font("Century Gothic", 9.0!)
    Me.SawGroupPanel1.ForeColor = System.Drawing.Color.White
    Me.SawGroupPanel1.Location = New System.Drawing.Point(0, 0)
    Me.SawGroupPanel1.Margin = New System.Windows.Forms.Padding(0)
    Me.SawGroupPanel1.Name = "SawGroupPanel1"
    Me.SawGroupPanel1.Size = New System.Drawing.Size(342, 256)
    Me.SawGroupPanel1.TabIndex = 0
    '
    'SawGroupPanel2
    '
    Me.SawGroupPanel2.AllowDrop = True
    Me.SawGroupPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
    Me.SawGroupPanel2.Font = New System.Drawing.Font("Century Gothic", 9.0!)
    Me.SawGroupPanel2.ForeColor = System.Drawing.Color.White
    Me.SawGroupPanel2.Location = New System.Drawing.Point(342, 0)
    Me.SawGroupPanel2.Margin = New System.Windows.Forms.Padding(0)
    Me.SawGroupPanel2.Name = "SawGroupPanel2"
    Me.SawGroupPanel2.Size = New System.Drawing.Size(342, 256)
    Me.SawGroupPanel2.TabIndex = 0
    '
    'SawGroupPanel3
    '
    Me.SawGroupPanel3.AllowDrop = True
    Me.SawGroupPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
    Me.SawGroupPanel3.Font = New System.Drawing.Font("Century Gothic", 9.0!)
    Me.SawGroupPanel3.ForeColor = System.Drawing.Color.White
    Me.SawGroupPanel3.Location = New System.Drawing.Point(684, 0)
    Me.SawGroupPanel3.Margin = New System.Windows.Forms.Padding(0)
    Me.SawGroupPanel3.Name = "SawGroupPanel3"
    Me.SawGroupPanel3.Size = New System.Drawing.Size(342, 256)
    Me.SawGroupPanel3.TabIndex = 0
    '
    'SawGroupPanel4
    '
    Me.SawGroupPanel4.AllowDrop = True
    Me.SawGroupPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
    Me.SawGroupPanel4.Font = New System.Drawing.Font("Century Gothic", 9.0!)
    Me.SawGroupPanel4.ForeColor = System.Drawing.Color.White
    Me.SawGroupPanel4.Location = New System.Drawing.Point(0, 256)
    Me.SawGroupPanel4.Margin = New System.Windows.Forms.Padding(0)
    Me.SawGroupPanel4.Name = "SawGroupPanel4"
    Me.SawGroupPanel4.Size = New System.Drawing.Size(342, 256)
    Me.SawGroupPanel4.TabIndex = 0
    '
    'SawGroupPanel5
    '
    Me.SawGroupPanel5.AllowDrop = True
    Me.SawGroupPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
    Me.SawGroupPanel5.Font = New System.Drawing.Font("Century Gothic", 9.0!)
    Me.SawGroupPanel5.ForeColor = System.Drawing.Color.White
    Me.SawGroupPanel5.Location = New System.Drawing.Point(342, 256)
    Me.SawGroupPanel5.Margin = New System.Windows.Forms.Padding(0)
    Me.SawGroupPanel5.Name = "SawGroupPanel5"
    Me.SawGroupPanel5.Size = New System.Drawing.Size(342, 256)
    Me.SawGroupPanel5.TabIndex = 0
    '
    'SawGroupPanel6
    '
    Me.SawGroupPanel6.AllowDrop = True
    Me.SawGroupPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
    Me.SawGroupPanel6.Font = New System.Drawing.Font("Century Gothic", 9.0!)
    Me.SawGroupPanel6.ForeColor = System.Drawing.Color.White
    Me.SawGroupPanel6.Location = New System.Drawing.Point(684, 256)
    Me.SawGroupPanel6.Margin = New System.Windows.Forms.Padding(0)
    Me.SawGroupPanel6.Name = "SawGroupPanel6"
    Me.SawGroupPanel6.Size = New System.Drawing.Size(342, 256)
    Me.SawGroupPanel6.TabIndex = 0
    '
    'SensorGroups
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.BackColor = System.Drawing.Color.Black
    Me.Controls.Add(Me.SawGroupPanel6)
    Me.Controls.Add(Me.SawGroupPanel5)
    Me.Controls.Add(Me.SawGroupPanel4)
    Me.Controls.Add(Me.SawGroupPanel3)
    Me.Controls.Add(Me.SawGroupPanel2)
    Me.Controls.Add(Me.SawGroupPanel1)
    Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ForeColor = System.Drawing.Color.White
    Me.Margin = New System.Windows.Forms.Padding(0)
    Me.Name = "SensorGroups"
    Me.Size = New System.Drawing.Size(1026, 512)
    CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Protected Friend WithEvents ToolTip_Description As ToolTip
  Friend WithEvents SawGroupPanel1 As SensorGroup
  Friend WithEvents SawGroupPanel2 As SensorGroup
  Friend WithEvents SawGroupPanel3 As SensorGroup
  Friend WithEvents SawGroupPanel4 As SensorGroup
  Friend WithEvents SawGroupPanel5 As SensorGroup
  Friend WithEvents SawGroupPanel6 As SensorGroup
End Class
