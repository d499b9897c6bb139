<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SensorGroup
    Inherits BasePageForHTR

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
        Me.CboGroupType = New System.Windows.Forms.ComboBox()
        Me.BscGroup = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscGroupType = New System.Windows.Forms.BindingSource(Me.components)
        Me.DgvSAW = New System.Windows.Forms.DataGridView()
        Me.BscSawType = New System.Windows.Forms.BindingSource(Me.components)
        Me.bscSAW = New System.Windows.Forms.BindingSource(Me.components)
        Me.CboAntPair = New System.Windows.Forms.ComboBox()
        Me.BscAnt = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip_Description = New System.Windows.Forms.ToolTip(Me.components)
        Me.DgvParams = New System.Windows.Forms.DataGridView()
        Me.ColParamName = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BscGPT = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColParamEnabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColParamWarningValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColParamAlarmValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColParamDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GPTIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EnabledDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.RelayEnabledDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.WarnDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AlertDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DurDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BscGroupParams = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChkGroupPanel = New System.Windows.Forms.CheckBox()
        Me.TxtGroupName = New System.Windows.Forms.TextBox()
        Me.LblDeviation = New System.Windows.Forms.Label()
        Me.LblOverheating = New System.Windows.Forms.Label()
        Me.LblAntPair = New System.Windows.Forms.Label()
        Me.Image = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColSAWModbusAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSAWProductID = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColSAWName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SNHTRDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        CType(Me.BscGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscGroupType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvSAW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bscSAW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvParams, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscGPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscGroupParams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CboGroupType
        '
        Me.CboGroupType.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.CboGroupType.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.BscGroup, "GroupType", True))
        Me.CboGroupType.DataSource = Me.BscGroupType
        Me.CboGroupType.DisplayMember = "GROUPTYPE_NAME"
        Me.CboGroupType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboGroupType.ForeColor = System.Drawing.Color.White
        Me.CboGroupType.FormattingEnabled = True
        Me.CboGroupType.Location = New System.Drawing.Point(86, 45)
        Me.CboGroupType.Name = "CboGroupType"
        Me.CboGroupType.Size = New System.Drawing.Size(246, 25)
        Me.CboGroupType.TabIndex = 11
        Me.CboGroupType.ValueMember = "ID_GROUPTYPE"
        Me.CboGroupType.Visible = False
        '
        'BscGroup
        '
        Me.BscGroup.DataMember = "GROUP"
        Me.BscGroup.DataSource = Me.DtsGUI
        Me.BscGroup.Filter = "ID = -1"
        '
        'BscGroupType
        '
        Me.BscGroupType.DataMember = "GROUPTYPE"
        Me.BscGroupType.DataSource = Me.DtsGUI
        '
        'DgvSAW
        '
        Me.DgvSAW.AllowDrop = True
        Me.DgvSAW.AllowUserToAddRows = False
        Me.DgvSAW.AllowUserToDeleteRows = False
        Me.DgvSAW.AllowUserToResizeColumns = False
        Me.DgvSAW.AllowUserToResizeRows = False
        Me.DgvSAW.AutoGenerateColumns = False
        Me.DgvSAW.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSAW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvSAW.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvSAW.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvSAW.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSAW.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvSAW.ColumnHeadersHeight = 24
        Me.DgvSAW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvSAW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Image, Me.ColSAWModbusAddress, Me.ColSAWProductID, Me.ColSAWName, Me.SNHTRDataGridViewTextBoxColumn, Me.IDDataGridViewTextBoxColumn1, Me.SNSAWDataGridViewTextBoxColumn, Me.AntPairDataGridViewTextBoxColumn, Me.ConfiguredDataGridViewCheckBoxColumn, Me.SAWNameDataGridViewTextBoxColumn, Me.ProductIDDataGridViewTextBoxColumn, Me.PhaseCodeDataGridViewTextBoxColumn, Me.PhaseOverrideDataGridViewTextBoxColumn, Me.PhaseCommitDataGridViewTextBoxColumn, Me.PhaseOffsetDataGridViewTextBoxColumn, Me.CommissionedDataGridViewCheckBoxColumn, Me.ForcedPhaseDataGridViewCheckBoxColumn, Me.Rsn0f0DataGridViewTextBoxColumn, Me.Rsn0CTF1DataGridViewTextBoxColumn, Me.Rsn0CTF2DataGridViewTextBoxColumn, Me.Rsn1f0DataGridViewTextBoxColumn, Me.Rsn1CTF1DataGridViewTextBoxColumn, Me.Rsn1CTF2DataGridViewTextBoxColumn, Me.OffsetTempDataGridViewTextBoxColumn, Me.MeasTempDataGridViewTextBoxColumn, Me.DiagTempDataGridViewTextBoxColumn, Me.DiagResultDataGridViewTextBoxColumn, Me.FastAlgoDataGridViewCheckBoxColumn, Me.DateLastPubDataGridViewTextBoxColumn, Me.DiagImageDataGridViewTextBoxColumn, Me.DiagRefreshImageDataGridViewTextBoxColumn, Me.PhaseChosenDataGridViewTextBoxColumn, Me.PhaseDegreeDataGridViewTextBoxColumn, Me.PhaseToSetDataGridViewTextBoxColumn, Me.GroupIDDataGridViewTextBoxColumn, Me.ModbusAddressDataGridViewTextBoxColumn, Me.CommitStatusDataGridViewTextBoxColumn})
        Me.DgvSAW.DataSource = Me.bscSAW
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSAW.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvSAW.EnableHeadersVisualStyles = False
        Me.DgvSAW.GridColor = System.Drawing.Color.White
        Me.DgvSAW.Location = New System.Drawing.Point(12, 135)
        Me.DgvSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.DgvSAW.MultiSelect = False
        Me.DgvSAW.Name = "DgvSAW"
        Me.DgvSAW.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSAW.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvSAW.RowHeadersVisible = False
        Me.DgvSAW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvSAW.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSAW.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvSAW.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvSAW.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DgvSAW.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSAW.RowTemplate.Height = 32
        Me.DgvSAW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvSAW.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvSAW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvSAW.ShowEditingIcon = False
        Me.DgvSAW.Size = New System.Drawing.Size(320, 120)
        Me.DgvSAW.TabIndex = 103
        '
        'BscSawType
        '
        Me.BscSawType.DataMember = "SAW_TYPE"
        Me.BscSawType.DataSource = Me.DtsGUI
        '
        'bscSAW
        '
        Me.bscSAW.AllowNew = False
        Me.bscSAW.DataMember = "HTR_SAW"
        Me.bscSAW.DataSource = Me.DtsGUI
        Me.bscSAW.Filter = "GroupID = -1"
        '
        'CboAntPair
        '
        Me.CboAntPair.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.CboAntPair.DataBindings.Add(New System.Windows.Forms.Binding("SelectedValue", Me.BscGroup, "AntPair", True))
        Me.CboAntPair.DataSource = Me.BscAnt
        Me.CboAntPair.DisplayMember = "AntPairName"
        Me.CboAntPair.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboAntPair.Enabled = False
        Me.CboAntPair.ForeColor = System.Drawing.Color.White
        Me.CboAntPair.FormattingEnabled = True
        Me.CboAntPair.IntegralHeight = False
        Me.CboAntPair.Location = New System.Drawing.Point(204, 12)
        Me.CboAntPair.Margin = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.CboAntPair.MaxLength = 2
        Me.CboAntPair.Name = "CboAntPair"
        Me.CboAntPair.Size = New System.Drawing.Size(128, 25)
        Me.CboAntPair.TabIndex = 160
        Me.CboAntPair.ValueMember = "AntPair"
        Me.CboAntPair.Visible = False
        '
        'BscAnt
        '
        Me.BscAnt.DataMember = "ANTENNAPAIR"
        Me.BscAnt.DataSource = Me.DtsGUI
        '
        'ToolTip_Description
        '
        Me.ToolTip_Description.AutoPopDelay = 30000
        Me.ToolTip_Description.InitialDelay = 100
        Me.ToolTip_Description.ReshowDelay = 100
        '
        'DgvParams
        '
        Me.DgvParams.AllowDrop = True
        Me.DgvParams.AllowUserToAddRows = False
        Me.DgvParams.AllowUserToDeleteRows = False
        Me.DgvParams.AllowUserToResizeColumns = False
        Me.DgvParams.AllowUserToResizeRows = False
        Me.DgvParams.AutoGenerateColumns = False
        Me.DgvParams.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvParams.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvParams.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvParams.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvParams.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvParams.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvParams.ColumnHeadersHeight = 24
        Me.DgvParams.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvParams.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColParamName, Me.ColParamEnabled, Me.ColParamWarningValue, Me.ColParamAlarmValue, Me.ColParamDuration, Me.IDDataGridViewTextBoxColumn, Me.GPTIDDataGridViewTextBoxColumn, Me.EnabledDataGridViewCheckBoxColumn, Me.RelayEnabledDataGridViewCheckBoxColumn, Me.WarnDataGridViewTextBoxColumn, Me.AlertDataGridViewTextBoxColumn, Me.DurDataGridViewTextBoxColumn})
        Me.DgvParams.DataSource = Me.BscGroupParams
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvParams.DefaultCellStyle = DataGridViewCellStyle5
        Me.DgvParams.EnableHeadersVisualStyles = False
        Me.DgvParams.GridColor = System.Drawing.Color.White
        Me.DgvParams.Location = New System.Drawing.Point(86, 55)
        Me.DgvParams.Margin = New System.Windows.Forms.Padding(0)
        Me.DgvParams.MultiSelect = False
        Me.DgvParams.Name = "DgvParams"
        Me.DgvParams.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvParams.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DgvParams.RowHeadersVisible = False
        Me.DgvParams.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvParams.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvParams.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvParams.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvParams.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvParams.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.DgvParams.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvParams.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DgvParams.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DgvParams.ShowEditingIcon = False
        Me.DgvParams.Size = New System.Drawing.Size(246, 72)
        Me.DgvParams.TabIndex = 167
        '
        'ColParamName
        '
        Me.ColParamName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColParamName.DataPropertyName = "GPT_ID"
        Me.ColParamName.DataSource = Me.BscGPT
        Me.ColParamName.DisplayMember = "GPT_Name"
        Me.ColParamName.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColParamName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColParamName.HeaderText = ""
        Me.ColParamName.Name = "ColParamName"
        Me.ColParamName.ReadOnly = True
        Me.ColParamName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColParamName.ValueMember = "GPT_ID"
        Me.ColParamName.Visible = False
        Me.ColParamName.Width = 5
        '
        'BscGPT
        '
        Me.BscGPT.DataMember = "GROUP_PARAM_TYPE"
        Me.BscGPT.DataSource = Me.DtsGUI
        '
        'ColParamEnabled
        '
        Me.ColParamEnabled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColParamEnabled.DataPropertyName = "RelayEnabled"
        Me.ColParamEnabled.FalseValue = "False"
        Me.ColParamEnabled.HeaderText = "R."
        Me.ColParamEnabled.MinimumWidth = 20
        Me.ColParamEnabled.Name = "ColParamEnabled"
        Me.ColParamEnabled.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColParamEnabled.ToolTipText = "Relay activation"
        Me.ColParamEnabled.TrueValue = "True"
        Me.ColParamEnabled.Width = 20
        '
        'ColParamWarningValue
        '
        Me.ColParamWarningValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColParamWarningValue.DataPropertyName = "Warn"
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = "0"
        Me.ColParamWarningValue.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColParamWarningValue.HeaderText = "Warning"
        Me.ColParamWarningValue.MaxInputLength = 3
        Me.ColParamWarningValue.MinimumWidth = 73
        Me.ColParamWarningValue.Name = "ColParamWarningValue"
        Me.ColParamWarningValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColParamWarningValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColParamWarningValue.ToolTipText = "Warning value (°C)"
        Me.ColParamWarningValue.Width = 73
        '
        'ColParamAlarmValue
        '
        Me.ColParamAlarmValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColParamAlarmValue.DataPropertyName = "Alert"
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = "0"
        Me.ColParamAlarmValue.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColParamAlarmValue.HeaderText = "Alarm"
        Me.ColParamAlarmValue.MaxInputLength = 3
        Me.ColParamAlarmValue.MinimumWidth = 73
        Me.ColParamAlarmValue.Name = "ColParamAlarmValue"
        Me.ColParamAlarmValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColParamAlarmValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColParamAlarmValue.ToolTipText = "Alarm value (°C)"
        Me.ColParamAlarmValue.Width = 73
        '
        'ColParamDuration
        '
        Me.ColParamDuration.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColParamDuration.DataPropertyName = "Dur"
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = "0"
        Me.ColParamDuration.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColParamDuration.HeaderText = "Dur. (min)"
        Me.ColParamDuration.MaxInputLength = 3
        Me.ColParamDuration.MinimumWidth = 80
        Me.ColParamDuration.Name = "ColParamDuration"
        Me.ColParamDuration.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColParamDuration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColParamDuration.ToolTipText = "Duration in minutes before triggering the alarm (0 = alarm disabled)"
        Me.ColParamDuration.Width = 80
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        '
        'GPTIDDataGridViewTextBoxColumn
        '
        Me.GPTIDDataGridViewTextBoxColumn.DataPropertyName = "GPT_ID"
        Me.GPTIDDataGridViewTextBoxColumn.HeaderText = "GPT_ID"
        Me.GPTIDDataGridViewTextBoxColumn.Name = "GPTIDDataGridViewTextBoxColumn"
        '
        'EnabledDataGridViewCheckBoxColumn
        '
        Me.EnabledDataGridViewCheckBoxColumn.DataPropertyName = "Enabled"
        Me.EnabledDataGridViewCheckBoxColumn.HeaderText = "Enabled"
        Me.EnabledDataGridViewCheckBoxColumn.Name = "EnabledDataGridViewCheckBoxColumn"
        '
        'RelayEnabledDataGridViewCheckBoxColumn
        '
        Me.RelayEnabledDataGridViewCheckBoxColumn.DataPropertyName = "RelayEnabled"
        Me.RelayEnabledDataGridViewCheckBoxColumn.HeaderText = "RelayEnabled"
        Me.RelayEnabledDataGridViewCheckBoxColumn.Name = "RelayEnabledDataGridViewCheckBoxColumn"
        '
        'WarnDataGridViewTextBoxColumn
        '
        Me.WarnDataGridViewTextBoxColumn.DataPropertyName = "Warn"
        Me.WarnDataGridViewTextBoxColumn.HeaderText = "Warn"
        Me.WarnDataGridViewTextBoxColumn.Name = "WarnDataGridViewTextBoxColumn"
        '
        'AlertDataGridViewTextBoxColumn
        '
        Me.AlertDataGridViewTextBoxColumn.DataPropertyName = "Alert"
        Me.AlertDataGridViewTextBoxColumn.HeaderText = "Alert"
        Me.AlertDataGridViewTextBoxColumn.Name = "AlertDataGridViewTextBoxColumn"
        '
        'DurDataGridViewTextBoxColumn
        '
        Me.DurDataGridViewTextBoxColumn.DataPropertyName = "Dur"
        Me.DurDataGridViewTextBoxColumn.HeaderText = "Dur"
        Me.DurDataGridViewTextBoxColumn.Name = "DurDataGridViewTextBoxColumn"
        '
        'BscGroupParams
        '
        Me.BscGroupParams.DataMember = "GROUP_PARAM"
        Me.BscGroupParams.DataSource = Me.DtsGUI
        Me.BscGroupParams.Filter = "ID = -1"
        '
        'ChkGroupPanel
        '
        Me.ChkGroupPanel.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkGroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkGroupPanel.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BscGroup, "Configured", True))
        Me.ChkGroupPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ChkGroupPanel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.ChkGroupPanel.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkGroupPanel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkGroupPanel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkGroupPanel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkGroupPanel.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkGroupPanel.Image = My.Resources.Resources.Temperature32
        Me.ChkGroupPanel.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ChkGroupPanel.Location = New System.Drawing.Point(0, 0)
        Me.ChkGroupPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkGroupPanel.Name = "ChkGroupPanel"
        Me.ChkGroupPanel.Padding = New System.Windows.Forms.Padding(20)
        Me.ChkGroupPanel.Size = New System.Drawing.Size(342, 256)
        Me.ChkGroupPanel.TabIndex = 235
        Me.ChkGroupPanel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ChkGroupPanel.UseVisualStyleBackColor = False
        '
        'TxtGroupName
        '
        Me.TxtGroupName.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.TxtGroupName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtGroupName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscGroup, "Name", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation))
        Me.TxtGroupName.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtGroupName.ForeColor = System.Drawing.Color.White
        Me.TxtGroupName.Location = New System.Drawing.Point(28, 15)
        Me.TxtGroupName.Name = "TxtGroupName"
        Me.TxtGroupName.Size = New System.Drawing.Size(173, 20)
        Me.TxtGroupName.TabIndex = 236
        Me.TxtGroupName.Text = "GROUP OFF"
        '
        'LblDeviation
        '
        Me.LblDeviation.AutoSize = True
        Me.LblDeviation.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblDeviation.Location = New System.Drawing.Point(23, 104)
        Me.LblDeviation.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDeviation.Name = "LblDeviation"
        Me.LblDeviation.Size = New System.Drawing.Size(62, 17)
        Me.LblDeviation.TabIndex = 239
        Me.LblDeviation.Text = "Dev. (°C)"
        Me.LblDeviation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOverheating
        '
        Me.LblOverheating.AutoSize = True
        Me.LblOverheating.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblOverheating.Location = New System.Drawing.Point(16, 82)
        Me.LblOverheating.Margin = New System.Windows.Forms.Padding(0)
        Me.LblOverheating.Name = "LblOverheating"
        Me.LblOverheating.Size = New System.Drawing.Size(69, 17)
        Me.LblOverheating.TabIndex = 240
        Me.LblOverheating.Text = "Ov. H. (°C)"
        Me.LblOverheating.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblAntPair
        '
        Me.LblAntPair.AutoSize = True
        Me.LblAntPair.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblAntPair.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblAntPair.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.LblAntPair.Location = New System.Drawing.Point(159, 15)
        Me.LblAntPair.Margin = New System.Windows.Forms.Padding(0)
        Me.LblAntPair.Name = "LblAntPair"
        Me.LblAntPair.Size = New System.Drawing.Size(136, 19)
        Me.LblAntPair.TabIndex = 241
        Me.LblAntPair.Text = "Antenna pair ---"
        Me.LblAntPair.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Image
        '
        Me.Image.HeaderText = ""
        Me.Image.Image = My.Resources.Resources.TSA_EV
        Me.Image.MinimumWidth = 32
        Me.Image.Name = "Image"
        Me.Image.ReadOnly = True
        Me.Image.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Image.Width = 32
        '
        'ColSAWModbusAddress
        '
        Me.ColSAWModbusAddress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWModbusAddress.DataPropertyName = "ModbusAddress"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColSAWModbusAddress.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColSAWModbusAddress.HeaderText = "@"
        Me.ColSAWModbusAddress.MaxInputLength = 5
        Me.ColSAWModbusAddress.MinimumWidth = 45
        Me.ColSAWModbusAddress.Name = "ColSAWModbusAddress"
        Me.ColSAWModbusAddress.ReadOnly = True
        Me.ColSAWModbusAddress.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWModbusAddress.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSAWModbusAddress.ToolTipText = "Modbus register to read the temperature measurements"
        Me.ColSAWModbusAddress.Width = 45
        '
        'ColSAWProductID
        '
        Me.ColSAWProductID.AutoComplete = False
        Me.ColSAWProductID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWProductID.DataPropertyName = "ProductID"
        Me.ColSAWProductID.DataSource = Me.BscSawType
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColSAWProductID.DefaultCellStyle = DataGridViewCellStyle11
        Me.ColSAWProductID.DisplayMember = "ProductString"
        Me.ColSAWProductID.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColSAWProductID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColSAWProductID.HeaderText = "Product"
        Me.ColSAWProductID.MinimumWidth = 90
        Me.ColSAWProductID.Name = "ColSAWProductID"
        Me.ColSAWProductID.ReadOnly = True
        Me.ColSAWProductID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWProductID.ToolTipText = "Product reference"
        Me.ColSAWProductID.ValueMember = "ProductID"
        Me.ColSAWProductID.Width = 90
        '
        'ColSAWName
        '
        Me.ColSAWName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWName.DataPropertyName = "SAWName"
        Me.ColSAWName.HeaderText = "Name"
        Me.ColSAWName.MaxInputLength = 30
        Me.ColSAWName.MinimumWidth = 153
        Me.ColSAWName.Name = "ColSAWName"
        Me.ColSAWName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSAWName.ToolTipText = "Sensor name (click to edit)"
        Me.ColSAWName.Width = 153
        '
        'SNHTRDataGridViewTextBoxColumn
        '
        Me.SNHTRDataGridViewTextBoxColumn.DataPropertyName = "SN_HTR"
        Me.SNHTRDataGridViewTextBoxColumn.HeaderText = "SN_HTR"
        Me.SNHTRDataGridViewTextBoxColumn.Name = "SNHTRDataGridViewTextBoxColumn"
        '
        'IDDataGridViewTextBoxColumn1
        '
        Me.IDDataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn1.Name = "IDDataGridViewTextBoxColumn1"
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
        'SensorGroup
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Controls.Add(Me.LblAntPair)
        Me.Controls.Add(Me.DgvParams)
        Me.Controls.Add(Me.LblDeviation)
        Me.Controls.Add(Me.LblOverheating)
        Me.Controls.Add(Me.DgvSAW)
        Me.Controls.Add(Me.TxtGroupName)
        Me.Controls.Add(Me.CboGroupType)
        Me.Controls.Add(Me.CboAntPair)
        Me.Controls.Add(Me.ChkGroupPanel)
        Me.ForeColor = System.Drawing.Color.White
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SensorGroup"
        Me.Size = New System.Drawing.Size(342, 256)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscGroupType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvSAW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bscSAW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvParams, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscGPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscGroupParams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BscGroupParams.Sort = "GPT_ID asc"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents CboGroupType As System.Windows.Forms.ComboBox
    Protected Friend WithEvents DgvSAW As System.Windows.Forms.DataGridView
    Protected Friend WithEvents CboAntPair As System.Windows.Forms.ComboBox
    Protected Friend WithEvents ToolTip_Description As System.Windows.Forms.ToolTip
    Protected Friend WithEvents bscSAW As System.Windows.Forms.BindingSource
    Protected Friend WithEvents DgvParams As System.Windows.Forms.DataGridView
    Protected Friend WithEvents BscGroupParams As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscGroupType As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscGPT As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscSawType As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscAnt As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscGroup As System.Windows.Forms.BindingSource
    Friend WithEvents ChkGroupPanel As System.Windows.Forms.CheckBox
    Friend WithEvents TxtGroupName As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblDeviation As System.Windows.Forms.Label
    Protected Friend WithEvents LblOverheating As System.Windows.Forms.Label
    Protected Friend WithEvents LblAntPair As System.Windows.Forms.Label
    Friend WithEvents ColParamName As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColParamEnabled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ColParamWarningValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColParamAlarmValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColParamDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GPTIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EnabledDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents RelayEnabledDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents WarnDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlertDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DurDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Image As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ColSAWModbusAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSAWProductID As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColSAWName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNHTRDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNSAWDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AntPairDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConfiguredDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SAWNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseCodeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseOverrideDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseCommitDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseOffsetDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CommissionedDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ForcedPhaseDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Rsn0f0DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn0CTF1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn0CTF2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn1f0DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn1CTF1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rsn1CTF2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OffsetTempDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MeasTempDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagTempDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagResultDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FastAlgoDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DateLastPubDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagImageDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiagRefreshImageDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseChosenDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseDegreeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PhaseToSetDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModbusAddressDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CommitStatusDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn


End Class
