<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class HTRSynt
    Inherits GUIComponents.HTRBasePage

    'Remarque : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BscAnt = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscChannel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscPDD = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscGroup = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscSawType = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscSAW = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnEditReport = New System.Windows.Forms.Button()
        Me.DgvSAW = New System.Windows.Forms.DataGridView()
        Me.BscPhases = New System.Windows.Forms.BindingSource(Me.components)
        Me.DgvPDD = New System.Windows.Forms.DataGridView()
        Me.ColPDDIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColPDDAntPair = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColPDDChanID = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColPDDFreq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPDDOffset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPDDBaseLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPDDRefLvl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPDDCal = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.LblSAWSensors = New System.Windows.Forms.Label()
        Me.LblPartialDischarge = New System.Windows.Forms.Label()
        Me.ChkMeasurementMode = New System.Windows.Forms.CheckBox()
        Me.ColSAWIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColSAWProd = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColSAWSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSAWGroup = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColSAWAntPair = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColSAWModReg = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSAWWorkPt = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.ColSAWCom = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscPDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvSAW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscPhases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvPDD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BscAnt
        '
        Me.BscAnt.DataMember = "ANTENNAPAIR"
        Me.BscAnt.DataSource = Me.DtsGUI
        '
        'BscChannel
        '
        Me.BscChannel.DataMember = "PDD_CHANNEL"
        Me.BscChannel.DataSource = Me.DtsGUI
        '
        'BscPDD
        '
        Me.BscPDD.DataMember = "PDD_INSTALL"
        Me.BscPDD.DataSource = Me.DtsGUI
        Me.BscPDD.Filter = "SN_HTR = 0"
        Me.BscPDD.Sort = ""
        '
        'BscGroup
        '
        Me.BscGroup.DataMember = "GROUP"
        Me.BscGroup.DataSource = Me.DtsGUI
        Me.BscGroup.Filter = "SN_HTR = 0"
        Me.BscGroup.Sort = ""
        '
        'BscSawType
        '
        Me.BscSawType.DataMember = "SAW_TYPE"
        Me.BscSawType.DataSource = Me.DtsGUI
        '
        'BscSAW
        '
        Me.BscSAW.DataMember = "HTR_SAW"
        Me.BscSAW.DataSource = Me.DtsGUI
        Me.BscSAW.Filter = "SN_HTR = 0"
        '
        'BtnEditReport
        '
        Me.BtnEditReport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnEditReport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.BtnEditReport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnEditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEditReport.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEditReport.ForeColor = System.Drawing.SystemColors.Highlight
        Me.BtnEditReport.Location = New System.Drawing.Point(806, 516)
        Me.BtnEditReport.Margin = New System.Windows.Forms.Padding(30)
        Me.BtnEditReport.Name = "BtnEditReport"
        Me.BtnEditReport.Size = New System.Drawing.Size(128, 32)
        Me.BtnEditReport.TabIndex = 5
        Me.BtnEditReport.Text = "EDIT REPORT"
        Me.BtnEditReport.UseVisualStyleBackColor = True
        '
        'DgvSAW
        '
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
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSAW.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvSAW.ColumnHeadersHeight = 24
        Me.DgvSAW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvSAW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColSAWIcon, Me.ColSAWProd, Me.ColSAWSN, Me.ColSAWGroup, Me.ColSAWAntPair, Me.ColSAWModReg, Me.ColSAWWorkPt, Me.ColSAWCom})
        Me.DgvSAW.DataSource = Me.BscSAW
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvSAW.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvSAW.EnableHeadersVisualStyles = False
        Me.DgvSAW.GridColor = System.Drawing.Color.White
        Me.DgvSAW.Location = New System.Drawing.Point(30, 80)
        Me.DgvSAW.Margin = New System.Windows.Forms.Padding(30, 0, 30, 30)
        Me.DgvSAW.MultiSelect = False
        Me.DgvSAW.Name = "DgvSAW"
        Me.DgvSAW.ReadOnly = True
        Me.DgvSAW.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DgvSAW.RowHeadersVisible = False
        Me.DgvSAW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvSAW.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSAW.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvSAW.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DgvSAW.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvSAW.RowTemplate.Height = 32
        Me.DgvSAW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvSAW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvSAW.ShowEditingIcon = False
        Me.DgvSAW.Size = New System.Drawing.Size(1220, 150)
        Me.DgvSAW.TabIndex = 1
        '
        'BscPhases
        '
        Me.BscPhases.DataMember = "PHASES"
        Me.BscPhases.DataSource = Me.DtsGUI
        '
        'DgvPDD
        '
        Me.DgvPDD.AllowUserToAddRows = False
        Me.DgvPDD.AllowUserToDeleteRows = False
        Me.DgvPDD.AllowUserToResizeColumns = False
        Me.DgvPDD.AllowUserToResizeRows = False
        Me.DgvPDD.AutoGenerateColumns = False
        Me.DgvPDD.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvPDD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvPDD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvPDD.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvPDD.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPDD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvPDD.ColumnHeadersHeight = 24
        Me.DgvPDD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvPDD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColPDDIcon, Me.ColPDDAntPair, Me.ColPDDChanID, Me.ColPDDFreq, Me.ColPDDOffset, Me.ColPDDBaseLevel, Me.ColPDDRefLvl, Me.ColPDDCal})
        Me.DgvPDD.DataSource = Me.BscPDD
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvPDD.DefaultCellStyle = DataGridViewCellStyle4
        Me.DgvPDD.EnableHeadersVisualStyles = False
        Me.DgvPDD.GridColor = System.Drawing.Color.White
        Me.DgvPDD.Location = New System.Drawing.Point(30, 340)
        Me.DgvPDD.Margin = New System.Windows.Forms.Padding(30, 0, 30, 30)
        Me.DgvPDD.MultiSelect = False
        Me.DgvPDD.Name = "DgvPDD"
        Me.DgvPDD.ReadOnly = True
        Me.DgvPDD.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DgvPDD.RowHeadersVisible = False
        Me.DgvPDD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvPDD.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvPDD.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvPDD.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DgvPDD.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvPDD.RowTemplate.Height = 32
        Me.DgvPDD.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvPDD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvPDD.ShowEditingIcon = False
        Me.DgvPDD.Size = New System.Drawing.Size(1220, 150)
        Me.DgvPDD.TabIndex = 3
        '
        'ColPDDIcon
        '
        Me.ColPDDIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColPDDIcon.DefaultCellStyle = DataGridViewCellStyle5
        Me.ColPDDIcon.HeaderText = ""
        Me.ColPDDIcon.Image = My.Resources.Resources.PDSensor16
        Me.ColPDDIcon.MinimumWidth = 32
        Me.ColPDDIcon.Name = "ColPDDIcon"
        Me.ColPDDIcon.ReadOnly = True
        Me.ColPDDIcon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDIcon.Width = 32
        '
        'ColPDDAntPair
        '
        Me.ColPDDAntPair.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColPDDAntPair.DataPropertyName = "ID"
        Me.ColPDDAntPair.DataSource = Me.BscAnt
        Me.ColPDDAntPair.DisplayMember = "AntPairName"
        Me.ColPDDAntPair.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColPDDAntPair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColPDDAntPair.HeaderText = "Antenna pair"
        Me.ColPDDAntPair.MinimumWidth = 128
        Me.ColPDDAntPair.Name = "ColPDDAntPair"
        Me.ColPDDAntPair.ReadOnly = True
        Me.ColPDDAntPair.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDAntPair.ToolTipText = "Antenna pair"
        Me.ColPDDAntPair.ValueMember = "AntPair"
        Me.ColPDDAntPair.Width = 128
        '
        'ColPDDChanID
        '
        Me.ColPDDChanID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColPDDChanID.DataPropertyName = "ChannelID"
        Me.ColPDDChanID.DataSource = Me.BscChannel
        Me.ColPDDChanID.DisplayMember = "ChnName"
        Me.ColPDDChanID.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColPDDChanID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColPDDChanID.HeaderText = "Channel"
        Me.ColPDDChanID.MinimumWidth = 192
        Me.ColPDDChanID.Name = "ColPDDChanID"
        Me.ColPDDChanID.ReadOnly = True
        Me.ColPDDChanID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDChanID.ToolTipText = "Channel band"
        Me.ColPDDChanID.ValueMember = "ChnID"
        Me.ColPDDChanID.Width = 192
        '
        'ColPDDFreq
        '
        Me.ColPDDFreq.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColPDDFreq.DataPropertyName = "Frequency"
        DataGridViewCellStyle6.Format = "#### ### ##0 Hz"
        DataGridViewCellStyle6.NullValue = "---"
        Me.ColPDDFreq.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColPDDFreq.HeaderText = "Frequency"
        Me.ColPDDFreq.MaxInputLength = 16
        Me.ColPDDFreq.MinimumWidth = 128
        Me.ColPDDFreq.Name = "ColPDDFreq"
        Me.ColPDDFreq.ReadOnly = True
        Me.ColPDDFreq.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDFreq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPDDFreq.ToolTipText = "Central frequency (Hz)"
        Me.ColPDDFreq.Width = 128
        '
        'ColPDDOffset
        '
        Me.ColPDDOffset.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColPDDOffset.DataPropertyName = "Offset"
        DataGridViewCellStyle7.Format = "###0"
        DataGridViewCellStyle7.NullValue = "---"
        Me.ColPDDOffset.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColPDDOffset.HeaderText = "Offset"
        Me.ColPDDOffset.MaxInputLength = 4
        Me.ColPDDOffset.MinimumWidth = 128
        Me.ColPDDOffset.Name = "ColPDDOffset"
        Me.ColPDDOffset.ReadOnly = True
        Me.ColPDDOffset.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDOffset.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPDDOffset.ToolTipText = "Measured offset"
        Me.ColPDDOffset.Width = 128
        '
        'ColPDDBaseLevel
        '
        Me.ColPDDBaseLevel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColPDDBaseLevel.DataPropertyName = "BaseLevel"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = "---"
        Me.ColPDDBaseLevel.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColPDDBaseLevel.HeaderText = "Base level"
        Me.ColPDDBaseLevel.MinimumWidth = 128
        Me.ColPDDBaseLevel.Name = "ColPDDBaseLevel"
        Me.ColPDDBaseLevel.ReadOnly = True
        Me.ColPDDBaseLevel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDBaseLevel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPDDBaseLevel.ToolTipText = "Measured base level"
        Me.ColPDDBaseLevel.Width = 128
        '
        'ColPDDRefLvl
        '
        Me.ColPDDRefLvl.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColPDDRefLvl.DataPropertyName = "RefLevel"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = "---"
        Me.ColPDDRefLvl.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColPDDRefLvl.HeaderText = "Reference level"
        Me.ColPDDRefLvl.MinimumWidth = 128
        Me.ColPDDRefLvl.Name = "ColPDDRefLvl"
        Me.ColPDDRefLvl.ReadOnly = True
        Me.ColPDDRefLvl.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDRefLvl.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColPDDRefLvl.ToolTipText = "Measured reference level"
        Me.ColPDDRefLvl.Width = 128
        '
        'ColPDDCal
        '
        Me.ColPDDCal.DataPropertyName = "Calibrated"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.NullValue = False
        Me.ColPDDCal.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColPDDCal.HeaderText = "Calibrated"
        Me.ColPDDCal.MinimumWidth = 358
        Me.ColPDDCal.Name = "ColPDDCal"
        Me.ColPDDCal.ReadOnly = True
        Me.ColPDDCal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColPDDCal.ToolTipText = "Calibration status"
        Me.ColPDDCal.Width = 358
        '
        'LblSAWSensors
        '
        Me.LblSAWSensors.AutoSize = True
        Me.LblSAWSensors.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblSAWSensors.Location = New System.Drawing.Point(30, 30)
        Me.LblSAWSensors.Margin = New System.Windows.Forms.Padding(30)
        Me.LblSAWSensors.Name = "LblSAWSensors"
        Me.LblSAWSensors.Size = New System.Drawing.Size(113, 19)
        Me.LblSAWSensors.TabIndex = 0
        Me.LblSAWSensors.Text = "SAW SENSORS"
        '
        'LblPartialDischarge
        '
        Me.LblPartialDischarge.AutoSize = True
        Me.LblPartialDischarge.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblPartialDischarge.Location = New System.Drawing.Point(30, 290)
        Me.LblPartialDischarge.Margin = New System.Windows.Forms.Padding(30)
        Me.LblPartialDischarge.Name = "LblPartialDischarge"
        Me.LblPartialDischarge.Size = New System.Drawing.Size(161, 19)
        Me.LblPartialDischarge.TabIndex = 2
        Me.LblPartialDischarge.Text = "PARTIAL DISCHARGE"
        '
        'ChkMeasurementMode
        '
        Me.ChkMeasurementMode.Appearance = System.Windows.Forms.Appearance.Button
        Me.ChkMeasurementMode.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.ChkMeasurementMode.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.ChkMeasurementMode.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ChkMeasurementMode.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ChkMeasurementMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkMeasurementMode.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkMeasurementMode.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ChkMeasurementMode.Location = New System.Drawing.Point(994, 516)
        Me.ChkMeasurementMode.Margin = New System.Windows.Forms.Padding(30)
        Me.ChkMeasurementMode.Name = "ChkMeasurementMode"
        Me.ChkMeasurementMode.Size = New System.Drawing.Size(256, 32)
        Me.ChkMeasurementMode.TabIndex = 4
        Me.ChkMeasurementMode.Text = "START MEASUREMENT MODE"
        Me.ChkMeasurementMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ChkMeasurementMode.UseVisualStyleBackColor = True
        '
        'ColSAWIcon
        '
        Me.ColSAWIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ColSAWIcon.DefaultCellStyle = DataGridViewCellStyle11
        Me.ColSAWIcon.HeaderText = ""
        Me.ColSAWIcon.Image = My.Resources.Resources.TSA_EV
        Me.ColSAWIcon.MinimumWidth = 32
        Me.ColSAWIcon.Name = "ColSAWIcon"
        Me.ColSAWIcon.ReadOnly = True
        Me.ColSAWIcon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWIcon.Width = 32
        '
        'ColSAWProd
        '
        Me.ColSAWProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWProd.DataPropertyName = "ProductID"
        Me.ColSAWProd.DataSource = Me.BscSawType
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Century Gothic", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ColSAWProd.DefaultCellStyle = DataGridViewCellStyle12
        Me.ColSAWProd.DisplayMember = "ProductString"
        Me.ColSAWProd.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColSAWProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColSAWProd.HeaderText = "Product"
        Me.ColSAWProd.MinimumWidth = 128
        Me.ColSAWProd.Name = "ColSAWProd"
        Me.ColSAWProd.ReadOnly = True
        Me.ColSAWProd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWProd.ToolTipText = "Product reference"
        Me.ColSAWProd.ValueMember = "ProductID"
        Me.ColSAWProd.Width = 128
        '
        'ColSAWSN
        '
        Me.ColSAWSN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWSN.DataPropertyName = "SN_SAW"
        Me.ColSAWSN.HeaderText = "Serial number"
        Me.ColSAWSN.MinimumWidth = 190
        Me.ColSAWSN.Name = "ColSAWSN"
        Me.ColSAWSN.ReadOnly = True
        Me.ColSAWSN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWSN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSAWSN.ToolTipText = "Sensor serial number"
        Me.ColSAWSN.Width = 190
        '
        'ColSAWGroup
        '
        Me.ColSAWGroup.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWGroup.DataPropertyName = "GroupID"
        Me.ColSAWGroup.DataSource = Me.BscGroup
        DataGridViewCellStyle13.NullValue = "---"
        Me.ColSAWGroup.DefaultCellStyle = DataGridViewCellStyle13
        Me.ColSAWGroup.DisplayMember = "Name"
        Me.ColSAWGroup.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColSAWGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColSAWGroup.HeaderText = "Group"
        Me.ColSAWGroup.MinimumWidth = 128
        Me.ColSAWGroup.Name = "ColSAWGroup"
        Me.ColSAWGroup.ReadOnly = True
        Me.ColSAWGroup.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWGroup.ToolTipText = "Sensors group"
        Me.ColSAWGroup.ValueMember = "ID"
        Me.ColSAWGroup.Width = 128
        '
        'ColSAWAntPair
        '
        Me.ColSAWAntPair.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWAntPair.DataPropertyName = "AntPair"
        Me.ColSAWAntPair.DataSource = Me.BscAnt
        DataGridViewCellStyle14.NullValue = "---"
        Me.ColSAWAntPair.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColSAWAntPair.DisplayMember = "AntPairName"
        Me.ColSAWAntPair.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColSAWAntPair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColSAWAntPair.HeaderText = "Antenna pair"
        Me.ColSAWAntPair.MinimumWidth = 128
        Me.ColSAWAntPair.Name = "ColSAWAntPair"
        Me.ColSAWAntPair.ReadOnly = True
        Me.ColSAWAntPair.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWAntPair.ToolTipText = "Antenna pair"
        Me.ColSAWAntPair.ValueMember = "AntPair"
        Me.ColSAWAntPair.Width = 128
        '
        'ColSAWModReg
        '
        Me.ColSAWModReg.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWModReg.DataPropertyName = "ModbusAddress"
        DataGridViewCellStyle15.Format = "@####0"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.ColSAWModReg.DefaultCellStyle = DataGridViewCellStyle15
        Me.ColSAWModReg.HeaderText = "Modbus register"
        Me.ColSAWModReg.MinimumWidth = 128
        Me.ColSAWModReg.Name = "ColSAWModReg"
        Me.ColSAWModReg.ReadOnly = True
        Me.ColSAWModReg.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWModReg.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSAWModReg.ToolTipText = "Modbus register to read the sensor measurements"
        Me.ColSAWModReg.Width = 128
        '
        'ColSAWWorkPt
        '
        Me.ColSAWWorkPt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWWorkPt.DataPropertyName = "PhaseCommit"
        Me.ColSAWWorkPt.DataSource = Me.BscPhases
        DataGridViewCellStyle16.NullValue = "---"
        Me.ColSAWWorkPt.DefaultCellStyle = DataGridViewCellStyle16
        Me.ColSAWWorkPt.DisplayMember = "PHASE_NAME"
        Me.ColSAWWorkPt.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColSAWWorkPt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColSAWWorkPt.HeaderText = "Working point"
        Me.ColSAWWorkPt.MinimumWidth = 128
        Me.ColSAWWorkPt.Name = "ColSAWWorkPt"
        Me.ColSAWWorkPt.ReadOnly = True
        Me.ColSAWWorkPt.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWWorkPt.ToolTipText = "Sensor commissioning working point"
        Me.ColSAWWorkPt.ValueMember = "ID_PHASE"
        Me.ColSAWWorkPt.Width = 128
        '
        'ColSAWCom
        '
        Me.ColSAWCom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSAWCom.DataPropertyName = "Commissioned"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.NullValue = False
        Me.ColSAWCom.DefaultCellStyle = DataGridViewCellStyle17
        Me.ColSAWCom.FalseValue = "False"
        Me.ColSAWCom.HeaderText = "Commissioned"
        Me.ColSAWCom.MinimumWidth = 358
        Me.ColSAWCom.Name = "ColSAWCom"
        Me.ColSAWCom.ReadOnly = True
        Me.ColSAWCom.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSAWCom.ToolTipText = "Commissioning status"
        Me.ColSAWCom.TrueValue = "True"
        Me.ColSAWCom.Width = 358
        '
        'HTRSynt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.ChkMeasurementMode)
        Me.Controls.Add(Me.LblPartialDischarge)
        Me.Controls.Add(Me.LblSAWSensors)
        Me.Controls.Add(Me.BtnEditReport)
        Me.Controls.Add(Me.DgvSAW)
        Me.Controls.Add(Me.DgvPDD)
        Me.Name = "HTRSynt"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscPDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvSAW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscPhases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvPDD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents BscSAW As BindingSource
    Friend WithEvents BscPDD As BindingSource
    Friend WithEvents BscGroup As BindingSource
    Friend WithEvents BscAnt As BindingSource
    Friend WithEvents BscSawType As BindingSource
    Friend WithEvents BscChannel As BindingSource
    Friend WithEvents BtnEditReport As Button
    Friend WithEvents LblSAWSensors As Label
    Friend WithEvents LblPartialDischarge As Label
    Protected Friend WithEvents DgvSAW As DataGridView
    Protected Friend WithEvents DgvPDD As DataGridView
    Friend WithEvents ChkMeasurementMode As CheckBox
    Protected Friend WithEvents BscPhases As BindingSource
    Friend WithEvents ColPDDIcon As DataGridViewImageColumn
    Friend WithEvents ColPDDAntPair As DataGridViewComboBoxColumn
    Friend WithEvents ColPDDChanID As DataGridViewComboBoxColumn
    Friend WithEvents ColPDDFreq As DataGridViewTextBoxColumn
    Friend WithEvents ColPDDOffset As DataGridViewTextBoxColumn
    Friend WithEvents ColPDDBaseLevel As DataGridViewTextBoxColumn
    Friend WithEvents ColPDDRefLvl As DataGridViewTextBoxColumn
    Friend WithEvents ColPDDCal As DataGridViewCheckBoxColumn
    Friend WithEvents ColSAWIcon As DataGridViewImageColumn
    Friend WithEvents ColSAWProd As DataGridViewComboBoxColumn
    Friend WithEvents ColSAWSN As DataGridViewTextBoxColumn
    Friend WithEvents ColSAWGroup As DataGridViewComboBoxColumn
    Friend WithEvents ColSAWAntPair As DataGridViewComboBoxColumn
    Friend WithEvents ColSAWModReg As DataGridViewTextBoxColumn
    Friend WithEvents ColSAWWorkPt As DataGridViewComboBoxColumn
    Friend WithEvents ColSAWCom As DataGridViewCheckBoxColumn
End Class
