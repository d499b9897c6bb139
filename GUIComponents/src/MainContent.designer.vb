<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainContent
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.TbcGeneral = New System.Windows.Forms.TabControl()
        Me.TbpConfHTR = New System.Windows.Forms.TabPage()
        Me.UscConfigHTR = New GUIComponents.PageConfigHTR()
        Me.TbpConfSAW = New System.Windows.Forms.TabPage()
        Me.UscConfigSAW = New GUIComponents.PageConfigSAW()
        Me.TbpConfPDD = New System.Windows.Forms.TabPage()
        Me.UscConfigPDD = New GUIComponents.PageConfigPDD()
        Me.TbpInstallSAW = New System.Windows.Forms.TabPage()
        Me.UscHtrInstallSAW = New GUIComponents.HTRInstSAW()
        Me.TbpInstallPDD = New System.Windows.Forms.TabPage()
        Me.UscHtrInstallPDD = New GUIComponents.HTRInstPDD()
        Me.TbpInstallSyn = New System.Windows.Forms.TabPage()
        Me.UscHtrInstallSYN = New GUIComponents.HTRSynt()
        Me.TbpQuickViewSAW = New System.Windows.Forms.TabPage()
        Me.UscHtrQuickViewSAW = New GUIComponents.HTRQuickViewSAW()
        Me.TbpQuickViewPDD = New System.Windows.Forms.TabPage()
        Me.UscHtrQuickViewPDD = New GUIComponents.HTRQuickViewPDD()
        Me.TbpHome = New System.Windows.Forms.TabPage()
        Me.UscHtrDiscover = New GUIComponents.HTRDisc()
        Me.TbcGeneral.SuspendLayout()
        Me.TbpConfHTR.SuspendLayout()
        Me.TbpConfSAW.SuspendLayout()
        Me.TbpConfPDD.SuspendLayout()
        Me.TbpInstallSAW.SuspendLayout()
        Me.TbpInstallPDD.SuspendLayout()
        Me.TbpInstallSyn.SuspendLayout()
        Me.TbpQuickViewSAW.SuspendLayout()
        Me.TbpQuickViewPDD.SuspendLayout()
        Me.TbpHome.SuspendLayout()
        Me.SuspendLayout()
        '
        'TbcGeneral
        '
        Me.TbcGeneral.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TbcGeneral.Controls.Add(Me.TbpConfHTR)
        Me.TbcGeneral.Controls.Add(Me.TbpConfSAW)
        Me.TbcGeneral.Controls.Add(Me.TbpConfPDD)
        Me.TbcGeneral.Controls.Add(Me.TbpInstallSAW)
        Me.TbcGeneral.Controls.Add(Me.TbpInstallPDD)
        Me.TbcGeneral.Controls.Add(Me.TbpInstallSyn)
        Me.TbcGeneral.Controls.Add(Me.TbpQuickViewSAW)
        Me.TbcGeneral.Controls.Add(Me.TbpQuickViewPDD)
        Me.TbcGeneral.Controls.Add(Me.TbpHome)
        Me.TbcGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbcGeneral.ItemSize = New System.Drawing.Size(0, 1)
        Me.TbcGeneral.Location = New System.Drawing.Point(0, 0)
        Me.TbcGeneral.Margin = New System.Windows.Forms.Padding(0)
        Me.TbcGeneral.Multiline = True
        Me.TbcGeneral.Name = "TbcGeneral"
        Me.TbcGeneral.Padding = New System.Drawing.Point(0, 0)
        Me.TbcGeneral.SelectedIndex = 0
        Me.TbcGeneral.Size = New System.Drawing.Size(1280, 586)
        Me.TbcGeneral.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TbcGeneral.TabIndex = 1
        '
        'TbpConfHTR
        '
        Me.TbpConfHTR.BackColor = System.Drawing.Color.Black
        Me.TbpConfHTR.Controls.Add(Me.UscConfigHTR)
        Me.TbpConfHTR.Location = New System.Drawing.Point(4, 5)
        Me.TbpConfHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpConfHTR.Name = "TbpConfHTR"
        Me.TbpConfHTR.Size = New System.Drawing.Size(1272, 577)
        Me.TbpConfHTR.TabIndex = 1
        '
        'UscConfigHTR
        '
        Me.UscConfigHTR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscConfigHTR.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscConfigHTR.Location = New System.Drawing.Point(0, 0)
        Me.UscConfigHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.UscConfigHTR.Name = "UscConfigHTR"
        Me.UscConfigHTR.Size = New System.Drawing.Size(1272, 577)
        Me.UscConfigHTR.TabIndex = 0
        '
        'TbpConfSAW
        '
        Me.TbpConfSAW.BackColor = System.Drawing.Color.Black
        Me.TbpConfSAW.Controls.Add(Me.UscConfigSAW)
        Me.TbpConfSAW.Location = New System.Drawing.Point(4, 5)
        Me.TbpConfSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpConfSAW.Name = "TbpConfSAW"
        Me.TbpConfSAW.Size = New System.Drawing.Size(1272, 577)
        Me.TbpConfSAW.TabIndex = 5
        '
        'UscConfigSAW
        '
        Me.UscConfigSAW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscConfigSAW.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscConfigSAW.Location = New System.Drawing.Point(0, 0)
        Me.UscConfigSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.UscConfigSAW.Name = "UscConfigSAW"
        Me.UscConfigSAW.Size = New System.Drawing.Size(1272, 577)
        Me.UscConfigSAW.TabIndex = 0
        '
        'TbpConfPDD
        '
        Me.TbpConfPDD.BackColor = System.Drawing.Color.Black
        Me.TbpConfPDD.Controls.Add(Me.UscConfigPDD)
        Me.TbpConfPDD.Location = New System.Drawing.Point(4, 5)
        Me.TbpConfPDD.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpConfPDD.Name = "TbpConfPDD"
        Me.TbpConfPDD.Size = New System.Drawing.Size(1272, 577)
        Me.TbpConfPDD.TabIndex = 6
        '
        'UscConfigPDD
        '
        Me.UscConfigPDD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscConfigPDD.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscConfigPDD.Location = New System.Drawing.Point(0, 0)
        Me.UscConfigPDD.Margin = New System.Windows.Forms.Padding(0)
        Me.UscConfigPDD.Name = "UscConfigPDD"
        Me.UscConfigPDD.Size = New System.Drawing.Size(1272, 577)
        Me.UscConfigPDD.TabIndex = 0
        '
        'TbpInstallSAW
        '
        Me.TbpInstallSAW.BackColor = System.Drawing.Color.Black
        Me.TbpInstallSAW.Controls.Add(Me.UscHtrInstallSAW)
        Me.TbpInstallSAW.Location = New System.Drawing.Point(4, 5)
        Me.TbpInstallSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpInstallSAW.Name = "TbpInstallSAW"
        Me.TbpInstallSAW.Size = New System.Drawing.Size(1272, 577)
        Me.TbpInstallSAW.TabIndex = 2
        '
        'UscHtrInstallSAW
        '
        Me.UscHtrInstallSAW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscHtrInstallSAW.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.UscHtrInstallSAW.Location = New System.Drawing.Point(0, 0)
        Me.UscHtrInstallSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.UscHtrInstallSAW.Name = "UscHtrInstallSAW"
        Me.UscHtrInstallSAW.Size = New System.Drawing.Size(1272, 577)
        Me.UscHtrInstallSAW.TabIndex = 0
        '
        'TbpInstallPDD
        '
        Me.TbpInstallPDD.BackColor = System.Drawing.Color.Black
        Me.TbpInstallPDD.Controls.Add(Me.UscHtrInstallPDD)
        Me.TbpInstallPDD.Location = New System.Drawing.Point(4, 5)
        Me.TbpInstallPDD.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpInstallPDD.Name = "TbpInstallPDD"
        Me.TbpInstallPDD.Size = New System.Drawing.Size(1272, 577)
        Me.TbpInstallPDD.TabIndex = 4
        '
        'UscHtrInstallPDD
        '
        Me.UscHtrInstallPDD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscHtrInstallPDD.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscHtrInstallPDD.Location = New System.Drawing.Point(0, 0)
        Me.UscHtrInstallPDD.Margin = New System.Windows.Forms.Padding(0)
        Me.UscHtrInstallPDD.Name = "UscHtrInstallPDD"
        Me.UscHtrInstallPDD.Size = New System.Drawing.Size(1272, 577)
        Me.UscHtrInstallPDD.TabIndex = 0
        '
        'TbpInstallSyn
        '
        Me.TbpInstallSyn.BackColor = System.Drawing.Color.Black
        Me.TbpInstallSyn.Controls.Add(Me.UscHtrInstallSYN)
        Me.TbpInstallSyn.Location = New System.Drawing.Point(4, 5)
        Me.TbpInstallSyn.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpInstallSyn.Name = "TbpInstallSyn"
        Me.TbpInstallSyn.Size = New System.Drawing.Size(1272, 577)
        Me.TbpInstallSyn.TabIndex = 10
        Me.TbpInstallSyn.Text = "TabPage1"
        '
        'UscHtrInstallSYN
        '
        Me.UscHtrInstallSYN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscHtrInstallSYN.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscHtrInstallSYN.Location = New System.Drawing.Point(0, 0)
        Me.UscHtrInstallSYN.Margin = New System.Windows.Forms.Padding(0)
        Me.UscHtrInstallSYN.Name = "UscHtrInstallSYN"
        Me.UscHtrInstallSYN.Size = New System.Drawing.Size(1272, 577)
        Me.UscHtrInstallSYN.TabIndex = 0
        '
        'TbpQuickViewSAW
        '
        Me.TbpQuickViewSAW.BackColor = System.Drawing.Color.Black
        Me.TbpQuickViewSAW.Controls.Add(Me.UscHtrQuickViewSAW)
        Me.TbpQuickViewSAW.Location = New System.Drawing.Point(4, 5)
        Me.TbpQuickViewSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpQuickViewSAW.Name = "TbpQuickViewSAW"
        Me.TbpQuickViewSAW.Size = New System.Drawing.Size(1272, 577)
        Me.TbpQuickViewSAW.TabIndex = 3
        '
        'UscHtrQuickViewSAW
        '
        Me.UscHtrQuickViewSAW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscHtrQuickViewSAW.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscHtrQuickViewSAW.Location = New System.Drawing.Point(0, 0)
        Me.UscHtrQuickViewSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.UscHtrQuickViewSAW.Name = "UscHtrQuickViewSAW"
        Me.UscHtrQuickViewSAW.Size = New System.Drawing.Size(1272, 577)
        Me.UscHtrQuickViewSAW.TabIndex = 0
        '
        'TbpQuickViewPDD
        '
        Me.TbpQuickViewPDD.BackColor = System.Drawing.Color.Black
        Me.TbpQuickViewPDD.Controls.Add(Me.UscHtrQuickViewPDD)
        Me.TbpQuickViewPDD.Location = New System.Drawing.Point(4, 5)
        Me.TbpQuickViewPDD.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpQuickViewPDD.Name = "TbpQuickViewPDD"
        Me.TbpQuickViewPDD.Size = New System.Drawing.Size(1272, 577)
        Me.TbpQuickViewPDD.TabIndex = 8
        '
        'UscHtrQuickViewPDD
        '
        Me.UscHtrQuickViewPDD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscHtrQuickViewPDD.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscHtrQuickViewPDD.Location = New System.Drawing.Point(0, 0)
        Me.UscHtrQuickViewPDD.Margin = New System.Windows.Forms.Padding(0)
        Me.UscHtrQuickViewPDD.Name = "UscHtrQuickViewPDD"
        Me.UscHtrQuickViewPDD.Size = New System.Drawing.Size(1272, 577)
        Me.UscHtrQuickViewPDD.TabIndex = 0
        '
        'TbpHome
        '
        Me.TbpHome.BackColor = System.Drawing.Color.Black
        Me.TbpHome.Controls.Add(Me.UscHtrDiscover)
        Me.TbpHome.Location = New System.Drawing.Point(4, 5)
        Me.TbpHome.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpHome.Name = "TbpHome"
        Me.TbpHome.Size = New System.Drawing.Size(1272, 577)
        Me.TbpHome.TabIndex = 0
        '
        'UscHtrDiscover
        '
        Me.UscHtrDiscover.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UscHtrDiscover.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscHtrDiscover.Location = New System.Drawing.Point(0, 0)
        Me.UscHtrDiscover.Margin = New System.Windows.Forms.Padding(0)
        Me.UscHtrDiscover.Name = "UscHtrDiscover"
        Me.UscHtrDiscover.Size = New System.Drawing.Size(1272, 577)
        Me.UscHtrDiscover.TabIndex = 0
        '
        'MainContent
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.TbcGeneral)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "MainContent"
        Me.Size = New System.Drawing.Size(1280, 586)
        Me.TbcGeneral.ResumeLayout(False)
        Me.TbpConfHTR.ResumeLayout(False)
        Me.TbpConfSAW.ResumeLayout(False)
        Me.TbpConfPDD.ResumeLayout(False)
        Me.TbpInstallSAW.ResumeLayout(False)
        Me.TbpInstallPDD.ResumeLayout(False)
        Me.TbpInstallSyn.ResumeLayout(False)
        Me.TbpQuickViewSAW.ResumeLayout(False)
        Me.TbpQuickViewPDD.ResumeLayout(False)
        Me.TbpHome.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents TbcGeneral As System.Windows.Forms.TabControl
    Protected Friend WithEvents TbpHome As System.Windows.Forms.TabPage
    Protected Friend WithEvents UscHtrDiscover As HTRDisc
    Protected Friend WithEvents TbpConfHTR As System.Windows.Forms.TabPage
    Protected Friend WithEvents TbpInstallSAW As System.Windows.Forms.TabPage
    Protected Friend WithEvents UscHtrInstallSAW As HTRInstSAW
    Protected Friend WithEvents TbpQuickViewSAW As System.Windows.Forms.TabPage
    Protected Friend WithEvents UscHtrQuickViewSAW As HTRQuickViewSAW
    Protected Friend WithEvents TbpInstallPDD As System.Windows.Forms.TabPage
    Protected Friend WithEvents UscHtrInstallPDD As HTRInstPDD
    Friend WithEvents UscConfigHTR As GUIComponents.PageConfigHTR
    Protected Friend WithEvents TbpConfSAW As System.Windows.Forms.TabPage
    Protected Friend WithEvents TbpConfPDD As System.Windows.Forms.TabPage
    Friend WithEvents UscConfigSAW As GUIComponents.PageConfigSAW
    Friend WithEvents UscConfigPDD As GUIComponents.PageConfigPDD
    Protected Friend WithEvents TbpQuickViewPDD As System.Windows.Forms.TabPage
    Friend WithEvents UscHtrQuickViewPDD As GUIComponents.HTRQuickViewPDD
    Friend WithEvents UscHtrInstallSYN As GUIComponents.HTRSynt
    Protected Friend WithEvents TbpInstallSyn As System.Windows.Forms.TabPage

End Class
