<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PageConfigHTR
    Inherits PageConfigBase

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
        Me.PcbItemPicture = New System.Windows.Forms.PictureBox()
        Me.LblBatteryStatistics = New System.Windows.Forms.Label()
        Me.LblSDCardStatistics = New System.Windows.Forms.Label()
        Me.BtnSettingsHTR = New System.Windows.Forms.Button()
        Me.LblRS485StopBits = New System.Windows.Forms.Label()
        Me.LblRS485Parity = New System.Windows.Forms.Label()
        Me.LblRS485BaudRate = New System.Windows.Forms.Label()
        Me.CboRS485StopBitsHTR = New System.Windows.Forms.ComboBox()
        Me.CboRS485ParityHTR = New System.Windows.Forms.ComboBox()
        Me.CboRS485BaudRateHTR = New System.Windows.Forms.ComboBox()
        Me.BtnSettingsRS485HTR = New System.Windows.Forms.Button()
        Me.LblDefaultGateway = New System.Windows.Forms.Label()
        Me.LblSubnetMask = New System.Windows.Forms.Label()
        Me.LblIPAddress = New System.Windows.Forms.Label()
        Me.BtnEthernetHTR = New System.Windows.Forms.Button()
        Me.OfdFirmware = New System.Windows.Forms.OpenFileDialog()
        Me.LblHTRProductAndSN = New System.Windows.Forms.Label()
        Me.TxtHTRName = New System.Windows.Forms.TextBox()
        Me.CboRS485AddressHTR = New System.Windows.Forms.ComboBox()
        Me.LblRS485Address = New System.Windows.Forms.Label()
        Me.LblHTRName = New System.Windows.Forms.Label()
        Me.LblCurDateTime = New System.Windows.Forms.Label()
        Me.LklReset = New System.Windows.Forms.LinkLabel()
        Me.LklEraseDB = New System.Windows.Forms.LinkLabel()
        Me.LklUpdateMainFW = New System.Windows.Forms.LinkLabel()
        Me.LklUpdatePDDFW = New System.Windows.Forms.LinkLabel()
        Me.LklDownloadDB = New System.Windows.Forms.LinkLabel()
        Me.LklUploadDB = New System.Windows.Forms.LinkLabel()
        Me.LklApplyEthernet = New System.Windows.Forms.LinkLabel()
        Me.PrbBatteryHealth = New GUIComponents.HorProgBar()
        Me.PrbSDCardSizeHTR = New GUIComponents.HorProgBar()
        Me.TxtIPDefaultGatewayHTR = New GUIComponents.AdvIPAddTextBox()
        Me.TxtIPSubnetMaskHTR = New GUIComponents.AdvIPAddTextBox()
        Me.TxtIPAddressHTR = New GUIComponents.AdvIPAddTextBox()
        Me.LklDefaultEthernetSettings = New System.Windows.Forms.LinkLabel()
        Me.RbtFahrenheit = New System.Windows.Forms.RadioButton()
        Me.RbtCelsius = New System.Windows.Forms.RadioButton()
        Me.LblMainBoardFW = New System.Windows.Forms.Label()
        Me.LblPDDBoardFW = New System.Windows.Forms.Label()
        Me.LblCurDateTimeValue = New System.Windows.Forms.Label()
        Me.LblTempUnit = New System.Windows.Forms.Label()
        Me.DateTimeToSet = New GUIComponents.AdvDateTimePick()
        Me.LblDateTimeToSet = New System.Windows.Forms.Label()
        Me.TmrClock = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PcbItemPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PcbItemPicture
        '
        Me.PcbItemPicture.BackColor = System.Drawing.Color.Transparent
        Me.PcbItemPicture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PcbItemPicture.Cursor = System.Windows.Forms.Cursors.Default
        Me.PcbItemPicture.Location = New System.Drawing.Point(190, 156)
        Me.PcbItemPicture.Margin = New System.Windows.Forms.Padding(10)
        Me.PcbItemPicture.Name = "PcbItemPicture"
        Me.PcbItemPicture.Size = New System.Drawing.Size(256, 256)
        Me.PcbItemPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PcbItemPicture.TabIndex = 98
        Me.PcbItemPicture.TabStop = False
        '
        'LblBatteryStatistics
        '
        Me.LblBatteryStatistics.Image = My.Resources.BatteryFull32
        Me.LblBatteryStatistics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblBatteryStatistics.Location = New System.Drawing.Point(190, 495)
        Me.LblBatteryStatistics.Name = "LblBatteryStatistics"
        Me.LblBatteryStatistics.Size = New System.Drawing.Size(256, 30)
        Me.LblBatteryStatistics.TabIndex = 29
        Me.LblBatteryStatistics.Text = "            Checking the battery..."
        '
        'LblSDCardStatistics
        '
        Me.LblSDCardStatistics.Image = My.Resources.MicroSD32
        Me.LblSDCardStatistics.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblSDCardStatistics.Location = New System.Drawing.Point(190, 440)
        Me.LblSDCardStatistics.Name = "LblSDCardStatistics"
        Me.LblSDCardStatistics.Size = New System.Drawing.Size(256, 30)
        Me.LblSDCardStatistics.TabIndex = 27
        Me.LblSDCardStatistics.Text = "            Checking the µSD card..."
        '
        'BtnSettingsHTR
        '
        Me.BtnSettingsHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettingsHTR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSettingsHTR.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnSettingsHTR.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnSettingsHTR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettingsHTR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettingsHTR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSettingsHTR.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSettingsHTR.Image = My.Resources.Transceiver32
        Me.BtnSettingsHTR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSettingsHTR.Location = New System.Drawing.Point(647, 30)
        Me.BtnSettingsHTR.Margin = New System.Windows.Forms.Padding(10)
        Me.BtnSettingsHTR.Name = "BtnSettingsHTR"
        Me.BtnSettingsHTR.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnSettingsHTR.Size = New System.Drawing.Size(600, 160)
        Me.BtnSettingsHTR.TabIndex = 31
        Me.BtnSettingsHTR.Text = "SETTINGS"
        Me.BtnSettingsHTR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnSettingsHTR.UseVisualStyleBackColor = False
        '
        'LblRS485StopBits
        '
        Me.LblRS485StopBits.AutoSize = True
        Me.LblRS485StopBits.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblRS485StopBits.Location = New System.Drawing.Point(1106, 319)
        Me.LblRS485StopBits.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRS485StopBits.Name = "LblRS485StopBits"
        Me.LblRS485StopBits.Size = New System.Drawing.Size(60, 17)
        Me.LblRS485StopBits.TabIndex = 12
        Me.LblRS485StopBits.Text = "Stop bits"
        Me.LblRS485StopBits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRS485Parity
        '
        Me.LblRS485Parity.AutoSize = True
        Me.LblRS485Parity.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblRS485Parity.Location = New System.Drawing.Point(1106, 295)
        Me.LblRS485Parity.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRS485Parity.Name = "LblRS485Parity"
        Me.LblRS485Parity.Size = New System.Drawing.Size(41, 17)
        Me.LblRS485Parity.TabIndex = 10
        Me.LblRS485Parity.Text = "Parity"
        Me.LblRS485Parity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblRS485BaudRate
        '
        Me.LblRS485BaudRate.AutoSize = True
        Me.LblRS485BaudRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblRS485BaudRate.Location = New System.Drawing.Point(1106, 271)
        Me.LblRS485BaudRate.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRS485BaudRate.Name = "LblRS485BaudRate"
        Me.LblRS485BaudRate.Size = New System.Drawing.Size(63, 17)
        Me.LblRS485BaudRate.TabIndex = 8
        Me.LblRS485BaudRate.Text = "Baudrate"
        Me.LblRS485BaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CboRS485StopBitsHTR
        '
        Me.CboRS485StopBitsHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.CboRS485StopBitsHTR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboRS485StopBitsHTR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRS485StopBitsHTR.ForeColor = System.Drawing.Color.White
        Me.CboRS485StopBitsHTR.FormattingEnabled = True
        Me.CboRS485StopBitsHTR.IntegralHeight = False
        Me.CboRS485StopBitsHTR.Location = New System.Drawing.Point(970, 316)
        Me.CboRS485StopBitsHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.CboRS485StopBitsHTR.MaxLength = 4
        Me.CboRS485StopBitsHTR.Name = "CboRS485StopBitsHTR"
        Me.CboRS485StopBitsHTR.Size = New System.Drawing.Size(128, 25)
        Me.CboRS485StopBitsHTR.TabIndex = 11
        '
        'CboRS485ParityHTR
        '
        Me.CboRS485ParityHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.CboRS485ParityHTR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboRS485ParityHTR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRS485ParityHTR.ForeColor = System.Drawing.Color.White
        Me.CboRS485ParityHTR.FormattingEnabled = True
        Me.CboRS485ParityHTR.IntegralHeight = False
        Me.CboRS485ParityHTR.Location = New System.Drawing.Point(970, 292)
        Me.CboRS485ParityHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.CboRS485ParityHTR.MaxLength = 4
        Me.CboRS485ParityHTR.Name = "CboRS485ParityHTR"
        Me.CboRS485ParityHTR.Size = New System.Drawing.Size(128, 25)
        Me.CboRS485ParityHTR.TabIndex = 9
        '
        'CboRS485BaudRateHTR
        '
        Me.CboRS485BaudRateHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.CboRS485BaudRateHTR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboRS485BaudRateHTR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRS485BaudRateHTR.ForeColor = System.Drawing.Color.White
        Me.CboRS485BaudRateHTR.FormattingEnabled = True
        Me.CboRS485BaudRateHTR.IntegralHeight = False
        Me.CboRS485BaudRateHTR.Location = New System.Drawing.Point(970, 268)
        Me.CboRS485BaudRateHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.CboRS485BaudRateHTR.MaxLength = 6
        Me.CboRS485BaudRateHTR.Name = "CboRS485BaudRateHTR"
        Me.CboRS485BaudRateHTR.Size = New System.Drawing.Size(128, 25)
        Me.CboRS485BaudRateHTR.TabIndex = 7
        '
        'BtnSettingsRS485HTR
        '
        Me.BtnSettingsRS485HTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettingsRS485HTR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnSettingsRS485HTR.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnSettingsRS485HTR.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnSettingsRS485HTR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettingsRS485HTR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnSettingsRS485HTR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSettingsRS485HTR.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSettingsRS485HTR.Image = My.Resources.Modbus32
        Me.BtnSettingsRS485HTR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSettingsRS485HTR.Location = New System.Drawing.Point(647, 210)
        Me.BtnSettingsRS485HTR.Margin = New System.Windows.Forms.Padding(10)
        Me.BtnSettingsRS485HTR.Name = "BtnSettingsRS485HTR"
        Me.BtnSettingsRS485HTR.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnSettingsRS485HTR.Size = New System.Drawing.Size(600, 160)
        Me.BtnSettingsRS485HTR.TabIndex = 32
        Me.BtnSettingsRS485HTR.Text = "RS485 MODBUS"
        Me.BtnSettingsRS485HTR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnSettingsRS485HTR.UseVisualStyleBackColor = False
        '
        'LblDefaultGateway
        '
        Me.LblDefaultGateway.AutoSize = True
        Me.LblDefaultGateway.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblDefaultGateway.Location = New System.Drawing.Point(1106, 489)
        Me.LblDefaultGateway.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDefaultGateway.Name = "LblDefaultGateway"
        Me.LblDefaultGateway.Size = New System.Drawing.Size(108, 17)
        Me.LblDefaultGateway.TabIndex = 20
        Me.LblDefaultGateway.Text = "Default gateway"
        Me.LblDefaultGateway.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSubnetMask
        '
        Me.LblSubnetMask.AutoSize = True
        Me.LblSubnetMask.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblSubnetMask.Location = New System.Drawing.Point(1106, 468)
        Me.LblSubnetMask.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSubnetMask.Name = "LblSubnetMask"
        Me.LblSubnetMask.Size = New System.Drawing.Size(83, 17)
        Me.LblSubnetMask.TabIndex = 18
        Me.LblSubnetMask.Text = "Subnet mask"
        Me.LblSubnetMask.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblIPAddress
        '
        Me.LblIPAddress.AutoSize = True
        Me.LblIPAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblIPAddress.Location = New System.Drawing.Point(1106, 447)
        Me.LblIPAddress.Margin = New System.Windows.Forms.Padding(0)
        Me.LblIPAddress.Name = "LblIPAddress"
        Me.LblIPAddress.Size = New System.Drawing.Size(67, 17)
        Me.LblIPAddress.TabIndex = 16
        Me.LblIPAddress.Text = "IP address"
        Me.LblIPAddress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnEthernetHTR
        '
        Me.BtnEthernetHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnEthernetHTR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnEthernetHTR.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnEthernetHTR.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnEthernetHTR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnEthernetHTR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnEthernetHTR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEthernetHTR.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BtnEthernetHTR.Image = My.Resources.Ethernet32
        Me.BtnEthernetHTR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnEthernetHTR.Location = New System.Drawing.Point(647, 390)
        Me.BtnEthernetHTR.Margin = New System.Windows.Forms.Padding(10)
        Me.BtnEthernetHTR.Name = "BtnEthernetHTR"
        Me.BtnEthernetHTR.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnEthernetHTR.Size = New System.Drawing.Size(600, 160)
        Me.BtnEthernetHTR.TabIndex = 33
        Me.BtnEthernetHTR.Text = "ETHERNET"
        Me.BtnEthernetHTR.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnEthernetHTR.UseVisualStyleBackColor = False
        '
        'LblHTRProductAndSN
        '
        Me.LblHTRProductAndSN.AutoSize = True
        Me.LblHTRProductAndSN.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblHTRProductAndSN.Location = New System.Drawing.Point(190, 57)
        Me.LblHTRProductAndSN.Margin = New System.Windows.Forms.Padding(10)
        Me.LblHTRProductAndSN.Name = "LblHTRProductAndSN"
        Me.LblHTRProductAndSN.Size = New System.Drawing.Size(225, 19)
        Me.LblHTRProductAndSN.TabIndex = 21
        Me.LblHTRProductAndSN.Text = "WAITING FOR READER..."
        Me.LblHTRProductAndSN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtHTRName
        '
        Me.TxtHTRName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHTRName.Location = New System.Drawing.Point(970, 55)
        Me.TxtHTRName.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtHTRName.MaxLength = 15
        Me.TxtHTRName.Name = "TxtHTRName"
        Me.TxtHTRName.Size = New System.Drawing.Size(128, 22)
        Me.TxtHTRName.TabIndex = 0
        '
        'CboRS485AddressHTR
        '
        Me.CboRS485AddressHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.CboRS485AddressHTR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRS485AddressHTR.ForeColor = System.Drawing.Color.White
        Me.CboRS485AddressHTR.FormattingEnabled = True
        Me.CboRS485AddressHTR.IntegralHeight = False
        Me.CboRS485AddressHTR.Location = New System.Drawing.Point(970, 244)
        Me.CboRS485AddressHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.CboRS485AddressHTR.MaxLength = 3
        Me.CboRS485AddressHTR.Name = "CboRS485AddressHTR"
        Me.CboRS485AddressHTR.Size = New System.Drawing.Size(128, 25)
        Me.CboRS485AddressHTR.TabIndex = 5
        '
        'LblRS485Address
        '
        Me.LblRS485Address.AutoSize = True
        Me.LblRS485Address.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblRS485Address.Location = New System.Drawing.Point(1106, 247)
        Me.LblRS485Address.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRS485Address.Name = "LblRS485Address"
        Me.LblRS485Address.Size = New System.Drawing.Size(104, 17)
        Me.LblRS485Address.TabIndex = 6
        Me.LblRS485Address.Text = "Modbus address"
        Me.LblRS485Address.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblHTRName
        '
        Me.LblHTRName.AutoSize = True
        Me.LblHTRName.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblHTRName.Location = New System.Drawing.Point(1106, 57)
        Me.LblHTRName.Margin = New System.Windows.Forms.Padding(0)
        Me.LblHTRName.Name = "LblHTRName"
        Me.LblHTRName.Size = New System.Drawing.Size(44, 17)
        Me.LblHTRName.TabIndex = 1
        Me.LblHTRName.Text = "Name"
        Me.LblHTRName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCurDateTime
        '
        Me.LblCurDateTime.AutoSize = True
        Me.LblCurDateTime.Location = New System.Drawing.Point(190, 129)
        Me.LblCurDateTime.Margin = New System.Windows.Forms.Padding(10)
        Me.LblCurDateTime.Name = "LblCurDateTime"
        Me.LblCurDateTime.Size = New System.Drawing.Size(138, 17)
        Me.LblCurDateTime.TabIndex = 24
        Me.LblCurDateTime.Text = "Reader date time"
        Me.LblCurDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LklReset
        '
        Me.LklReset.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklReset.AutoSize = True
        Me.LklReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklReset.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklReset.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklReset.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklReset.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklReset.Location = New System.Drawing.Point(780, 97)
        Me.LklReset.Margin = New System.Windows.Forms.Padding(0)
        Me.LklReset.Name = "LklReset"
        Me.LklReset.Size = New System.Drawing.Size(39, 17)
        Me.LklReset.TabIndex = 8
        Me.LklReset.TabStop = True
        Me.LklReset.Text = "RESET"
        Me.LklReset.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklEraseDB
        '
        Me.LklEraseDB.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklEraseDB.AutoSize = True
        Me.LklEraseDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklEraseDB.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklEraseDB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklEraseDB.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklEraseDB.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklEraseDB.Location = New System.Drawing.Point(780, 117)
        Me.LklEraseDB.Margin = New System.Windows.Forms.Padding(0)
        Me.LklEraseDB.Name = "LklEraseDB"
        Me.LklEraseDB.Size = New System.Drawing.Size(107, 17)
        Me.LklEraseDB.TabIndex = 9
        Me.LklEraseDB.TabStop = True
        Me.LklEraseDB.Text = "ERASE DATABASE"
        Me.LklEraseDB.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklUpdateMainFW
        '
        Me.LklUpdateMainFW.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdateMainFW.AutoSize = True
        Me.LklUpdateMainFW.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklUpdateMainFW.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdateMainFW.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdateMainFW.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklUpdateMainFW.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdateMainFW.Location = New System.Drawing.Point(780, 57)
        Me.LklUpdateMainFW.Margin = New System.Windows.Forms.Padding(0)
        Me.LklUpdateMainFW.Name = "LklUpdateMainFW"
        Me.LklUpdateMainFW.Size = New System.Drawing.Size(152, 17)
        Me.LklUpdateMainFW.TabIndex = 6
        Me.LklUpdateMainFW.TabStop = True
        Me.LklUpdateMainFW.Text = "UPDATE MAIN FIRMWARE"
        Me.LklUpdateMainFW.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklUpdatePDDFW
        '
        Me.LklUpdatePDDFW.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdatePDDFW.AutoSize = True
        Me.LklUpdatePDDFW.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklUpdatePDDFW.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdatePDDFW.Enabled = False
        Me.LklUpdatePDDFW.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdatePDDFW.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklUpdatePDDFW.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUpdatePDDFW.Location = New System.Drawing.Point(780, 77)
        Me.LklUpdatePDDFW.Margin = New System.Windows.Forms.Padding(0)
        Me.LklUpdatePDDFW.Name = "LklUpdatePDDFW"
        Me.LklUpdatePDDFW.Size = New System.Drawing.Size(145, 17)
        Me.LklUpdatePDDFW.TabIndex = 7
        Me.LklUpdatePDDFW.TabStop = True
        Me.LklUpdatePDDFW.Text = "UPDATE PDD FIRMWARE"
        Me.LklUpdatePDDFW.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklDownloadDB
        '
        Me.LklDownloadDB.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDownloadDB.AutoSize = True
        Me.LklDownloadDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklDownloadDB.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDownloadDB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklDownloadDB.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklDownloadDB.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDownloadDB.Location = New System.Drawing.Point(780, 157)
        Me.LklDownloadDB.Margin = New System.Windows.Forms.Padding(0)
        Me.LklDownloadDB.Name = "LklDownloadDB"
        Me.LklDownloadDB.Size = New System.Drawing.Size(147, 17)
        Me.LklDownloadDB.TabIndex = 11
        Me.LklDownloadDB.TabStop = True
        Me.LklDownloadDB.Text = "DOWNLOAD DATABASE"
        Me.LklDownloadDB.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklUploadDB
        '
        Me.LklUploadDB.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUploadDB.AutoSize = True
        Me.LklUploadDB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklUploadDB.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUploadDB.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklUploadDB.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklUploadDB.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklUploadDB.Location = New System.Drawing.Point(780, 137)
        Me.LklUploadDB.Margin = New System.Windows.Forms.Padding(0)
        Me.LklUploadDB.Name = "LklUploadDB"
        Me.LklUploadDB.Size = New System.Drawing.Size(121, 17)
        Me.LklUploadDB.TabIndex = 10
        Me.LklUploadDB.TabStop = True
        Me.LklUploadDB.Text = "UPLOAD DATABASE"
        Me.LklUploadDB.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklApplyEthernet
        '
        Me.LklApplyEthernet.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklApplyEthernet.AutoSize = True
        Me.LklApplyEthernet.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklApplyEthernet.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklApplyEthernet.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklApplyEthernet.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklApplyEthernet.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklApplyEthernet.Location = New System.Drawing.Point(780, 437)
        Me.LklApplyEthernet.Margin = New System.Windows.Forms.Padding(0)
        Me.LklApplyEthernet.Name = "LklApplyEthernet"
        Me.LklApplyEthernet.Size = New System.Drawing.Size(99, 17)
        Me.LklApplyEthernet.TabIndex = 14
        Me.LklApplyEthernet.TabStop = True
        Me.LklApplyEthernet.Text = "APPLY SETTINGS"
        Me.LklApplyEthernet.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'PrbBatteryHealth
        '
        Me.PrbBatteryHealth.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PrbBatteryHealth.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PrbBatteryHealth.Location = New System.Drawing.Point(230, 514)
        Me.PrbBatteryHealth.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.PrbBatteryHealth.Name = "PrbBatteryHealth"
        Me.PrbBatteryHealth.PercentValue = 0
        Me.PrbBatteryHealth.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.PrbBatteryHealth.Size = New System.Drawing.Size(128, 2)
        Me.PrbBatteryHealth.TabIndex = 30
        '
        'PrbSDCardSizeHTR
        '
        Me.PrbSDCardSizeHTR.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PrbSDCardSizeHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PrbSDCardSizeHTR.Location = New System.Drawing.Point(230, 459)
        Me.PrbSDCardSizeHTR.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.PrbSDCardSizeHTR.Name = "PrbSDCardSizeHTR"
        Me.PrbSDCardSizeHTR.PercentValue = 0
        Me.PrbSDCardSizeHTR.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.PrbSDCardSizeHTR.Size = New System.Drawing.Size(128, 2)
        Me.PrbSDCardSizeHTR.TabIndex = 28
        '
        'TxtIPDefaultGatewayHTR
        '
        Me.TxtIPDefaultGatewayHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.TxtIPDefaultGatewayHTR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtIPDefaultGatewayHTR.ForeColor = System.Drawing.Color.White
        Me.TxtIPDefaultGatewayHTR.Location = New System.Drawing.Point(970, 487)
        Me.TxtIPDefaultGatewayHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtIPDefaultGatewayHTR.MaxLength = 15
        Me.TxtIPDefaultGatewayHTR.Multiline = True
        Me.TxtIPDefaultGatewayHTR.Name = "TxtIPDefaultGatewayHTR"
        Me.TxtIPDefaultGatewayHTR.Size = New System.Drawing.Size(128, 22)
        Me.TxtIPDefaultGatewayHTR.TabIndex = 19
        Me.TxtIPDefaultGatewayHTR.Text = "0.0.0.0"
        Me.TxtIPDefaultGatewayHTR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIPSubnetMaskHTR
        '
        Me.TxtIPSubnetMaskHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.TxtIPSubnetMaskHTR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtIPSubnetMaskHTR.ForeColor = System.Drawing.Color.White
        Me.TxtIPSubnetMaskHTR.Location = New System.Drawing.Point(970, 466)
        Me.TxtIPSubnetMaskHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtIPSubnetMaskHTR.MaxLength = 15
        Me.TxtIPSubnetMaskHTR.Multiline = True
        Me.TxtIPSubnetMaskHTR.Name = "TxtIPSubnetMaskHTR"
        Me.TxtIPSubnetMaskHTR.Size = New System.Drawing.Size(128, 22)
        Me.TxtIPSubnetMaskHTR.TabIndex = 17
        Me.TxtIPSubnetMaskHTR.Text = "0.0.0.0"
        Me.TxtIPSubnetMaskHTR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtIPAddressHTR
        '
        Me.TxtIPAddressHTR.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.TxtIPAddressHTR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtIPAddressHTR.ForeColor = System.Drawing.Color.White
        Me.TxtIPAddressHTR.Location = New System.Drawing.Point(970, 445)
        Me.TxtIPAddressHTR.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtIPAddressHTR.MaxLength = 15
        Me.TxtIPAddressHTR.Multiline = True
        Me.TxtIPAddressHTR.Name = "TxtIPAddressHTR"
        Me.TxtIPAddressHTR.Size = New System.Drawing.Size(128, 22)
        Me.TxtIPAddressHTR.TabIndex = 15
        Me.TxtIPAddressHTR.Text = "0.0.0.0"
        Me.TxtIPAddressHTR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LklDefaultEthernetSettings
        '
        Me.LklDefaultEthernetSettings.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDefaultEthernetSettings.AutoSize = True
        Me.LklDefaultEthernetSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklDefaultEthernetSettings.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDefaultEthernetSettings.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklDefaultEthernetSettings.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklDefaultEthernetSettings.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDefaultEthernetSettings.Location = New System.Drawing.Point(780, 417)
        Me.LklDefaultEthernetSettings.Margin = New System.Windows.Forms.Padding(0)
        Me.LklDefaultEthernetSettings.Name = "LklDefaultEthernetSettings"
        Me.LklDefaultEthernetSettings.Size = New System.Drawing.Size(163, 17)
        Me.LklDefaultEthernetSettings.TabIndex = 13
        Me.LklDefaultEthernetSettings.TabStop = True
        Me.LklDefaultEthernetSettings.Text = "RESTORE DEFAULT SETTINGS"
        Me.LklDefaultEthernetSettings.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'RbtFahrenheit
        '
        Me.RbtFahrenheit.AutoSize = True
        Me.RbtFahrenheit.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.RbtFahrenheit.Location = New System.Drawing.Point(970, 142)
        Me.RbtFahrenheit.Name = "RbtFahrenheit"
        Me.RbtFahrenheit.Size = New System.Drawing.Size(112, 21)
        Me.RbtFahrenheit.TabIndex = 3
        Me.RbtFahrenheit.Tag = "0"
        Me.RbtFahrenheit.Text = "Fahrenheit (°F)"
        Me.RbtFahrenheit.UseVisualStyleBackColor = False
        '
        'RbtCelsius
        '
        Me.RbtCelsius.AutoSize = True
        Me.RbtCelsius.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.RbtCelsius.Checked = True
        Me.RbtCelsius.Location = New System.Drawing.Point(970, 120)
        Me.RbtCelsius.Name = "RbtCelsius"
        Me.RbtCelsius.Size = New System.Drawing.Size(92, 21)
        Me.RbtCelsius.TabIndex = 2
        Me.RbtCelsius.TabStop = True
        Me.RbtCelsius.Tag = "1"
        Me.RbtCelsius.Text = "Celsius (°C)"
        Me.RbtCelsius.UseVisualStyleBackColor = False
        '
        'LblMainBoardFW
        '
        Me.LblMainBoardFW.AutoSize = True
        Me.LblMainBoardFW.Location = New System.Drawing.Point(190, 83)
        Me.LblMainBoardFW.Margin = New System.Windows.Forms.Padding(10)
        Me.LblMainBoardFW.Name = "LblMainBoardFW"
        Me.LblMainBoardFW.Size = New System.Drawing.Size(101, 17)
        Me.LblMainBoardFW.TabIndex = 22
        Me.LblMainBoardFW.Text = "Main firmware..."
        Me.LblMainBoardFW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPDDBoardFW
        '
        Me.LblPDDBoardFW.AutoSize = True
        Me.LblPDDBoardFW.Location = New System.Drawing.Point(190, 106)
        Me.LblPDDBoardFW.Margin = New System.Windows.Forms.Padding(10)
        Me.LblPDDBoardFW.Name = "LblPDDBoardFW"
        Me.LblPDDBoardFW.Size = New System.Drawing.Size(97, 17)
        Me.LblPDDBoardFW.TabIndex = 23
        Me.LblPDDBoardFW.Text = "PDD firmware..."
        Me.LblPDDBoardFW.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCurDateTimeValue
        '
        Me.LblCurDateTimeValue.AutoSize = True
        Me.LblCurDateTimeValue.Location = New System.Drawing.Point(340, 129)
        Me.LblCurDateTimeValue.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCurDateTimeValue.Name = "LblCurDateTimeValue"
        Me.LblCurDateTimeValue.Size = New System.Drawing.Size(20, 17)
        Me.LblCurDateTimeValue.TabIndex = 25
        Me.LblCurDateTimeValue.Text = "---"
        Me.LblCurDateTimeValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTempUnit
        '
        Me.LblTempUnit.AutoSize = True
        Me.LblTempUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblTempUnit.Location = New System.Drawing.Point(1106, 130)
        Me.LblTempUnit.Margin = New System.Windows.Forms.Padding(0)
        Me.LblTempUnit.Name = "LblTempUnit"
        Me.LblTempUnit.Size = New System.Drawing.Size(109, 17)
        Me.LblTempUnit.TabIndex = 4
        Me.LblTempUnit.Text = "Temperature unit"
        Me.LblTempUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DateTimeToSet
        '
        Me.DateTimeToSet.CustomFormat = "MM'/'dd'/'yy HH':'mm':'ss"
        Me.DateTimeToSet.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimeToSet.Location = New System.Drawing.Point(970, 83)
        Me.DateTimeToSet.Name = "DateTimeToSet"
        Me.DateTimeToSet.ShowTodayButton = False
        Me.DateTimeToSet.ShowUpDown = True
        Me.DateTimeToSet.Size = New System.Drawing.Size(128, 22)
        Me.DateTimeToSet.TabIndex = 99
        '
        'LblDateTimeToSet
        '
        Me.LblDateTimeToSet.AutoSize = True
        Me.LblDateTimeToSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblDateTimeToSet.Location = New System.Drawing.Point(1106, 85)
        Me.LblDateTimeToSet.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDateTimeToSet.Name = "LblDateTimeToSet"
        Me.LblDateTimeToSet.Size = New System.Drawing.Size(105, 17)
        Me.LblDateTimeToSet.TabIndex = 100
        Me.LblDateTimeToSet.Text = "Date time to set"
        Me.LblDateTimeToSet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TmrClock
        '
        Me.TmrClock.Interval = 1000
        '
        'PageConfigHTR
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.LblDateTimeToSet)
        Me.Controls.Add(Me.DateTimeToSet)
        Me.Controls.Add(Me.LblPDDBoardFW)
        Me.Controls.Add(Me.LblMainBoardFW)
        Me.Controls.Add(Me.LklDefaultEthernetSettings)
        Me.Controls.Add(Me.RbtFahrenheit)
        Me.Controls.Add(Me.RbtCelsius)
        Me.Controls.Add(Me.PrbBatteryHealth)
        Me.Controls.Add(Me.PrbSDCardSizeHTR)
        Me.Controls.Add(Me.LklUploadDB)
        Me.Controls.Add(Me.LklDownloadDB)
        Me.Controls.Add(Me.LklUpdatePDDFW)
        Me.Controls.Add(Me.LklUpdateMainFW)
        Me.Controls.Add(Me.LklEraseDB)
        Me.Controls.Add(Me.LklApplyEthernet)
        Me.Controls.Add(Me.LklReset)
        Me.Controls.Add(Me.LblDefaultGateway)
        Me.Controls.Add(Me.LblSubnetMask)
        Me.Controls.Add(Me.LblIPAddress)
        Me.Controls.Add(Me.TxtIPDefaultGatewayHTR)
        Me.Controls.Add(Me.TxtIPSubnetMaskHTR)
        Me.Controls.Add(Me.TxtIPAddressHTR)
        Me.Controls.Add(Me.LblCurDateTimeValue)
        Me.Controls.Add(Me.LblCurDateTime)
        Me.Controls.Add(Me.LblTempUnit)
        Me.Controls.Add(Me.LblHTRName)
        Me.Controls.Add(Me.LblRS485Address)
        Me.Controls.Add(Me.CboRS485AddressHTR)
        Me.Controls.Add(Me.TxtHTRName)
        Me.Controls.Add(Me.LblRS485StopBits)
        Me.Controls.Add(Me.BtnEthernetHTR)
        Me.Controls.Add(Me.LblRS485Parity)
        Me.Controls.Add(Me.PcbItemPicture)
        Me.Controls.Add(Me.LblRS485BaudRate)
        Me.Controls.Add(Me.CboRS485StopBitsHTR)
        Me.Controls.Add(Me.CboRS485ParityHTR)
        Me.Controls.Add(Me.LblHTRProductAndSN)
        Me.Controls.Add(Me.CboRS485BaudRateHTR)
        Me.Controls.Add(Me.BtnSettingsRS485HTR)
        Me.Controls.Add(Me.LblBatteryStatistics)
        Me.Controls.Add(Me.LblSDCardStatistics)
        Me.Controls.Add(Me.BtnSettingsHTR)
        Me.Name = "PageConfigHTR"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PcbItemPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents PcbItemPicture As PictureBox
    Protected Friend WithEvents PrbBatteryHealth As HorProgBar
    Protected Friend WithEvents PrbSDCardSizeHTR As HorProgBar
    Protected Friend WithEvents LblBatteryStatistics As Label
    Protected Friend WithEvents LblSDCardStatistics As Label
    Protected Friend WithEvents BtnSettingsHTR As Button
    Protected Friend WithEvents LblRS485StopBits As Label
    Protected Friend WithEvents LblRS485Parity As Label
    Protected Friend WithEvents LblRS485BaudRate As Label
    Protected Friend WithEvents CboRS485StopBitsHTR As System.Windows.Forms.ComboBox
    Protected Friend WithEvents CboRS485ParityHTR As System.Windows.Forms.ComboBox
    Protected Friend WithEvents CboRS485BaudRateHTR As System.Windows.Forms.ComboBox
    Protected Friend WithEvents BtnSettingsRS485HTR As System.Windows.Forms.Button
    Protected Friend WithEvents TxtIPDefaultGatewayHTR As AdvIPAddTextBox
    Protected Friend WithEvents LblDefaultGateway As System.Windows.Forms.Label
    Protected Friend WithEvents LblSubnetMask As System.Windows.Forms.Label
    Protected Friend WithEvents LblIPAddress As System.Windows.Forms.Label
    Protected Friend WithEvents TxtIPSubnetMaskHTR As AdvIPAddTextBox
    Protected Friend WithEvents TxtIPAddressHTR As AdvIPAddTextBox
    Protected Friend WithEvents BtnEthernetHTR As System.Windows.Forms.Button
    Protected Friend WithEvents OfdFirmware As System.Windows.Forms.OpenFileDialog
    Protected Friend WithEvents LblHTRProductAndSN As Label
    Friend WithEvents TxtHTRName As TextBox
    Protected Friend WithEvents LblRS485Address As Label
    Protected Friend WithEvents LblHTRName As Label
    Protected Friend WithEvents LblCurDateTime As Label
    Friend WithEvents LklReset As LinkLabel
    Friend WithEvents LklEraseDB As LinkLabel
    Friend WithEvents LklUpdateMainFW As LinkLabel
    Friend WithEvents LklUpdatePDDFW As LinkLabel
    Protected Friend WithEvents CboRS485AddressHTR As System.Windows.Forms.ComboBox
    Friend WithEvents LklDownloadDB As LinkLabel
    Friend WithEvents LklUploadDB As LinkLabel
    Friend WithEvents LklApplyEthernet As LinkLabel
    Friend WithEvents LklDefaultEthernetSettings As LinkLabel
    Friend WithEvents RbtFahrenheit As RadioButton
    Friend WithEvents RbtCelsius As RadioButton
    Protected Friend WithEvents LblMainBoardFW As Label
    Protected Friend WithEvents LblPDDBoardFW As Label
    Protected Friend WithEvents LblCurDateTimeValue As Label
    Protected Friend WithEvents LblTempUnit As Label
    Friend WithEvents DateTimeToSet As AdvDateTimePick
    Protected Friend WithEvents LblDateTimeToSet As Label
    Friend WithEvents TmrClock As Timer
End Class
