<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTRInstSAW
    Inherits GUIComponents.HTRBasePage

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TbpDiagnostic = New System.Windows.Forms.TabPage()
        Me.PcbStatusLed = New System.Windows.Forms.PictureBox()
        Me.BscSAW = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChkUseLocalTemp = New System.Windows.Forms.CheckBox()
        Me.LblCommitSensor = New System.Windows.Forms.Label()
        Me.LblRecWorkPointVal = New System.Windows.Forms.Label()
        Me.LblSSensorComm = New System.Windows.Forms.Label()
        Me.BtnSaveWorkPoint = New System.Windows.Forms.Button()
        Me.NudLocTempSensor = New System.Windows.Forms.NumericUpDown()
        Me.LblLocTempSensor = New System.Windows.Forms.Label()
        Me.CboPhase = New System.Windows.Forms.ComboBox()
        Me.BscPhases = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblRecWorkPoint = New System.Windows.Forms.Label()
        Me.LblSelWorkPoint = New System.Windows.Forms.Label()
        Me.LklBackSensorsList = New System.Windows.Forms.LinkLabel()
        Me.ChtWorkPoint = New GUIComponents.WorkPtsCharts()
        Me.LklSaveGraphs = New System.Windows.Forms.LinkLabel()
        Me.LklSaveLog = New System.Windows.Forms.LinkLabel()
        Me.ChkShowHist = New System.Windows.Forms.CheckBox()
        Me.SAWDiag = New GUIComponents.WorkPtsMeasHist()
        Me.ChkOnlyFoundWorkPoints = New System.Windows.Forms.CheckBox()
        Me.BtnPerfMeas = New System.Windows.Forms.Button()
        Me.BtnSettings = New System.Windows.Forms.Button()
        Me.TbcInstallSAW = New System.Windows.Forms.TabControl()
        Me.TbpSAW = New System.Windows.Forms.TabPage()
        Me.FlpWarnings = New System.Windows.Forms.FlowLayoutPanel()
        Me.LblCloseDoors = New System.Windows.Forms.Label()
        Me.PbxCloseDoorsImage = New System.Windows.Forms.PictureBox()
        Me.LblCBServiceMode = New System.Windows.Forms.Label()
        Me.LblLocalTemp = New System.Windows.Forms.Label()
        Me.NudLocTemp = New System.Windows.Forms.NumericUpDown()
        Me.LblSensorsInstall = New System.Windows.Forms.Label()
        Me.DgvSensors = New System.Windows.Forms.DataGridView()
        Me.BscAnt = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscSawType = New System.Windows.Forms.BindingSource(Me.components)
        Me.SfdEdit = New System.Windows.Forms.SaveFileDialog()
        Me.ColIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSAntPair = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColComStatus = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.SNHTRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SNSAWDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AntPairDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ConfiguredDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SAWNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhaseCodeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhaseOverrideDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhaseCommitDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhaseOffsetDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CommissionedDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ForcedPhaseDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Rsn0f0DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rsn0CTF1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rsn0CTF2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rsn1f0DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rsn1CTF1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rsn1CTF2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OffsetTempDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MeasTempDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiagTempDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiagResultDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FastAlgoDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DateLastPubDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiagImageDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiagRefreshImageDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhaseChosenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhaseDegreeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PhaseToSetDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ModbusAddressDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CommitStatusDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbpDiagnostic.SuspendLayout()
        CType(Me.PcbStatusLed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLocTempSensor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscPhases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TbcInstallSAW.SuspendLayout()
        Me.TbpSAW.SuspendLayout()
        Me.FlpWarnings.SuspendLayout()
        CType(Me.PbxCloseDoorsImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NudLocTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvSensors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TbpDiagnostic
        '
        Me.TbpDiagnostic.BackColor = System.Drawing.Color.Black
        Me.TbpDiagnostic.Controls.Add(Me.PcbStatusLed)
        Me.TbpDiagnostic.Controls.Add(Me.ChkUseLocalTemp)
        Me.TbpDiagnostic.Controls.Add(Me.LblCommitSensor)
        Me.TbpDiagnostic.Controls.Add(Me.LblRecWorkPointVal)
        Me.TbpDiagnostic.Controls.Add(Me.LblSSensorComm)
        Me.TbpDiagnostic.Controls.Add(Me.BtnSaveWorkPoint)
        Me.TbpDiagnostic.Controls.Add(Me.NudLocTempSensor)
        Me.TbpDiagnostic.Controls.Add(Me.LblLocTempSensor)
        Me.TbpDiagnostic.Controls.Add(Me.CboPhase)
        Me.TbpDiagnostic.Controls.Add(Me.LblRecWorkPoint)
        Me.TbpDiagnostic.Controls.Add(Me.LblSelWorkPoint)
        Me.TbpDiagnostic.Controls.Add(Me.LklBackSensorsList)
        Me.TbpDiagnostic.Controls.Add(Me.ChtWorkPoint)
        Me.TbpDiagnostic.Controls.Add(Me.LklSaveGraphs)
        Me.TbpDiagnostic.Controls.Add(Me.LklSaveLog)
        Me.TbpDiagnostic.Controls.Add(Me.ChkShowHist)
        Me.TbpDiagnostic.Controls.Add(Me.SAWDiag)
        Me.TbpDiagnostic.Controls.Add(Me.ChkOnlyFoundWorkPoints)
        Me.TbpDiagnostic.Controls.Add(Me.BtnPerfMeas)
        Me.TbpDiagnostic.Controls.Add(Me.BtnSettings)
        Me.TbpDiagnostic.Location = New System.Drawing.Point(4, 5)
        Me.TbpDiagnostic.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpDiagnostic.Name = "TbpDiagnostic"
        Me.TbpDiagnostic.Size = New System.Drawing.Size(1280, 580)
        Me.TbpDiagnostic.TabIndex = 1
        Me.TbpDiagnostic.Tag = "Chart"
        Me.TbpDiagnostic.Text = "SAW sensor diagnostic"
        '
        'PcbStatusLed
        '
        Me.PcbStatusLed.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PcbStatusLed.DataBindings.Add(New System.Windows.Forms.Binding("Image", Me.BscSAW, "DiagImage", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, New System.Drawing.Bitmap(1, 1)))
        Me.PcbStatusLed.Location = New System.Drawing.Point(960, 95)
        Me.PcbStatusLed.Margin = New System.Windows.Forms.Padding(0)
        Me.PcbStatusLed.Name = "PcbStatusLed"
        Me.PcbStatusLed.Size = New System.Drawing.Size(32, 32)
        Me.PcbStatusLed.TabIndex = 157
        Me.PcbStatusLed.TabStop = False
        '
        'BscSAW
        '
        Me.BscSAW.DataMember = "HTR_SAW"
        Me.BscSAW.DataSource = Me.DtsGUI
        Me.BscSAW.Filter = "SN_HTR = -1"
        '
        'ChkUseLocalTemp
        '
        Me.ChkUseLocalTemp.AutoSize = True
        Me.ChkUseLocalTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkUseLocalTemp.Location = New System.Drawing.Point(960, 390)
        Me.ChkUseLocalTemp.Name = "ChkUseLocalTemp"
        Me.ChkUseLocalTemp.Size = New System.Drawing.Size(240, 21)
        Me.ChkUseLocalTemp.TabIndex = 158
        Me.ChkUseLocalTemp.Text = "Use local temp. above as reference"
        Me.ChkUseLocalTemp.UseVisualStyleBackColor = False
        '
        'LblCommitSensor
        '
        Me.LblCommitSensor.AutoSize = True
        Me.LblCommitSensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblCommitSensor.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.LblCommitSensor.Location = New System.Drawing.Point(960, 255)
        Me.LblCommitSensor.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCommitSensor.Name = "LblCommitSensor"
        Me.LblCommitSensor.Size = New System.Drawing.Size(142, 21)
        Me.LblCommitSensor.TabIndex = 12
        Me.LblCommitSensor.Text = "3) Commit sensor"
        '
        'LblRecWorkPointVal
        '
        Me.LblRecWorkPointVal.AutoSize = True
        Me.LblRecWorkPointVal.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblRecWorkPointVal.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscSAW, "PhaseCode", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LblRecWorkPointVal.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRecWorkPointVal.Location = New System.Drawing.Point(984, 95)
        Me.LblRecWorkPointVal.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRecWorkPointVal.Name = "LblRecWorkPointVal"
        Me.LblRecWorkPointVal.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.LblRecWorkPointVal.Size = New System.Drawing.Size(52, 56)
        Me.LblRecWorkPointVal.TabIndex = 8
        Me.LblRecWorkPointVal.Text = "---" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "---"
        Me.LblRecWorkPointVal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSSensorComm
        '
        Me.LblSSensorComm.AutoSize = True
        Me.LblSSensorComm.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblSSensorComm.Location = New System.Drawing.Point(33, 30)
        Me.LblSSensorComm.Margin = New System.Windows.Forms.Padding(30)
        Me.LblSSensorComm.Name = "LblSSensorComm"
        Me.LblSSensorComm.Size = New System.Drawing.Size(240, 19)
        Me.LblSSensorComm.TabIndex = 6
        Me.LblSSensorComm.Text = "SAW SENSOR COMMISSIONING"
        '
        'BtnSaveWorkPoint
        '
        Me.BtnSaveWorkPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSaveWorkPoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnSaveWorkPoint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnSaveWorkPoint.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnSaveWorkPoint.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BtnSaveWorkPoint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.BtnSaveWorkPoint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSaveWorkPoint.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSaveWorkPoint.ForeColor = System.Drawing.SystemColors.Highlight
        Me.BtnSaveWorkPoint.Location = New System.Drawing.Point(1000, 291)
        Me.BtnSaveWorkPoint.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnSaveWorkPoint.Name = "BtnSaveWorkPoint"
        Me.BtnSaveWorkPoint.Size = New System.Drawing.Size(118, 32)
        Me.BtnSaveWorkPoint.TabIndex = 13
        Me.BtnSaveWorkPoint.Text = "SAVE"
        Me.BtnSaveWorkPoint.UseVisualStyleBackColor = False
        '
        'NudLocTempSensor
        '
        Me.NudLocTempSensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.NudLocTempSensor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NudLocTempSensor.ForeColor = System.Drawing.Color.White
        Me.NudLocTempSensor.Location = New System.Drawing.Point(1191, 360)
        Me.NudLocTempSensor.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.NudLocTempSensor.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.NudLocTempSensor.Name = "NudLocTempSensor"
        Me.NudLocTempSensor.Size = New System.Drawing.Size(48, 18)
        Me.NudLocTempSensor.TabIndex = 16
        '
        'LblLocTempSensor
        '
        Me.LblLocTempSensor.AutoSize = True
        Me.LblLocTempSensor.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblLocTempSensor.Location = New System.Drawing.Point(960, 360)
        Me.LblLocTempSensor.Name = "LblLocTempSensor"
        Me.LblLocTempSensor.Size = New System.Drawing.Size(146, 17)
        Me.LblLocTempSensor.TabIndex = 15
        Me.LblLocTempSensor.Text = "Local temperature (°C)"
        '
        'CboPhase
        '
        Me.CboPhase.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.CboPhase.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.BscSAW, "PhaseOverride", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CboPhase.DataSource = Me.BscPhases
        Me.CboPhase.DisplayMember = "PHASE_NAME"
        Me.CboPhase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPhase.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.CboPhase.ForeColor = System.Drawing.Color.White
        Me.CboPhase.FormattingEnabled = True
        Me.CboPhase.Location = New System.Drawing.Point(1000, 206)
        Me.CboPhase.Margin = New System.Windows.Forms.Padding(0)
        Me.CboPhase.Name = "CboPhase"
        Me.CboPhase.Size = New System.Drawing.Size(118, 29)
        Me.CboPhase.TabIndex = 11
        Me.CboPhase.ValueMember = "ID_PHASE"
        '
        'BscPhases
        '
        Me.BscPhases.DataMember = "PHASES"
        Me.BscPhases.DataSource = Me.DtsGUI
        '
        'LblRecWorkPoint
        '
        Me.LblRecWorkPoint.AutoEllipsis = True
        Me.LblRecWorkPoint.AutoSize = True
        Me.LblRecWorkPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblRecWorkPoint.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.LblRecWorkPoint.Location = New System.Drawing.Point(960, 45)
        Me.LblRecWorkPoint.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRecWorkPoint.Name = "LblRecWorkPoint"
        Me.LblRecWorkPoint.Size = New System.Drawing.Size(260, 21)
        Me.LblRecWorkPoint.TabIndex = 7
        Me.LblRecWorkPoint.Text = "1) Recommended working point"
        '
        'LblSelWorkPoint
        '
        Me.LblSelWorkPoint.AutoSize = True
        Me.LblSelWorkPoint.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblSelWorkPoint.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.LblSelWorkPoint.Location = New System.Drawing.Point(960, 170)
        Me.LblSelWorkPoint.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSelWorkPoint.Name = "LblSelWorkPoint"
        Me.LblSelWorkPoint.Size = New System.Drawing.Size(186, 21)
        Me.LblSelWorkPoint.TabIndex = 10
        Me.LblSelWorkPoint.Text = "2) Select working point"
        '
        'LklBackSensorsList
        '
        Me.LklBackSensorsList.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklBackSensorsList.AutoSize = True
        Me.LklBackSensorsList.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklBackSensorsList.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklBackSensorsList.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklBackSensorsList.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklBackSensorsList.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklBackSensorsList.Location = New System.Drawing.Point(960, 420)
        Me.LklBackSensorsList.Margin = New System.Windows.Forms.Padding(0)
        Me.LklBackSensorsList.Name = "LklBackSensorsList"
        Me.LklBackSensorsList.Size = New System.Drawing.Size(170, 17)
        Me.LklBackSensorsList.TabIndex = 14
        Me.LklBackSensorsList.TabStop = True
        Me.LklBackSensorsList.Text = "BACK TO SAW SENSORS LIST"
        Me.LklBackSensorsList.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'ChtWorkPoint
        '
        Me.ChtWorkPoint.BackColor = System.Drawing.Color.Black
        Me.ChtWorkPoint.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChtWorkPoint.ForeColor = System.Drawing.Color.White
        Me.ChtWorkPoint.Location = New System.Drawing.Point(30, 60)
        Me.ChtWorkPoint.Margin = New System.Windows.Forms.Padding(30)
        Me.ChtWorkPoint.Name = "ChtWorkPoint"
        Me.ChtWorkPoint.Size = New System.Drawing.Size(900, 512)
        Me.ChtWorkPoint.TabIndex = 23
        '
        'LklSaveGraphs
        '
        Me.LklSaveGraphs.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveGraphs.AutoSize = True
        Me.LklSaveGraphs.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklSaveGraphs.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveGraphs.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveGraphs.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklSaveGraphs.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveGraphs.Location = New System.Drawing.Point(960, 472)
        Me.LklSaveGraphs.Margin = New System.Windows.Forms.Padding(0)
        Me.LklSaveGraphs.Name = "LklSaveGraphs"
        Me.LklSaveGraphs.Size = New System.Drawing.Size(76, 17)
        Me.LklSaveGraphs.TabIndex = 20
        Me.LklSaveGraphs.TabStop = True
        Me.LklSaveGraphs.Text = "EDIT REPORT"
        Me.LklSaveGraphs.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklSaveLog
        '
        Me.LklSaveLog.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveLog.AutoSize = True
        Me.LklSaveLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklSaveLog.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveLog.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveLog.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklSaveLog.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklSaveLog.Location = New System.Drawing.Point(960, 446)
        Me.LklSaveLog.Margin = New System.Windows.Forms.Padding(0)
        Me.LklSaveLog.Name = "LklSaveLog"
        Me.LklSaveLog.Size = New System.Drawing.Size(139, 17)
        Me.LklSaveLog.TabIndex = 19
        Me.LklSaveLog.TabStop = True
        Me.LklSaveLog.Text = "SAVE LOG AS CSV FILE"
        Me.LklSaveLog.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'ChkShowHist
        '
        Me.ChkShowHist.AutoSize = True
        Me.ChkShowHist.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkShowHist.Location = New System.Drawing.Point(960, 525)
        Me.ChkShowHist.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkShowHist.Name = "ChkShowHist"
        Me.ChkShowHist.Size = New System.Drawing.Size(185, 21)
        Me.ChkShowHist.TabIndex = 22
        Me.ChkShowHist.Text = "Show measurement history"
        Me.ChkShowHist.UseVisualStyleBackColor = False
        '
        'SAWDiag
        '
        Me.SAWDiag.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.SAWDiag.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SAWDiag.ForeColor = System.Drawing.Color.White
        Me.SAWDiag.Location = New System.Drawing.Point(30, 463)
        Me.SAWDiag.Margin = New System.Windows.Forms.Padding(10)
        Me.SAWDiag.Name = "SAWDiag"
        Me.SAWDiag.Size = New System.Drawing.Size(900, 107)
        Me.SAWDiag.TabIndex = 0
        Me.SAWDiag.Visible = False
        '
        'ChkOnlyFoundWorkPoints
        '
        Me.ChkOnlyFoundWorkPoints.AutoSize = True
        Me.ChkOnlyFoundWorkPoints.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkOnlyFoundWorkPoints.Location = New System.Drawing.Point(960, 500)
        Me.ChkOnlyFoundWorkPoints.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkOnlyFoundWorkPoints.Name = "ChkOnlyFoundWorkPoints"
        Me.ChkOnlyFoundWorkPoints.Size = New System.Drawing.Size(178, 21)
        Me.ChkOnlyFoundWorkPoints.TabIndex = 21
        Me.ChkOnlyFoundWorkPoints.Text = "Only found working points"
        Me.ChkOnlyFoundWorkPoints.UseVisualStyleBackColor = False
        '
        'BtnPerfMeas
        '
        Me.BtnPerfMeas.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnPerfMeas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnPerfMeas.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnPerfMeas.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.BtnPerfMeas.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Highlight
        Me.BtnPerfMeas.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Highlight
        Me.BtnPerfMeas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPerfMeas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.BtnPerfMeas.Image = My.Resources.Start32
        Me.BtnPerfMeas.Location = New System.Drawing.Point(1191, 102)
        Me.BtnPerfMeas.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnPerfMeas.Name = "BtnPerfMeas"
        Me.BtnPerfMeas.Size = New System.Drawing.Size(48, 47)
        Me.BtnPerfMeas.TabIndex = 9
        Me.BtnPerfMeas.UseVisualStyleBackColor = False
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
        Me.BtnSettings.Location = New System.Drawing.Point(950, 30)
        Me.BtnSettings.Margin = New System.Windows.Forms.Padding(30)
        Me.BtnSettings.Name = "BtnSettings"
        Me.BtnSettings.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnSettings.Size = New System.Drawing.Size(300, 520)
        Me.BtnSettings.TabIndex = 159
        Me.BtnSettings.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnSettings.UseVisualStyleBackColor = False
        '
        'TbcInstallSAW
        '
        Me.TbcInstallSAW.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TbcInstallSAW.Controls.Add(Me.TbpSAW)
        Me.TbcInstallSAW.Controls.Add(Me.TbpDiagnostic)
        Me.TbcInstallSAW.HotTrack = True
        Me.TbcInstallSAW.ItemSize = New System.Drawing.Size(0, 1)
        Me.TbcInstallSAW.Location = New System.Drawing.Point(-4, -5)
        Me.TbcInstallSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.TbcInstallSAW.Multiline = True
        Me.TbcInstallSAW.Name = "TbcInstallSAW"
        Me.TbcInstallSAW.Padding = New System.Drawing.Point(0, 0)
        Me.TbcInstallSAW.SelectedIndex = 0
        Me.TbcInstallSAW.Size = New System.Drawing.Size(1288, 589)
        Me.TbcInstallSAW.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TbcInstallSAW.TabIndex = 139
        Me.TbcInstallSAW.Tag = ""
        '
        'TbpSAW
        '
        Me.TbpSAW.BackColor = System.Drawing.Color.Black
        Me.TbpSAW.Controls.Add(Me.FlpWarnings)
        Me.TbpSAW.Controls.Add(Me.LblSensorsInstall)
        Me.TbpSAW.Controls.Add(Me.DgvSensors)
        Me.TbpSAW.Location = New System.Drawing.Point(4, 5)
        Me.TbpSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.TbpSAW.Name = "TbpSAW"
        Me.TbpSAW.Size = New System.Drawing.Size(1280, 580)
        Me.TbpSAW.TabIndex = 0
        Me.TbpSAW.Tag = "Temperature"
        Me.TbpSAW.Text = "SAW sensors"
        '
        'FlpWarnings
        '
        Me.FlpWarnings.Controls.Add(Me.LblCloseDoors)
        Me.FlpWarnings.Controls.Add(Me.PbxCloseDoorsImage)
        Me.FlpWarnings.Controls.Add(Me.LblCBServiceMode)
        Me.FlpWarnings.Controls.Add(Me.LblLocalTemp)
        Me.FlpWarnings.Controls.Add(Me.NudLocTemp)
        Me.FlpWarnings.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlpWarnings.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlpWarnings.Location = New System.Drawing.Point(30, 80)
        Me.FlpWarnings.Margin = New System.Windows.Forms.Padding(30, 0, 30, 30)
        Me.FlpWarnings.Name = "FlpWarnings"
        Me.FlpWarnings.Size = New System.Drawing.Size(600, 470)
        Me.FlpWarnings.TabIndex = 151
        '
        'LblCloseDoors
        '
        Me.LblCloseDoors.Location = New System.Drawing.Point(0, 0)
        Me.LblCloseDoors.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCloseDoors.Name = "LblCloseDoors"
        Me.LblCloseDoors.Size = New System.Drawing.Size(600, 25)
        Me.LblCloseDoors.TabIndex = 1
        Me.LblCloseDoors.Text = "1) Close all doors including back door:"
        '
        'PbxCloseDoorsImage
        '
        Me.PbxCloseDoorsImage.BackgroundImage = My.Resources.S1_Switchgear_close_doors
        Me.PbxCloseDoorsImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PbxCloseDoorsImage.Location = New System.Drawing.Point(0, 35)
        Me.PbxCloseDoorsImage.Margin = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.PbxCloseDoorsImage.Name = "PbxCloseDoorsImage"
        Me.PbxCloseDoorsImage.Size = New System.Drawing.Size(600, 250)
        Me.PbxCloseDoorsImage.TabIndex = 0
        Me.PbxCloseDoorsImage.TabStop = False
        '
        'LblCBServiceMode
        '
        Me.LblCBServiceMode.Location = New System.Drawing.Point(0, 305)
        Me.LblCBServiceMode.Margin = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.LblCBServiceMode.Name = "LblCBServiceMode"
        Me.LblCBServiceMode.Size = New System.Drawing.Size(600, 25)
        Me.LblCBServiceMode.TabIndex = 2
        Me.LblCBServiceMode.Text = "2) Put the circuit breaker in nominal service mode."
        '
        'LblLocalTemp
        '
        Me.LblLocalTemp.Location = New System.Drawing.Point(0, 350)
        Me.LblLocalTemp.Margin = New System.Windows.Forms.Padding(0, 20, 0, 0)
        Me.LblLocalTemp.Name = "LblLocalTemp"
        Me.LblLocalTemp.Size = New System.Drawing.Size(600, 68)
        Me.LblLocalTemp.TabIndex = 3
        Me.LblLocalTemp.Text = "3) Confrm the local temperature around SAW sensors (°C)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If a temperature has to b" &
    "e different for a specific phase, see the LormeRio HTR02 User Manual."
        '
        'NudLocTemp
        '
        Me.NudLocTemp.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.NudLocTemp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NudLocTemp.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NudLocTemp.ForeColor = System.Drawing.Color.White
        Me.NudLocTemp.Location = New System.Drawing.Point(250, 418)
        Me.NudLocTemp.Margin = New System.Windows.Forms.Padding(250, 0, 0, 0)
        Me.NudLocTemp.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.NudLocTemp.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.NudLocTemp.Name = "NudLocTemp"
        Me.NudLocTemp.Size = New System.Drawing.Size(64, 33)
        Me.NudLocTemp.TabIndex = 4
        Me.NudLocTemp.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'LblSensorsInstall
        '
        Me.LblSensorsInstall.AutoSize = True
        Me.LblSensorsInstall.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblSensorsInstall.Location = New System.Drawing.Point(30, 30)
        Me.LblSensorsInstall.Margin = New System.Windows.Forms.Padding(30)
        Me.LblSensorsInstall.Name = "LblSensorsInstall"
        Me.LblSensorsInstall.Size = New System.Drawing.Size(222, 19)
        Me.LblSensorsInstall.TabIndex = 0
        Me.LblSensorsInstall.Text = "SAW SENSORS INSTALLATION"
        '
        'DgvSensors
        '
        Me.DgvSensors.AllowUserToAddRows = False
        Me.DgvSensors.AllowUserToDeleteRows = False
        Me.DgvSensors.AllowUserToResizeColumns = False
        Me.DgvSensors.AllowUserToResizeRows = False
        Me.DgvSensors.AutoGenerateColumns = False
        Me.DgvSensors.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSensors.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvSensors.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvSensors.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvSensors.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSensors.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvSensors.ColumnHeadersHeight = 24
        Me.DgvSensors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvSensors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIcon, Me.ColName, Me.ColSAntPair, Me.ColComStatus, Me.SNHTRDataGridViewTextBoxColumn, Me.IDDataGridViewTextBoxColumn, Me.SNSAWDataGridViewTextBoxColumn, Me.AntPairDataGridViewTextBoxColumn, Me.ConfiguredDataGridViewCheckBoxColumn, Me.SAWNameDataGridViewTextBoxColumn, Me.ProductIDDataGridViewTextBoxColumn, Me.PhaseCodeDataGridViewTextBoxColumn, Me.PhaseOverrideDataGridViewTextBoxColumn, Me.PhaseCommitDataGridViewTextBoxColumn, Me.PhaseOffsetDataGridViewTextBoxColumn, Me.CommissionedDataGridViewCheckBoxColumn, Me.ForcedPhaseDataGridViewCheckBoxColumn, Me.Rsn0f0DataGridViewTextBoxColumn, Me.Rsn0CTF1DataGridViewTextBoxColumn, Me.Rsn0CTF2DataGridViewTextBoxColumn, Me.Rsn1f0DataGridViewTextBoxColumn, Me.Rsn1CTF1DataGridViewTextBoxColumn, Me.Rsn1CTF2DataGridViewTextBoxColumn, Me.OffsetTempDataGridViewTextBoxColumn, Me.MeasTempDataGridViewTextBoxColumn, Me.DiagTempDataGridViewTextBoxColumn, Me.DiagResultDataGridViewTextBoxColumn, Me.FastAlgoDataGridViewCheckBoxColumn, Me.DateLastPubDataGridViewTextBoxColumn, Me.DiagImageDataGridViewTextBoxColumn, Me.DiagRefreshImageDataGridViewTextBoxColumn, Me.PhaseChosenDataGridViewTextBoxColumn, Me.PhaseDegreeDataGridViewTextBoxColumn, Me.PhaseToSetDataGridViewTextBoxColumn, Me.GroupIDDataGridViewTextBoxColumn, Me.ModbusAddressDataGridViewTextBoxColumn, Me.CommitStatusDataGridViewTextBoxColumn})
        Me.DgvSensors.DataSource = Me.BscSAW
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSensors.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvSensors.EnableHeadersVisualStyles = False
        Me.DgvSensors.GridColor = System.Drawing.Color.White
        Me.DgvSensors.Location = New System.Drawing.Point(650, 30)
        Me.DgvSensors.Margin = New System.Windows.Forms.Padding(30)
        Me.DgvSensors.MultiSelect = False
        Me.DgvSensors.Name = "DgvSensors"
        Me.DgvSensors.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSensors.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvSensors.RowHeadersVisible = False
        Me.DgvSensors.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvSensors.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSensors.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvSensors.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DgvSensors.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSensors.RowTemplate.Height = 56
        Me.DgvSensors.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvSensors.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvSensors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvSensors.ShowEditingIcon = False
        Me.DgvSensors.Size = New System.Drawing.Size(600, 520)
        Me.DgvSensors.TabIndex = 5
        '
        'BscAnt
        '
        Me.BscAnt.DataMember = "ANTENNAPAIR"
        Me.BscAnt.DataSource = Me.DtsGUI
        '
        'BscSawType
        '
        Me.BscSawType.DataMember = "SAW_TYPE"
        Me.BscSawType.DataSource = Me.DtsGUI
        '
        'SfdEdit
        '
        Me.SfdEdit.DefaultExt = "csv"
        Me.SfdEdit.Filter = "CSV files|*.csv"
        '
        'ColIcon
        '
        Me.ColIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = Nothing
        Me.ColIcon.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColIcon.Description = "Icon"
        Me.ColIcon.Frozen = True
        Me.ColIcon.HeaderText = ""
        Me.ColIcon.Image = My.Resources.TSA_EV
        Me.ColIcon.MinimumWidth = 50
        Me.ColIcon.Name = "ColIcon"
        Me.ColIcon.ReadOnly = True
        Me.ColIcon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColIcon.Width = 50
        '
        'ColName
        '
        Me.ColName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColName.DataPropertyName = "SAWName"
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ColName.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColName.Frozen = True
        Me.ColName.HeaderText = "Sensor"
        Me.ColName.MaxInputLength = 1000
        Me.ColName.MinimumWidth = 280
        Me.ColName.Name = "ColName"
        Me.ColName.ReadOnly = True
        Me.ColName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColName.ToolTipText = "Sensor serial number"
        Me.ColName.Width = 280
        '
        'ColSAntPair
        '
        Me.ColSAntPair.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAntPair.DataPropertyName = "AntPair"
        Me.ColSAntPair.DataSource = Me.BscAnt
        Me.ColSAntPair.DisplayMember = "AntPairName"
        Me.ColSAntPair.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColSAntPair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColSAntPair.Frozen = True
        Me.ColSAntPair.HeaderText = "Ant. pair"
        Me.ColSAntPair.MinimumWidth = 100
        Me.ColSAntPair.Name = "ColSAntPair"
        Me.ColSAntPair.ReadOnly = True
        Me.ColSAntPair.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAntPair.ToolTipText = "Antenna pair"
        Me.ColSAntPair.ValueMember = "AntPair"
        '
        'ColComStatus
        '
        Me.ColComStatus.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.ColComStatus.DataPropertyName = "CommitStatus"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ColComStatus.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColComStatus.Frozen = True
        Me.ColComStatus.HeaderText = "Status"
        Me.ColComStatus.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.ColComStatus.LinkColor = System.Drawing.SystemColors.Highlight
        Me.ColComStatus.MinimumWidth = 204
        Me.ColComStatus.Name = "ColComStatus"
        Me.ColComStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColComStatus.ToolTipText = "Commissioning status"
        Me.ColComStatus.TrackVisitedState = False
        Me.ColComStatus.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        Me.ColComStatus.Width = 204
        '
        'SNHTRDataGridViewTextBoxColumn
        '
        Me.SNHTRDataGridViewTextBoxColumn.DataPropertyName = "SN_HTR"
        Me.SNHTRDataGridViewTextBoxColumn.HeaderText = "SN_HTR"
        Me.SNHTRDataGridViewTextBoxColumn.Name = "SNHTRDataGridViewTextBoxColumn"
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        '
        'SNSAWDataGridViewTextBoxColumn
        '
        Me.SNSAWDataGridViewTextBoxColumn.DataPropertyName = "SN_SAW"
        Me.SNSAWDataGridViewTextBoxColumn.HeaderText = "SN_SAW"
        Me.SNSAWDataGridViewTextBoxColumn.Name = "SNSAWDataGridViewTextBoxColumn"
        '
        'AntPairDataGridViewTextBoxColumn
        '
        Me.AntPairDataGridViewTextBoxColumn.DataPropertyName = "AntPair"
        Me.AntPairDataGridViewTextBoxColumn.HeaderText = "AntPair"
        Me.AntPairDataGridViewTextBoxColumn.Name = "AntPairDataGridViewTextBoxColumn"
        '
        'ConfiguredDataGridViewCheckBoxColumn
        '
        Me.ConfiguredDataGridViewCheckBoxColumn.DataPropertyName = "Configured"
        Me.ConfiguredDataGridViewCheckBoxColumn.HeaderText = "Configured"
        Me.ConfiguredDataGridViewCheckBoxColumn.Name = "ConfiguredDataGridViewCheckBoxColumn"
        '
        'SAWNameDataGridViewTextBoxColumn
        '
        Me.SAWNameDataGridViewTextBoxColumn.DataPropertyName = "SAWName"
        Me.SAWNameDataGridViewTextBoxColumn.HeaderText = "SAWName"
        Me.SAWNameDataGridViewTextBoxColumn.Name = "SAWNameDataGridViewTextBoxColumn"
        '
        'ProductIDDataGridViewTextBoxColumn
        '
        Me.ProductIDDataGridViewTextBoxColumn.DataPropertyName = "ProductID"
        Me.ProductIDDataGridViewTextBoxColumn.HeaderText = "ProductID"
        Me.ProductIDDataGridViewTextBoxColumn.Name = "ProductIDDataGridViewTextBoxColumn"
        '
        'PhaseCodeDataGridViewTextBoxColumn
        '
        Me.PhaseCodeDataGridViewTextBoxColumn.DataPropertyName = "PhaseCode"
        Me.PhaseCodeDataGridViewTextBoxColumn.HeaderText = "PhaseCode"
        Me.PhaseCodeDataGridViewTextBoxColumn.Name = "PhaseCodeDataGridViewTextBoxColumn"
        '
        'PhaseOverrideDataGridViewTextBoxColumn
        '
        Me.PhaseOverrideDataGridViewTextBoxColumn.DataPropertyName = "PhaseOverride"
        Me.PhaseOverrideDataGridViewTextBoxColumn.HeaderText = "PhaseOverride"
        Me.PhaseOverrideDataGridViewTextBoxColumn.Name = "PhaseOverrideDataGridViewTextBoxColumn"
        '
        'PhaseCommitDataGridViewTextBoxColumn
        '
        Me.PhaseCommitDataGridViewTextBoxColumn.DataPropertyName = "PhaseCommit"
        Me.PhaseCommitDataGridViewTextBoxColumn.HeaderText = "PhaseCommit"
        Me.PhaseCommitDataGridViewTextBoxColumn.Name = "PhaseCommitDataGridViewTextBoxColumn"
        '
        'PhaseOffsetDataGridViewTextBoxColumn
        '
        Me.PhaseOffsetDataGridViewTextBoxColumn.DataPropertyName = "PhaseOffset"
        Me.PhaseOffsetDataGridViewTextBoxColumn.HeaderText = "PhaseOffset"
        Me.PhaseOffsetDataGridViewTextBoxColumn.Name = "PhaseOffsetDataGridViewTextBoxColumn"
        '
        'CommissionedDataGridViewCheckBoxColumn
        '
        Me.CommissionedDataGridViewCheckBoxColumn.DataPropertyName = "Commissioned"
        Me.CommissionedDataGridViewCheckBoxColumn.HeaderText = "Commissioned"
        Me.CommissionedDataGridViewCheckBoxColumn.Name = "CommissionedDataGridViewCheckBoxColumn"
        '
        'ForcedPhaseDataGridViewCheckBoxColumn
        '
        Me.ForcedPhaseDataGridViewCheckBoxColumn.DataPropertyName = "ForcedPhase"
        Me.ForcedPhaseDataGridViewCheckBoxColumn.HeaderText = "ForcedPhase"
        Me.ForcedPhaseDataGridViewCheckBoxColumn.Name = "ForcedPhaseDataGridViewCheckBoxColumn"
        '
        'Rsn0f0DataGridViewTextBoxColumn
        '
        Me.Rsn0f0DataGridViewTextBoxColumn.DataPropertyName = "Rsn0f0"
        Me.Rsn0f0DataGridViewTextBoxColumn.HeaderText = "Rsn0f0"
        Me.Rsn0f0DataGridViewTextBoxColumn.Name = "Rsn0f0DataGridViewTextBoxColumn"
        '
        'Rsn0CTF1DataGridViewTextBoxColumn
        '
        Me.Rsn0CTF1DataGridViewTextBoxColumn.DataPropertyName = "Rsn0CTF1"
        Me.Rsn0CTF1DataGridViewTextBoxColumn.HeaderText = "Rsn0CTF1"
        Me.Rsn0CTF1DataGridViewTextBoxColumn.Name = "Rsn0CTF1DataGridViewTextBoxColumn"
        '
        'Rsn0CTF2DataGridViewTextBoxColumn
        '
        Me.Rsn0CTF2DataGridViewTextBoxColumn.DataPropertyName = "Rsn0CTF2"
        Me.Rsn0CTF2DataGridViewTextBoxColumn.HeaderText = "Rsn0CTF2"
        Me.Rsn0CTF2DataGridViewTextBoxColumn.Name = "Rsn0CTF2DataGridViewTextBoxColumn"
        '
        'Rsn1f0DataGridViewTextBoxColumn
        '
        Me.Rsn1f0DataGridViewTextBoxColumn.DataPropertyName = "Rsn1f0"
        Me.Rsn1f0DataGridViewTextBoxColumn.HeaderText = "Rsn1f0"
        Me.Rsn1f0DataGridViewTextBoxColumn.Name = "Rsn1f0DataGridViewTextBoxColumn"
        '
        'Rsn1CTF1DataGridViewTextBoxColumn
        '
        Me.Rsn1CTF1DataGridViewTextBoxColumn.DataPropertyName = "Rsn1CTF1"
        Me.Rsn1CTF1DataGridViewTextBoxColumn.HeaderText = "Rsn1CTF1"
        Me.Rsn1CTF1DataGridViewTextBoxColumn.Name = "Rsn1CTF1DataGridViewTextBoxColumn"
        '
        'Rsn1CTF2DataGridViewTextBoxColumn
        '
        Me.Rsn1CTF2DataGridViewTextBoxColumn.DataPropertyName = "Rsn1CTF2"
        Me.Rsn1CTF2DataGridViewTextBoxColumn.HeaderText = "Rsn1CTF2"
        Me.Rsn1CTF2DataGridViewTextBoxColumn.Name = "Rsn1CTF2DataGridViewTextBoxColumn"
        '
        'OffsetTempDataGridViewTextBoxColumn
        '
        Me.OffsetTempDataGridViewTextBoxColumn.DataPropertyName = "OffsetTemp"
        Me.OffsetTempDataGridViewTextBoxColumn.HeaderText = "OffsetTemp"
        Me.OffsetTempDataGridViewTextBoxColumn.Name = "OffsetTempDataGridViewTextBoxColumn"
        '
        'MeasTempDataGridViewTextBoxColumn
        '
        Me.MeasTempDataGridViewTextBoxColumn.DataPropertyName = "MeasTemp"
        Me.MeasTempDataGridViewTextBoxColumn.HeaderText = "MeasTemp"
        Me.MeasTempDataGridViewTextBoxColumn.Name = "MeasTempDataGridViewTextBoxColumn"
        '
        'DiagTempDataGridViewTextBoxColumn
        '
        Me.DiagTempDataGridViewTextBoxColumn.DataPropertyName = "DiagTemp"
        Me.DiagTempDataGridViewTextBoxColumn.HeaderText = "DiagTemp"
        Me.DiagTempDataGridViewTextBoxColumn.Name = "DiagTempDataGridViewTextBoxColumn"
        '
        'DiagResultDataGridViewTextBoxColumn
        '
        Me.DiagResultDataGridViewTextBoxColumn.DataPropertyName = "DiagResult"
        Me.DiagResultDataGridViewTextBoxColumn.HeaderText = "DiagResult"
        Me.DiagResultDataGridViewTextBoxColumn.Name = "DiagResultDataGridViewTextBoxColumn"
        '
        'FastAlgoDataGridViewCheckBoxColumn
        '
        Me.FastAlgoDataGridViewCheckBoxColumn.DataPropertyName = "FastAlgo"
        Me.FastAlgoDataGridViewCheckBoxColumn.HeaderText = "FastAlgo"
        Me.FastAlgoDataGridViewCheckBoxColumn.Name = "FastAlgoDataGridViewCheckBoxColumn"
        '
        'DateLastPubDataGridViewTextBoxColumn
        '
        Me.DateLastPubDataGridViewTextBoxColumn.DataPropertyName = "DateLastPub"
        Me.DateLastPubDataGridViewTextBoxColumn.HeaderText = "DateLastPub"
        Me.DateLastPubDataGridViewTextBoxColumn.Name = "DateLastPubDataGridViewTextBoxColumn"
        '
        'DiagImageDataGridViewTextBoxColumn
        '
        Me.DiagImageDataGridViewTextBoxColumn.DataPropertyName = "DiagImage"
        Me.DiagImageDataGridViewTextBoxColumn.HeaderText = "DiagImage"
        Me.DiagImageDataGridViewTextBoxColumn.Name = "DiagImageDataGridViewTextBoxColumn"
        '
        'DiagRefreshImageDataGridViewTextBoxColumn
        '
        Me.DiagRefreshImageDataGridViewTextBoxColumn.DataPropertyName = "DiagRefreshImage"
        Me.DiagRefreshImageDataGridViewTextBoxColumn.HeaderText = "DiagRefreshImage"
        Me.DiagRefreshImageDataGridViewTextBoxColumn.Name = "DiagRefreshImageDataGridViewTextBoxColumn"
        '
        'PhaseChosenDataGridViewTextBoxColumn
        '
        Me.PhaseChosenDataGridViewTextBoxColumn.DataPropertyName = "PhaseChosen"
        Me.PhaseChosenDataGridViewTextBoxColumn.HeaderText = "PhaseChosen"
        Me.PhaseChosenDataGridViewTextBoxColumn.Name = "PhaseChosenDataGridViewTextBoxColumn"
        Me.PhaseChosenDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PhaseDegreeDataGridViewTextBoxColumn
        '
        Me.PhaseDegreeDataGridViewTextBoxColumn.DataPropertyName = "PhaseDegree"
        Me.PhaseDegreeDataGridViewTextBoxColumn.HeaderText = "PhaseDegree"
        Me.PhaseDegreeDataGridViewTextBoxColumn.Name = "PhaseDegreeDataGridViewTextBoxColumn"
        Me.PhaseDegreeDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PhaseToSetDataGridViewTextBoxColumn
        '
        Me.PhaseToSetDataGridViewTextBoxColumn.DataPropertyName = "PhaseToSet"
        Me.PhaseToSetDataGridViewTextBoxColumn.HeaderText = "PhaseToSet"
        Me.PhaseToSetDataGridViewTextBoxColumn.Name = "PhaseToSetDataGridViewTextBoxColumn"
        Me.PhaseToSetDataGridViewTextBoxColumn.ReadOnly = True
        '
        'GroupIDDataGridViewTextBoxColumn
        '
        Me.GroupIDDataGridViewTextBoxColumn.DataPropertyName = "GroupID"
        Me.GroupIDDataGridViewTextBoxColumn.HeaderText = "GroupID"
        Me.GroupIDDataGridViewTextBoxColumn.Name = "GroupIDDataGridViewTextBoxColumn"
        Me.GroupIDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ModbusAddressDataGridViewTextBoxColumn
        '
        Me.ModbusAddressDataGridViewTextBoxColumn.DataPropertyName = "ModbusAddress"
        Me.ModbusAddressDataGridViewTextBoxColumn.HeaderText = "ModbusAddress"
        Me.ModbusAddressDataGridViewTextBoxColumn.Name = "ModbusAddressDataGridViewTextBoxColumn"
        Me.ModbusAddressDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CommitStatusDataGridViewTextBoxColumn
        '
        Me.CommitStatusDataGridViewTextBoxColumn.DataPropertyName = "CommitStatus"
        Me.CommitStatusDataGridViewTextBoxColumn.HeaderText = "CommitStatus"
        Me.CommitStatusDataGridViewTextBoxColumn.Name = "CommitStatusDataGridViewTextBoxColumn"
        '
        'HTRInstSAW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TbcInstallSAW)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.Name = "HTRInstSAW"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbpDiagnostic.ResumeLayout(False)
        Me.TbpDiagnostic.PerformLayout()
        CType(Me.PcbStatusLed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLocTempSensor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscPhases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TbcInstallSAW.ResumeLayout(False)
        Me.TbpSAW.ResumeLayout(False)
        Me.TbpSAW.PerformLayout()
        Me.FlpWarnings.ResumeLayout(False)
        CType(Me.PbxCloseDoorsImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NudLocTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvSensors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected Friend WithEvents TbpDiagnostic As Windows.Forms.TabPage
    Protected Friend WithEvents TbcInstallSAW As Windows.Forms.TabControl
    Protected Friend WithEvents TbpSAW As Windows.Forms.TabPage
    Protected Friend WithEvents DgvSensors As Windows.Forms.DataGridView
    Protected Friend WithEvents BtnPerfMeas As Windows.Forms.Button
    Protected Friend WithEvents ChtWorkPoint As WorkPtsCharts
    Protected Friend WithEvents SAWDiag As WorkPtsMeasHist
    Protected Friend WithEvents ChkOnlyFoundWorkPoints As Windows.Forms.CheckBox
    Protected Friend WithEvents SfdEdit As Windows.Forms.SaveFileDialog
    Protected Friend WithEvents LblSensorsInstall As Windows.Forms.Label
    Protected Friend WithEvents ChkShowHist As Windows.Forms.CheckBox
    Protected Friend WithEvents LklSaveGraphs As Windows.Forms.LinkLabel
    Protected Friend WithEvents LklSaveLog As Windows.Forms.LinkLabel
    Protected Friend WithEvents LklBackSensorsList As Windows.Forms.LinkLabel
    Protected Friend WithEvents BscSAW As Windows.Forms.BindingSource
    Protected Friend WithEvents BscAnt As Windows.Forms.BindingSource
    Protected Friend WithEvents BscSawType As Windows.Forms.BindingSource
    Protected Friend WithEvents PcbStatusLed As Windows.Forms.PictureBox
    Protected Friend WithEvents BscPhases As Windows.Forms.BindingSource
    Protected Friend WithEvents CboPhase As Windows.Forms.ComboBox
    Protected Friend WithEvents LblSelWorkPoint As Windows.Forms.Label
    Protected Friend WithEvents NudLocTempSensor As Windows.Forms.NumericUpDown
    Protected Friend WithEvents BtnSaveWorkPoint As Windows.Forms.Button
    Friend WithEvents FlpWarnings As Windows.Forms.FlowLayoutPanel
    Friend WithEvents PbxCloseDoorsImage As Windows.Forms.PictureBox
    Friend WithEvents LblCloseDoors As Windows.Forms.Label
    Friend WithEvents LblLocalTemp As Windows.Forms.Label
    Friend WithEvents NudLocTemp As Windows.Forms.NumericUpDown
    Friend WithEvents LblCBServiceMode As Windows.Forms.Label
    Protected Friend WithEvents LblSSensorComm As Windows.Forms.Label
    Protected Friend WithEvents LblRecWorkPointVal As Windows.Forms.Label
    Protected Friend WithEvents LblRecWorkPoint As Windows.Forms.Label
    Protected Friend WithEvents LblCommitSensor As Windows.Forms.Label
    Friend WithEvents ChkUseLocalTemp As Windows.Forms.CheckBox
    Protected Friend WithEvents LblLocTempSensor As Windows.Forms.Label
    Protected Friend WithEvents BtnSettings As Windows.Forms.Button
    Friend WithEvents ColIcon As Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ColName As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSAntPair As Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColComStatus As Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents SNHTRDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNSAWDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AntPairDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConfiguredDataGridViewCheckBoxColumn As Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SAWNameDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductIDDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseCodeDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseOverrideDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseCommitDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseOffsetDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CommissionedDataGridViewCheckBoxColumn As Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ForcedPhaseDataGridViewCheckBoxColumn As Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Rsn0f0DataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn0CTF1DataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn0CTF2DataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn1f0DataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn1CTF1DataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn1CTF2DataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OffsetTempDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MeasTempDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagTempDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagResultDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FastAlgoDataGridViewCheckBoxColumn As Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DateLastPubDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagImageDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagRefreshImageDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseChosenDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseDegreeDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseToSetDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupIDDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModbusAddressDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CommitStatusDataGridViewTextBoxColumn As Windows.Forms.DataGridViewTextBoxColumn
End Class
