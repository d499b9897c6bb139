Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PageConfigPDD
    Inherits PageConfigBase

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Rdb60Hz = New System.Windows.Forms.RadioButton()
        Me.Rdb50Hz = New System.Windows.Forms.RadioButton()
        Me.LblProbeAnt2EPPC = New System.Windows.Forms.Label()
        Me.LblProbeAnt2Ratio = New System.Windows.Forms.Label()
        Me.LblProbeAnt3EPPC = New System.Windows.Forms.Label()
        Me.LblProbeAnt3Ratio = New System.Windows.Forms.Label()
        Me.ChbProbeAnt1 = New System.Windows.Forms.CheckBox()
        Me.BscAnt1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblProbeAnt1EPPC = New System.Windows.Forms.Label()
        Me.LblProbeAnt1Ratio = New System.Windows.Forms.Label()
        Me.ChbProbeAnt2 = New System.Windows.Forms.CheckBox()
        Me.BscAnt2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChbProbeAnt3 = New System.Windows.Forms.CheckBox()
        Me.BscAnt3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChkFiltering = New System.Windows.Forms.CheckBox()
        Me.LblMainsVoltageFrequency = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BscAnt1Alarms = New System.Windows.Forms.BindingSource(Me.components)
        Me.DgvAnt1Alarms = New System.Windows.Forms.DataGridView()
        Me.BscAnt2Alarms = New System.Windows.Forms.BindingSource(Me.components)
        Me.DgvAnt2Alarms = New System.Windows.Forms.DataGridView()
        Me.DgvAnt3Alarms = New System.Windows.Forms.DataGridView()
        Me.BscAnt3Alarms = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnSettings = New System.Windows.Forms.Button()
        Me.ColAnt1RelayEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColAnt1Warn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt1Alert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt1Dur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt2RelayEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColAnt2Warn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt2Alert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt2Dur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt3RelayEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColAnt3Warn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt3Alert = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAnt3Dur = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt1Alarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAnt1Alarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt2Alarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAnt2Alarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAnt3Alarms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt3Alarms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Rdb60Hz
        '
        Me.Rdb60Hz.AutoSize = True
        Me.Rdb60Hz.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Rdb60Hz.Location = New System.Drawing.Point(991, 98)
        Me.Rdb60Hz.Margin = New System.Windows.Forms.Padding(0)
        Me.Rdb60Hz.Name = "Rdb60Hz"
        Me.Rdb60Hz.Size = New System.Drawing.Size(56, 21)
        Me.Rdb60Hz.TabIndex = 17
        Me.Rdb60Hz.Text = "60 Hz"
        Me.Rdb60Hz.UseVisualStyleBackColor = False
        '
        'Rdb50Hz
        '
        Me.Rdb50Hz.AutoSize = True
        Me.Rdb50Hz.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Rdb50Hz.Checked = True
        Me.Rdb50Hz.Location = New System.Drawing.Point(991, 77)
        Me.Rdb50Hz.Margin = New System.Windows.Forms.Padding(0)
        Me.Rdb50Hz.Name = "Rdb50Hz"
        Me.Rdb50Hz.Size = New System.Drawing.Size(56, 21)
        Me.Rdb50Hz.TabIndex = 16
        Me.Rdb50Hz.TabStop = True
        Me.Rdb50Hz.Text = "50 Hz"
        Me.Rdb50Hz.UseVisualStyleBackColor = False
        '
        'LblProbeAnt2EPPC
        '
        Me.LblProbeAnt2EPPC.AutoSize = True
        Me.LblProbeAnt2EPPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2EPPC.Location = New System.Drawing.Point(353, 328)
        Me.LblProbeAnt2EPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2EPPC.Name = "LblProbeAnt2EPPC"
        Me.LblProbeAnt2EPPC.Size = New System.Drawing.Size(122, 17)
        Me.LblProbeAnt2EPPC.TabIndex = 5
        Me.LblProbeAnt2EPPC.Text = "EPPC (peaks/cycle)"
        Me.LblProbeAnt2EPPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt2Ratio
        '
        Me.LblProbeAnt2Ratio.AutoSize = True
        Me.LblProbeAnt2Ratio.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2Ratio.Location = New System.Drawing.Point(353, 307)
        Me.LblProbeAnt2Ratio.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2Ratio.Name = "LblProbeAnt2Ratio"
        Me.LblProbeAnt2Ratio.Size = New System.Drawing.Size(66, 17)
        Me.LblProbeAnt2Ratio.TabIndex = 4
        Me.LblProbeAnt2Ratio.Text = "Ratio (dB)"
        Me.LblProbeAnt2Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt3EPPC
        '
        Me.LblProbeAnt3EPPC.AutoSize = True
        Me.LblProbeAnt3EPPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3EPPC.Location = New System.Drawing.Point(353, 508)
        Me.LblProbeAnt3EPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3EPPC.Name = "LblProbeAnt3EPPC"
        Me.LblProbeAnt3EPPC.Size = New System.Drawing.Size(122, 17)
        Me.LblProbeAnt3EPPC.TabIndex = 8
        Me.LblProbeAnt3EPPC.Text = "EPPC (peaks/cycle)"
        Me.LblProbeAnt3EPPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt3Ratio
        '
        Me.LblProbeAnt3Ratio.AutoSize = True
        Me.LblProbeAnt3Ratio.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3Ratio.Location = New System.Drawing.Point(353, 487)
        Me.LblProbeAnt3Ratio.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3Ratio.Name = "LblProbeAnt3Ratio"
        Me.LblProbeAnt3Ratio.Size = New System.Drawing.Size(66, 17)
        Me.LblProbeAnt3Ratio.TabIndex = 7
        Me.LblProbeAnt3Ratio.Text = "Ratio (dB)"
        Me.LblProbeAnt3Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChbProbeAnt1
        '
        Me.ChbProbeAnt1.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChbProbeAnt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChbProbeAnt1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BscAnt1, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChbProbeAnt1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.ChbProbeAnt1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChbProbeAnt1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ChbProbeAnt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChbProbeAnt1.Location = New System.Drawing.Point(30, 30)
        Me.ChbProbeAnt1.Margin = New System.Windows.Forms.Padding(30)
        Me.ChbProbeAnt1.Name = "ChbProbeAnt1"
        Me.ChbProbeAnt1.Padding = New System.Windows.Forms.Padding(20)
        Me.ChbProbeAnt1.Size = New System.Drawing.Size(600, 160)
        Me.ChbProbeAnt1.TabIndex = 10
        Me.ChbProbeAnt1.Text = "PROBE ANTENNA 1A && 1B OFF"
        Me.ChbProbeAnt1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChbProbeAnt1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ChbProbeAnt1.UseVisualStyleBackColor = False
        '
        'BscAnt1
        '
        Me.BscAnt1.DataMember = "PDD_PROBE"
        Me.BscAnt1.DataSource = Me.DtsGUI
        Me.BscAnt1.Filter = "ID=1 and SN_HTR=0"
        '
        'LblProbeAnt1EPPC
        '
        Me.LblProbeAnt1EPPC.AutoSize = True
        Me.LblProbeAnt1EPPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1EPPC.Location = New System.Drawing.Point(353, 148)
        Me.LblProbeAnt1EPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1EPPC.Name = "LblProbeAnt1EPPC"
        Me.LblProbeAnt1EPPC.Size = New System.Drawing.Size(122, 17)
        Me.LblProbeAnt1EPPC.TabIndex = 2
        Me.LblProbeAnt1EPPC.Text = "EPPC (peaks/cycle)"
        Me.LblProbeAnt1EPPC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt1Ratio
        '
        Me.LblProbeAnt1Ratio.AutoSize = True
        Me.LblProbeAnt1Ratio.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1Ratio.Location = New System.Drawing.Point(353, 127)
        Me.LblProbeAnt1Ratio.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1Ratio.Name = "LblProbeAnt1Ratio"
        Me.LblProbeAnt1Ratio.Size = New System.Drawing.Size(66, 17)
        Me.LblProbeAnt1Ratio.TabIndex = 1
        Me.LblProbeAnt1Ratio.Text = "Ratio (dB)"
        Me.LblProbeAnt1Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChbProbeAnt2
        '
        Me.ChbProbeAnt2.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChbProbeAnt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChbProbeAnt2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BscAnt2, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChbProbeAnt2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.ChbProbeAnt2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChbProbeAnt2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ChbProbeAnt2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChbProbeAnt2.Location = New System.Drawing.Point(30, 210)
        Me.ChbProbeAnt2.Margin = New System.Windows.Forms.Padding(30)
        Me.ChbProbeAnt2.Name = "ChbProbeAnt2"
        Me.ChbProbeAnt2.Padding = New System.Windows.Forms.Padding(20)
        Me.ChbProbeAnt2.Size = New System.Drawing.Size(600, 160)
        Me.ChbProbeAnt2.TabIndex = 12
        Me.ChbProbeAnt2.Text = "PROBE ANTENNA 2A && 2B OFF"
        Me.ChbProbeAnt2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChbProbeAnt2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ChbProbeAnt2.UseVisualStyleBackColor = False
        '
        'BscAnt2
        '
        Me.BscAnt2.DataMember = "PDD_PROBE"
        Me.BscAnt2.DataSource = Me.DtsGUI
        Me.BscAnt2.Filter = "ID=2 and SN_HTR=0"
        '
        'ChbProbeAnt3
        '
        Me.ChbProbeAnt3.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChbProbeAnt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChbProbeAnt3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BscAnt3, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ChbProbeAnt3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.ChbProbeAnt3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChbProbeAnt3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChbProbeAnt3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ChbProbeAnt3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChbProbeAnt3.Location = New System.Drawing.Point(30, 390)
        Me.ChbProbeAnt3.Margin = New System.Windows.Forms.Padding(30)
        Me.ChbProbeAnt3.Name = "ChbProbeAnt3"
        Me.ChbProbeAnt3.Padding = New System.Windows.Forms.Padding(20)
        Me.ChbProbeAnt3.Size = New System.Drawing.Size(600, 160)
        Me.ChbProbeAnt3.TabIndex = 14
        Me.ChbProbeAnt3.Text = "PROBE ANTENNA 3A && 3B OFF"
        Me.ChbProbeAnt3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChbProbeAnt3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ChbProbeAnt3.UseVisualStyleBackColor = False
        '
        'BscAnt3
        '
        Me.BscAnt3.DataMember = "PDD_PROBE"
        Me.BscAnt3.DataSource = Me.DtsGUI
        Me.BscAnt3.Filter = "ID=3 and SN_HTR=0"
        '
        'ChkFiltering
        '
        Me.ChkFiltering.AutoSize = True
        Me.ChkFiltering.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkFiltering.Checked = True
        Me.ChkFiltering.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFiltering.Location = New System.Drawing.Point(991, 145)
        Me.ChkFiltering.Name = "ChkFiltering"
        Me.ChkFiltering.Size = New System.Drawing.Size(115, 21)
        Me.ChkFiltering.TabIndex = 18
        Me.ChkFiltering.Text = "Enable filtering"
        Me.ChkFiltering.UseVisualStyleBackColor = False
        '
        'LblMainsVoltageFrequency
        '
        Me.LblMainsVoltageFrequency.AutoSize = True
        Me.LblMainsVoltageFrequency.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblMainsVoltageFrequency.Location = New System.Drawing.Point(988, 55)
        Me.LblMainsVoltageFrequency.Margin = New System.Windows.Forms.Padding(0)
        Me.LblMainsVoltageFrequency.Name = "LblMainsVoltageFrequency"
        Me.LblMainsVoltageFrequency.Size = New System.Drawing.Size(156, 17)
        Me.LblMainsVoltageFrequency.TabIndex = 15
        Me.LblMainsVoltageFrequency.Text = "Mains voltage frequency"
        Me.LblMainsVoltageFrequency.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnCancel.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BtnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCancel.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnCancel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.BtnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCancel.Location = New System.Drawing.Point(934, 518)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(30)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(128, 32)
        Me.BtnCancel.TabIndex = 20
        Me.BtnCancel.Text = "CANCEL"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnSave.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BtnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSave.ForeColor = System.Drawing.SystemColors.Highlight
        Me.BtnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSave.Location = New System.Drawing.Point(1122, 518)
        Me.BtnSave.Margin = New System.Windows.Forms.Padding(30)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(128, 32)
        Me.BtnSave.TabIndex = 19
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BscAnt1Alarms
        '
        Me.BscAnt1Alarms.DataMember = "GROUP_PARAM"
        Me.BscAnt1Alarms.DataSource = Me.DtsGUI
        Me.BscAnt1Alarms.Filter = "ID=0"
        '
        'DgvAnt1Alarms
        '
        Me.DgvAnt1Alarms.AllowUserToAddRows = False
        Me.DgvAnt1Alarms.AllowUserToDeleteRows = False
        Me.DgvAnt1Alarms.AllowUserToResizeColumns = False
        Me.DgvAnt1Alarms.AllowUserToResizeRows = False
        Me.DgvAnt1Alarms.AutoGenerateColumns = False
        Me.DgvAnt1Alarms.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt1Alarms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvAnt1Alarms.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvAnt1Alarms.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvAnt1Alarms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt1Alarms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvAnt1Alarms.ColumnHeadersHeight = 24
        Me.DgvAnt1Alarms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvAnt1Alarms.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColAnt1RelayEnabled, Me.ColAnt1Warn, Me.ColAnt1Alert, Me.ColAnt1Dur})
        Me.DgvAnt1Alarms.DataSource = Me.BscAnt1Alarms
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt1Alarms.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvAnt1Alarms.EnableHeadersVisualStyles = False
        Me.DgvAnt1Alarms.GridColor = System.Drawing.Color.White
        Me.DgvAnt1Alarms.Location = New System.Drawing.Point(94, 97)
        Me.DgvAnt1Alarms.Name = "DgvAnt1Alarms"
        Me.DgvAnt1Alarms.RowHeadersVisible = False
        Me.DgvAnt1Alarms.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt1Alarms.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvAnt1Alarms.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt1Alarms.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvAnt1Alarms.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvAnt1Alarms.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt1Alarms.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DgvAnt1Alarms.RowTemplate.Height = 20
        Me.DgvAnt1Alarms.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAnt1Alarms.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvAnt1Alarms.ShowEditingIcon = False
        Me.DgvAnt1Alarms.Size = New System.Drawing.Size(246, 72)
        Me.DgvAnt1Alarms.TabIndex = 0
        '
        'BscAnt2Alarms
        '
        Me.BscAnt2Alarms.DataMember = "GROUP_PARAM"
        Me.BscAnt2Alarms.DataSource = Me.DtsGUI
        Me.BscAnt2Alarms.Filter = "ID=0"
        '
        'DgvAnt2Alarms
        '
        Me.DgvAnt2Alarms.AllowUserToAddRows = False
        Me.DgvAnt2Alarms.AllowUserToDeleteRows = False
        Me.DgvAnt2Alarms.AllowUserToResizeColumns = False
        Me.DgvAnt2Alarms.AllowUserToResizeRows = False
        Me.DgvAnt2Alarms.AutoGenerateColumns = False
        Me.DgvAnt2Alarms.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt2Alarms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvAnt2Alarms.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvAnt2Alarms.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvAnt2Alarms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt2Alarms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvAnt2Alarms.ColumnHeadersHeight = 24
        Me.DgvAnt2Alarms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvAnt2Alarms.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColAnt2RelayEnabled, Me.ColAnt2Warn, Me.ColAnt2Alert, Me.ColAnt2Dur})
        Me.DgvAnt2Alarms.DataSource = Me.BscAnt2Alarms
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt2Alarms.DefaultCellStyle = DataGridViewCellStyle5
        Me.DgvAnt2Alarms.EnableHeadersVisualStyles = False
        Me.DgvAnt2Alarms.GridColor = System.Drawing.Color.White
        Me.DgvAnt2Alarms.Location = New System.Drawing.Point(94, 277)
        Me.DgvAnt2Alarms.Name = "DgvAnt2Alarms"
        Me.DgvAnt2Alarms.RowHeadersVisible = False
        Me.DgvAnt2Alarms.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt2Alarms.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvAnt2Alarms.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt2Alarms.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvAnt2Alarms.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvAnt2Alarms.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt2Alarms.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DgvAnt2Alarms.RowTemplate.Height = 20
        Me.DgvAnt2Alarms.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAnt2Alarms.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvAnt2Alarms.ShowEditingIcon = False
        Me.DgvAnt2Alarms.Size = New System.Drawing.Size(246, 72)
        Me.DgvAnt2Alarms.TabIndex = 3
        '
        'DgvAnt3Alarms
        '
        Me.DgvAnt3Alarms.AllowUserToAddRows = False
        Me.DgvAnt3Alarms.AllowUserToDeleteRows = False
        Me.DgvAnt3Alarms.AllowUserToResizeColumns = False
        Me.DgvAnt3Alarms.AllowUserToResizeRows = False
        Me.DgvAnt3Alarms.AutoGenerateColumns = False
        Me.DgvAnt3Alarms.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt3Alarms.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvAnt3Alarms.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvAnt3Alarms.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvAnt3Alarms.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt3Alarms.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DgvAnt3Alarms.ColumnHeadersHeight = 24
        Me.DgvAnt3Alarms.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvAnt3Alarms.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColAnt3RelayEnabled, Me.ColAnt3Warn, Me.ColAnt3Alert, Me.ColAnt3Dur})
        Me.DgvAnt3Alarms.DataSource = Me.BscAnt3Alarms
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt3Alarms.DefaultCellStyle = DataGridViewCellStyle8
        Me.DgvAnt3Alarms.EnableHeadersVisualStyles = False
        Me.DgvAnt3Alarms.GridColor = System.Drawing.Color.White
        Me.DgvAnt3Alarms.Location = New System.Drawing.Point(94, 457)
        Me.DgvAnt3Alarms.Name = "DgvAnt3Alarms"
        Me.DgvAnt3Alarms.RowHeadersVisible = False
        Me.DgvAnt3Alarms.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAnt3Alarms.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DgvAnt3Alarms.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt3Alarms.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvAnt3Alarms.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvAnt3Alarms.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAnt3Alarms.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DgvAnt3Alarms.RowTemplate.Height = 20
        Me.DgvAnt3Alarms.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAnt3Alarms.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvAnt3Alarms.ShowEditingIcon = False
        Me.DgvAnt3Alarms.Size = New System.Drawing.Size(246, 72)
        Me.DgvAnt3Alarms.TabIndex = 6
        '
        'BscAnt3Alarms
        '
        Me.BscAnt3Alarms.DataMember = "GROUP_PARAM"
        Me.BscAnt3Alarms.DataSource = Me.DtsGUI
        Me.BscAnt3Alarms.Filter = "ID=0"
        '
        'BtnSettings
        '
        Me.BtnSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnSettings.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnSettings.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSettings.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSettings.Location = New System.Drawing.Point(934, 30)
        Me.BtnSettings.Margin = New System.Windows.Forms.Padding(30)
        Me.BtnSettings.Name = "BtnSettings"
        Me.BtnSettings.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnSettings.Size = New System.Drawing.Size(316, 160)
        Me.BtnSettings.TabIndex = 160
        Me.BtnSettings.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnSettings.UseVisualStyleBackColor = False
        '
        'ColAnt1RelayEnabled
        '
        Me.ColAnt1RelayEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt1RelayEnabled.DataPropertyName = "RelayEnabled"
        Me.ColAnt1RelayEnabled.FalseValue = "False"
        Me.ColAnt1RelayEnabled.HeaderText = "R."
        Me.ColAnt1RelayEnabled.MinimumWidth = 20
        Me.ColAnt1RelayEnabled.Name = "ColAnt1RelayEnabled"
        Me.ColAnt1RelayEnabled.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt1RelayEnabled.ToolTipText = "Relay activation"
        Me.ColAnt1RelayEnabled.TrueValue = "True"
        Me.ColAnt1RelayEnabled.Width = 20
        '
        'ColAnt1Warn
        '
        Me.ColAnt1Warn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt1Warn.DataPropertyName = "Warn"
        DataGridViewCellStyle10.Format = "N1"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.ColAnt1Warn.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColAnt1Warn.HeaderText = "Warning"
        Me.ColAnt1Warn.MaxInputLength = 3
        Me.ColAnt1Warn.MinimumWidth = 73
        Me.ColAnt1Warn.Name = "ColAnt1Warn"
        Me.ColAnt1Warn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt1Warn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt1Warn.ToolTipText = "Warning value"
        Me.ColAnt1Warn.Width = 73
        '
        'ColAnt1Alert
        '
        Me.ColAnt1Alert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt1Alert.DataPropertyName = "Alert"
        DataGridViewCellStyle11.Format = "N1"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.ColAnt1Alert.DefaultCellStyle = DataGridViewCellStyle11
        Me.ColAnt1Alert.HeaderText = "Alarm"
        Me.ColAnt1Alert.MaxInputLength = 3
        Me.ColAnt1Alert.MinimumWidth = 73
        Me.ColAnt1Alert.Name = "ColAnt1Alert"
        Me.ColAnt1Alert.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt1Alert.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt1Alert.ToolTipText = "Alarm value"
        Me.ColAnt1Alert.Width = 73
        '
        'ColAnt1Dur
        '
        Me.ColAnt1Dur.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt1Dur.DataPropertyName = "Dur"
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = "0"
        Me.ColAnt1Dur.DefaultCellStyle = DataGridViewCellStyle12
        Me.ColAnt1Dur.HeaderText = "Dur. (min)"
        Me.ColAnt1Dur.MaxInputLength = 3
        Me.ColAnt1Dur.MinimumWidth = 80
        Me.ColAnt1Dur.Name = "ColAnt1Dur"
        Me.ColAnt1Dur.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt1Dur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt1Dur.ToolTipText = "Duration in minutes before triggering the alarm (0 = alarm disabled)"
        Me.ColAnt1Dur.Width = 80
        '
        'ColAnt2RelayEnabled
        '
        Me.ColAnt2RelayEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt2RelayEnabled.DataPropertyName = "RelayEnabled"
        Me.ColAnt2RelayEnabled.FalseValue = "False"
        Me.ColAnt2RelayEnabled.HeaderText = "R."
        Me.ColAnt2RelayEnabled.MinimumWidth = 20
        Me.ColAnt2RelayEnabled.Name = "ColAnt2RelayEnabled"
        Me.ColAnt2RelayEnabled.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt2RelayEnabled.ToolTipText = "Relay activation"
        Me.ColAnt2RelayEnabled.TrueValue = "True"
        Me.ColAnt2RelayEnabled.Width = 20
        '
        'ColAnt2Warn
        '
        Me.ColAnt2Warn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt2Warn.DataPropertyName = "Warn"
        DataGridViewCellStyle13.Format = "N1"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.ColAnt2Warn.DefaultCellStyle = DataGridViewCellStyle13
        Me.ColAnt2Warn.HeaderText = "Warning"
        Me.ColAnt2Warn.MaxInputLength = 3
        Me.ColAnt2Warn.MinimumWidth = 73
        Me.ColAnt2Warn.Name = "ColAnt2Warn"
        Me.ColAnt2Warn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt2Warn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt2Warn.ToolTipText = "Warning value"
        Me.ColAnt2Warn.Width = 73
        '
        'ColAnt2Alert
        '
        Me.ColAnt2Alert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt2Alert.DataPropertyName = "Alert"
        DataGridViewCellStyle14.Format = "N1"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.ColAnt2Alert.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColAnt2Alert.HeaderText = "Alarm"
        Me.ColAnt2Alert.MaxInputLength = 3
        Me.ColAnt2Alert.MinimumWidth = 73
        Me.ColAnt2Alert.Name = "ColAnt2Alert"
        Me.ColAnt2Alert.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt2Alert.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt2Alert.ToolTipText = "Alarm value"
        Me.ColAnt2Alert.Width = 73
        '
        'ColAnt2Dur
        '
        Me.ColAnt2Dur.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt2Dur.DataPropertyName = "Dur"
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = "0"
        Me.ColAnt2Dur.DefaultCellStyle = DataGridViewCellStyle15
        Me.ColAnt2Dur.HeaderText = "Dur. (min)"
        Me.ColAnt2Dur.MaxInputLength = 3
        Me.ColAnt2Dur.MinimumWidth = 80
        Me.ColAnt2Dur.Name = "ColAnt2Dur"
        Me.ColAnt2Dur.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt2Dur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt2Dur.ToolTipText = "Duration in minutes before triggering the alarm (0 = alarm disabled)"
        Me.ColAnt2Dur.Width = 80
        '
        'ColAnt3RelayEnabled
        '
        Me.ColAnt3RelayEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt3RelayEnabled.DataPropertyName = "RelayEnabled"
        Me.ColAnt3RelayEnabled.FalseValue = "False"
        Me.ColAnt3RelayEnabled.HeaderText = "R."
        Me.ColAnt3RelayEnabled.MinimumWidth = 20
        Me.ColAnt3RelayEnabled.Name = "ColAnt3RelayEnabled"
        Me.ColAnt3RelayEnabled.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt3RelayEnabled.ToolTipText = "Relay activation"
        Me.ColAnt3RelayEnabled.TrueValue = "True"
        Me.ColAnt3RelayEnabled.Width = 20
        '
        'ColAnt3Warn
        '
        Me.ColAnt3Warn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt3Warn.DataPropertyName = "Warn"
        DataGridViewCellStyle16.Format = "N1"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.ColAnt3Warn.DefaultCellStyle = DataGridViewCellStyle16
        Me.ColAnt3Warn.HeaderText = "Warning"
        Me.ColAnt3Warn.MaxInputLength = 3
        Me.ColAnt3Warn.MinimumWidth = 73
        Me.ColAnt3Warn.Name = "ColAnt3Warn"
        Me.ColAnt3Warn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt3Warn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt3Warn.ToolTipText = "Warning value"
        Me.ColAnt3Warn.Width = 73
        '
        'ColAnt3Alert
        '
        Me.ColAnt3Alert.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt3Alert.DataPropertyName = "Alert"
        DataGridViewCellStyle17.Format = "N1"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.ColAnt3Alert.DefaultCellStyle = DataGridViewCellStyle17
        Me.ColAnt3Alert.HeaderText = "Alarm"
        Me.ColAnt3Alert.MaxInputLength = 3
        Me.ColAnt3Alert.MinimumWidth = 73
        Me.ColAnt3Alert.Name = "ColAnt3Alert"
        Me.ColAnt3Alert.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt3Alert.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt3Alert.ToolTipText = "Alarm value"
        Me.ColAnt3Alert.Width = 73
        '
        'ColAnt3Dur
        '
        Me.ColAnt3Dur.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAnt3Dur.DataPropertyName = "Dur"
        DataGridViewCellStyle18.Format = "N0"
        DataGridViewCellStyle18.NullValue = "0"
        Me.ColAnt3Dur.DefaultCellStyle = DataGridViewCellStyle18
        Me.ColAnt3Dur.HeaderText = "Dur. (min)"
        Me.ColAnt3Dur.MaxInputLength = 3
        Me.ColAnt3Dur.MinimumWidth = 80
        Me.ColAnt3Dur.Name = "ColAnt3Dur"
        Me.ColAnt3Dur.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAnt3Dur.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAnt3Dur.ToolTipText = "Duration in minutes before triggering the alarm (0 = alarm disabled)"
        Me.ColAnt3Dur.Width = 80
        '
        'PageConfigPDD
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.DgvAnt3Alarms)
        Me.Controls.Add(Me.DgvAnt2Alarms)
        Me.Controls.Add(Me.DgvAnt1Alarms)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.LblMainsVoltageFrequency)
        Me.Controls.Add(Me.ChkFiltering)
        Me.Controls.Add(Me.LblProbeAnt1EPPC)
        Me.Controls.Add(Me.LblProbeAnt1Ratio)
        Me.Controls.Add(Me.ChbProbeAnt1)
        Me.Controls.Add(Me.Rdb60Hz)
        Me.Controls.Add(Me.Rdb50Hz)
        Me.Controls.Add(Me.LblProbeAnt3EPPC)
        Me.Controls.Add(Me.LblProbeAnt3Ratio)
        Me.Controls.Add(Me.LblProbeAnt2EPPC)
        Me.Controls.Add(Me.LblProbeAnt2Ratio)
        Me.Controls.Add(Me.ChbProbeAnt3)
        Me.Controls.Add(Me.ChbProbeAnt2)
        Me.Controls.Add(Me.BtnSettings)
        Me.Name = "PageConfigPDD"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt1Alarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAnt1Alarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt2Alarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAnt2Alarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAnt3Alarms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt3Alarms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected Friend WithEvents Rdb60Hz As RadioButton
    Protected Friend WithEvents Rdb50Hz As RadioButton
    Protected Friend WithEvents LblProbeAnt2EPPC As Label
    Protected Friend WithEvents LblProbeAnt2Ratio As Label
    Protected Friend WithEvents LblProbeAnt3EPPC As Label
    Protected Friend WithEvents LblProbeAnt3Ratio As Label
    Protected Friend WithEvents ChbProbeAnt1 As CheckBox
    Protected Friend WithEvents LblProbeAnt1EPPC As Label
    Protected Friend WithEvents LblProbeAnt1Ratio As Label
    Protected Friend WithEvents ChbProbeAnt2 As CheckBox
    Protected Friend WithEvents ChbProbeAnt3 As CheckBox
    Friend WithEvents ChkFiltering As CheckBox
    Protected Friend WithEvents LblMainsVoltageFrequency As Label
    Protected Friend WithEvents BtnCancel As Button
    Protected Friend WithEvents BtnSave As Button
    Protected Friend WithEvents BscAnt1 As BindingSource
    Protected Friend WithEvents BscAnt2 As BindingSource
    Protected Friend WithEvents BscAnt3 As BindingSource
    Protected Friend WithEvents BscAnt1Alarms As BindingSource
    Friend WithEvents DgvAnt1Alarms As DataGridView
    Protected Friend WithEvents BscAnt2Alarms As BindingSource
    Friend WithEvents DgvAnt2Alarms As DataGridView
    Friend WithEvents DgvAnt3Alarms As DataGridView
    Protected Friend WithEvents BscAnt3Alarms As BindingSource
    Protected Friend WithEvents BtnSettings As Button
    Friend WithEvents ColAnt1RelayEnabled As DataGridViewCheckBoxColumn
    Friend WithEvents ColAnt1Warn As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt1Alert As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt1Dur As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt2RelayEnabled As DataGridViewCheckBoxColumn
    Friend WithEvents ColAnt2Warn As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt2Alert As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt2Dur As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt3RelayEnabled As DataGridViewCheckBoxColumn
    Friend WithEvents ColAnt3Warn As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt3Alert As DataGridViewTextBoxColumn
    Friend WithEvents ColAnt3Dur As DataGridViewTextBoxColumn
End Class
