<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Program
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Program))
        Me.ToolTip_Information = New System.Windows.Forms.ToolTip(Me.components)
        Me.LblQuit = New System.Windows.Forms.Label()
        Me.RbnMain = New System.Windows.Forms.Ribbon()
        Me.RbtHome = New System.Windows.Forms.RibbonTab()
        Me.RbpNetworks = New System.Windows.Forms.RibbonPanel()
        Me.RbbScanNetworkCards = New System.Windows.Forms.RibbonButton()
        Me.RbcNetworkCards = New System.Windows.Forms.RibbonComboBox()
        Me.RibbonLabel1 = New System.Windows.Forms.RibbonLabel()
        Me.RblNetworkCardBroadcastAddress = New System.Windows.Forms.RibbonLabel()
        Me.RbpTransceivers = New System.Windows.Forms.RibbonPanel()
        Me.RbbScanTransceivers = New System.Windows.Forms.RibbonButton()
        Me.RbcShowAvailableTransceivers = New System.Windows.Forms.RibbonCheckBox()
        Me.RbtTransceiver = New System.Windows.Forms.RibbonTab()
        Me.RbpConfiguration = New System.Windows.Forms.RibbonPanel()
        Me.RbbHTRConfig = New System.Windows.Forms.RibbonButton()
        Me.RbbSAWConfig = New System.Windows.Forms.RibbonButton()
        Me.RbbPDDConfig = New System.Windows.Forms.RibbonButton()
        Me.RbpInstallation = New System.Windows.Forms.RibbonPanel()
        Me.RbbSAWInstallation = New System.Windows.Forms.RibbonButton()
        Me.RbbPDDInstallation = New System.Windows.Forms.RibbonButton()
        Me.RbpMeasurements = New System.Windows.Forms.RibbonPanel()
        Me.RbbQuickViewSAW = New System.Windows.Forms.RibbonButton()
        Me.RbbQuickViewPDD = New System.Windows.Forms.RibbonButton()
        Me.RbbSYNInstallation = New System.Windows.Forms.RibbonButton()
        Me.RbpTransceiver = New System.Windows.Forms.RibbonPanel()
        Me.RblConnectedHTRProduct = New System.Windows.Forms.RibbonLabel()
        Me.RblConnectedHTRSN = New System.Windows.Forms.RibbonLabel()
        Me.RblConnectedHTRName = New System.Windows.Forms.RibbonLabel()
        Me.RbpExternalProbe = New System.Windows.Forms.RibbonPanel()
        Me.RblAmbientTemp = New System.Windows.Forms.RibbonLabel()
        Me.RblHumidity = New System.Windows.Forms.RibbonLabel()
        Me.RblDewPoint = New System.Windows.Forms.RibbonLabel()
        Me.RbtOptions = New System.Windows.Forms.RibbonTab()
        Me.RbpLanguage = New System.Windows.Forms.RibbonPanel()
        Me.RcbLanguage = New System.Windows.Forms.RibbonComboBox()
        Me.RlbEnglish = New System.Windows.Forms.RibbonLabel()
        Me.RlbChinese = New System.Windows.Forms.RibbonLabel()
        Me.RlbFrench = New System.Windows.Forms.RibbonLabel()
        Me.RbpAbout = New System.Windows.Forms.RibbonPanel()
        Me.RblVersion = New System.Windows.Forms.RibbonLabel()
        Me.RblBETAVersion = New System.Windows.Forms.RibbonLabel()
        Me.LblProgramTitle = New System.Windows.Forms.Label()
        Me.SspMain = New System.Windows.Forms.StatusStrip()
        Me.TslInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TspMain = New System.Windows.Forms.ToolStripProgressBar()
        Me.TimerGeneral = New System.Windows.Forms.Timer(Me.components)
        Me.PcbLormeRioLogo = New System.Windows.Forms.PictureBox()
        Me.UscHtrFeatures = New GUIComponents.MainContent()
        Me.PcbSELRENOLogo = New System.Windows.Forms.PictureBox()
        Me.SspMain.SuspendLayout()
        CType(Me.PcbLormeRioLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PcbSELRENOLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblQuit
        '
        Me.LblQuit.BackColor = System.Drawing.Color.Black
        Me.LblQuit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblQuit.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQuit.Location = New System.Drawing.Point(1236, 2)
        Me.LblQuit.Margin = New System.Windows.Forms.Padding(0)
        Me.LblQuit.Name = "LblQuit"
        Me.LblQuit.Size = New System.Drawing.Size(44, 18)
        Me.LblQuit.TabIndex = 110
        Me.LblQuit.Text = "X"
        Me.LblQuit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip_Information.SetToolTip(Me.LblQuit, "Close")
        '
        'RbnMain
        '
        Me.RbnMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RbnMain.BorderMode = System.Windows.Forms.RibbonWindowMode.InsideWindow
        Me.RbnMain.CaptionBarVisible = False
        Me.RbnMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.RbnMain.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbnMain.Location = New System.Drawing.Point(0, 0)
        Me.RbnMain.Margin = New System.Windows.Forms.Padding(0)
        Me.RbnMain.Minimized = False
        Me.RbnMain.Name = "RbnMain"
        '
        '
        '
        Me.RbnMain.OrbDropDown.BorderRoundness = 8
        Me.RbnMain.OrbDropDown.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.RbnMain.OrbDropDown.Location = New System.Drawing.Point(0, 0)
        Me.RbnMain.OrbDropDown.Name = ""
        Me.RbnMain.OrbDropDown.Size = New System.Drawing.Size(527, 72)
        Me.RbnMain.OrbDropDown.TabIndex = 0
        Me.RbnMain.OrbDropDown.Text = "LormeRio"
        Me.RbnMain.OrbStyle = CType(3, System.Windows.Forms.RibbonOrbStyle)
        Me.RbnMain.OrbText = ""
        Me.RbnMain.OrbVisible = False
        Me.RbnMain.QuickAccessToolbar.Visible = False
        Me.RbnMain.RibbonTabFont = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbnMain.Size = New System.Drawing.Size(1280, 120)
        Me.RbnMain.TabIndex = 2
        Me.RbnMain.Tabs.Add(Me.RbtHome)
        Me.RbnMain.Tabs.Add(Me.RbtTransceiver)
        Me.RbnMain.Tabs.Add(Me.RbtOptions)
        Me.RbnMain.TabSpacing = 4
        Me.RbnMain.ThemeColor = CType(8, System.Windows.Forms.RibbonTheme)
        '
        'RbtHome
        '
        Me.RbtHome.Name = "RbtHome"
        Me.RbtHome.Panels.Add(Me.RbpNetworks)
        Me.RbtHome.Panels.Add(Me.RbpTransceivers)
        Me.RbtHome.Text = "HOME"
        '
        'RbpNetworks
        '
        Me.RbpNetworks.ButtonMoreEnabled = False
        Me.RbpNetworks.ButtonMoreVisible = False
        Me.RbpNetworks.Items.Add(Me.RbbScanNetworkCards)
        Me.RbpNetworks.Items.Add(Me.RbcNetworkCards)
        Me.RbpNetworks.Items.Add(Me.RblNetworkCardBroadcastAddress)
        Me.RbpNetworks.Name = "RbpNetworks"
        Me.RbpNetworks.Text = "NETWORK"
        '
        'RbbScanNetworkCards
        '
        Me.RbbScanNetworkCards.Image = My.Resources.Resources.Search32
        Me.RbbScanNetworkCards.LargeImage = My.Resources.Resources.Search32
        Me.RbbScanNetworkCards.MaximumSize = New System.Drawing.Size(150, 65)
        Me.RbbScanNetworkCards.MinimumSize = New System.Drawing.Size(150, 0)
        Me.RbbScanNetworkCards.Name = "RbbScanNetworkCards"
        Me.RbbScanNetworkCards.SmallImage = CType(resources.GetObject("RbbScanNetworkCards.SmallImage"), System.Drawing.Image)
        Me.RbbScanNetworkCards.Text = "Scan for cards"
        Me.RbbScanNetworkCards.TextAlignment = System.Windows.Forms.RibbonItem.RibbonItemTextAlignment.Center
        '
        'RbcNetworkCards
        '
        Me.RbcNetworkCards.AllowTextEdit = False
        Me.RbcNetworkCards.DropDownItems.Add(Me.RibbonLabel1)
        Me.RbcNetworkCards.Name = "RbcNetworkCards"
        Me.RbcNetworkCards.SelectedIndex = -1
        Me.RbcNetworkCards.Text = ""
        Me.RbcNetworkCards.TextBoxText = ""
        Me.RbcNetworkCards.TextBoxWidth = 232
        '
        'RibbonLabel1
        '
        Me.RibbonLabel1.Name = "RibbonLabel1"
        '
        'RblNetworkCardBroadcastAddress
        '
        Me.RblNetworkCardBroadcastAddress.Name = "RblNetworkCardBroadcastAddress"
        Me.RblNetworkCardBroadcastAddress.Text = "Broadcast address: 000.000.000.000"
        '
        'RbpTransceivers
        '
        Me.RbpTransceivers.ButtonMoreEnabled = False
        Me.RbpTransceivers.ButtonMoreVisible = False
        Me.RbpTransceivers.Items.Add(Me.RbbScanTransceivers)
        Me.RbpTransceivers.Items.Add(Me.RbcShowAvailableTransceivers)
        Me.RbpTransceivers.Name = "RbpTransceivers"
        Me.RbpTransceivers.Text = "READERS"
        '
        'RbbScanTransceivers
        '
        Me.RbbScanTransceivers.Image = My.Resources.Resources.Search32
        Me.RbbScanTransceivers.LargeImage = My.Resources.Resources.Search32
        Me.RbbScanTransceivers.MaximumSize = New System.Drawing.Size(150, 65)
        Me.RbbScanTransceivers.MinimumSize = New System.Drawing.Size(150, 0)
        Me.RbbScanTransceivers.Name = "RbbScanTransceivers"
        Me.RbbScanTransceivers.SmallImage = CType(resources.GetObject("RbbScanTransceivers.SmallImage"), System.Drawing.Image)
        Me.RbbScanTransceivers.Text = "Scan for readers"
        Me.RbbScanTransceivers.TextAlignment = System.Windows.Forms.RibbonItem.RibbonItemTextAlignment.Center
        '
        'RbcShowAvailableTransceivers
        '
        Me.RbcShowAvailableTransceivers.Name = "RbcShowAvailableTransceivers"
        Me.RbcShowAvailableTransceivers.Text = "Show only available"
        Me.RbcShowAvailableTransceivers.ToolTip = ""
        '
        'RbtTransceiver
        '
        Me.RbtTransceiver.Name = "RbtTransceiver"
        Me.RbtTransceiver.Panels.Add(Me.RbpConfiguration)
        Me.RbtTransceiver.Panels.Add(Me.RbpInstallation)
        Me.RbtTransceiver.Panels.Add(Me.RbpMeasurements)
        Me.RbtTransceiver.Panels.Add(Me.RbpTransceiver)
        Me.RbtTransceiver.Panels.Add(Me.RbpExternalProbe)
        Me.RbtTransceiver.Text = "READER"
        '
        'RbpConfiguration
        '
        Me.RbpConfiguration.ButtonMoreEnabled = False
        Me.RbpConfiguration.ButtonMoreVisible = False
        Me.RbpConfiguration.Items.Add(Me.RbbHTRConfig)
        Me.RbpConfiguration.Items.Add(Me.RbbSAWConfig)
        Me.RbpConfiguration.Items.Add(Me.RbbPDDConfig)
        Me.RbpConfiguration.Name = "RbpConfiguration"
        Me.RbpConfiguration.Text = "CONFIGURATION"
        '
        'RbbHTRConfig
        '
        Me.RbbHTRConfig.Image = My.Resources.Resources.Transceiver32
        Me.RbbHTRConfig.LargeImage = My.Resources.Resources.Transceiver32
        Me.RbbHTRConfig.MaximumSize = New System.Drawing.Size(100, 65)
        Me.RbbHTRConfig.MinimumSize = New System.Drawing.Size(100, 0)
        Me.RbbHTRConfig.Name = "RbbHTRConfig"
        Me.RbbHTRConfig.SmallImage = CType(resources.GetObject("RbbHTRConfig.SmallImage"), System.Drawing.Image)
        Me.RbbHTRConfig.Text = "Reader"
        '
        'RbbSAWConfig
        '
        Me.RbbSAWConfig.Image = My.Resources.Resources.Temperature32
        Me.RbbSAWConfig.LargeImage = My.Resources.Resources.Temperature32
        Me.RbbSAWConfig.MaximumSize = New System.Drawing.Size(80, 65)
        Me.RbbSAWConfig.MinimumSize = New System.Drawing.Size(80, 0)
        Me.RbbSAWConfig.Name = "RbbSAWConfig"
        Me.RbbSAWConfig.SmallImage = CType(resources.GetObject("RbbSAWConfig.SmallImage"), System.Drawing.Image)
        Me.RbbSAWConfig.Text = "SAW"
        '
        'RbbPDDConfig
        '
        Me.RbbPDDConfig.Image = My.Resources.Resources.PDD32
        Me.RbbPDDConfig.LargeImage = My.Resources.Resources.PDD32
        Me.RbbPDDConfig.MaximumSize = New System.Drawing.Size(80, 65)
        Me.RbbPDDConfig.MinimumSize = New System.Drawing.Size(80, 0)
        Me.RbbPDDConfig.Name = "RbbPDDConfig"
        Me.RbbPDDConfig.SmallImage = CType(resources.GetObject("RbbPDDConfig.SmallImage"), System.Drawing.Image)
        Me.RbbPDDConfig.Text = "PDD"
        '
        'RbpInstallation
        '
        Me.RbpInstallation.ButtonMoreEnabled = False
        Me.RbpInstallation.ButtonMoreVisible = False
        Me.RbpInstallation.Items.Add(Me.RbbSAWInstallation)
        Me.RbpInstallation.Items.Add(Me.RbbPDDInstallation)
        Me.RbpInstallation.Name = "RbpInstallation"
        Me.RbpInstallation.Text = "COMMISSIONING"
        '
        'RbbSAWInstallation
        '
        Me.RbbSAWInstallation.Image = My.Resources.Resources.Temperature32
        Me.RbbSAWInstallation.LargeImage = My.Resources.Resources.Temperature32
        Me.RbbSAWInstallation.MaximumSize = New System.Drawing.Size(80, 65)
        Me.RbbSAWInstallation.MinimumSize = New System.Drawing.Size(80, 0)
        Me.RbbSAWInstallation.Name = "RbbSAWInstallation"
        Me.RbbSAWInstallation.SmallImage = CType(resources.GetObject("RbbSAWInstallation.SmallImage"), System.Drawing.Image)
        Me.RbbSAWInstallation.Text = "SAW"
        '
        'RbbPDDInstallation
        '
        Me.RbbPDDInstallation.Image = My.Resources.Resources.PDD32
        Me.RbbPDDInstallation.LargeImage = My.Resources.Resources.PDD32
        Me.RbbPDDInstallation.MaximumSize = New System.Drawing.Size(80, 65)
        Me.RbbPDDInstallation.MinimumSize = New System.Drawing.Size(80, 0)
        Me.RbbPDDInstallation.Name = "RbbPDDInstallation"
        Me.RbbPDDInstallation.SmallImage = CType(resources.GetObject("RbbPDDInstallation.SmallImage"), System.Drawing.Image)
        Me.RbbPDDInstallation.Text = "PDD"
        '
        'RbpMeasurements
        '
        Me.RbpMeasurements.ButtonMoreEnabled = False
        Me.RbpMeasurements.ButtonMoreVisible = False
        Me.RbpMeasurements.Items.Add(Me.RbbQuickViewSAW)
        Me.RbpMeasurements.Items.Add(Me.RbbQuickViewPDD)
        Me.RbpMeasurements.Items.Add(Me.RbbSYNInstallation)
        Me.RbpMeasurements.Name = "RbpMeasurements"
        Me.RbpMeasurements.Text = "MEASUREMENTS"
        '
        'RbbQuickViewSAW
        '
        Me.RbbQuickViewSAW.Image = My.Resources.Resources.Temperature32
        Me.RbbQuickViewSAW.LargeImage = My.Resources.Resources.Temperature32
        Me.RbbQuickViewSAW.MaximumSize = New System.Drawing.Size(80, 65)
        Me.RbbQuickViewSAW.MinimumSize = New System.Drawing.Size(80, 0)
        Me.RbbQuickViewSAW.Name = "RbbQuickViewSAW"
        Me.RbbQuickViewSAW.SmallImage = CType(resources.GetObject("RbbQuickViewSAW.SmallImage"), System.Drawing.Image)
        Me.RbbQuickViewSAW.Text = "SAW"
        '
        'RbbQuickViewPDD
        '
        Me.RbbQuickViewPDD.Image = My.Resources.Resources.PDD32
        Me.RbbQuickViewPDD.LargeImage = My.Resources.Resources.PDD32
        Me.RbbQuickViewPDD.MaximumSize = New System.Drawing.Size(80, 65)
        Me.RbbQuickViewPDD.MinimumSize = New System.Drawing.Size(80, 0)
        Me.RbbQuickViewPDD.Name = "RbbQuickViewPDD"
        Me.RbbQuickViewPDD.SmallImage = CType(resources.GetObject("RbbQuickViewPDD.SmallImage"), System.Drawing.Image)
        Me.RbbQuickViewPDD.Text = "PDD"
        '
        'RbbSYNInstallation
        '
        Me.RbbSYNInstallation.Image = My.Resources.Resources.Rule32
        Me.RbbSYNInstallation.LargeImage = My.Resources.Resources.Rule32
        Me.RbbSYNInstallation.MaximumSize = New System.Drawing.Size(80, 65)
        Me.RbbSYNInstallation.MinimumSize = New System.Drawing.Size(80, 0)
        Me.RbbSYNInstallation.Name = "RbbSYNInstallation"
        Me.RbbSYNInstallation.SmallImage = CType(resources.GetObject("RbbSYNInstallation.SmallImage"), System.Drawing.Image)
        Me.RbbSYNInstallation.Text = "Synthesis"
        '
        'RbpTransceiver
        '
        Me.RbpTransceiver.ButtonMoreEnabled = False
        Me.RbpTransceiver.ButtonMoreVisible = False
        Me.RbpTransceiver.Items.Add(Me.RblConnectedHTRProduct)
        Me.RbpTransceiver.Items.Add(Me.RblConnectedHTRSN)
        Me.RbpTransceiver.Items.Add(Me.RblConnectedHTRName)
        Me.RbpTransceiver.Name = "RbpTransceiver"
        Me.RbpTransceiver.Text = "READER"
        '
        'RblConnectedHTRProduct
        '
        Me.RblConnectedHTRProduct.LabelWidth = 144
        Me.RblConnectedHTRProduct.Name = "RblConnectedHTRProduct"
        Me.RblConnectedHTRProduct.Text = ""
        '
        'RblConnectedHTRSN
        '
        Me.RblConnectedHTRSN.LabelWidth = 192
        Me.RblConnectedHTRSN.Name = "RblConnectedHTRSN"
        Me.RblConnectedHTRSN.Text = "None"
        '
        'RblConnectedHTRName
        '
        Me.RblConnectedHTRName.LabelWidth = 144
        Me.RblConnectedHTRName.Name = "RblConnectedHTRName"
        Me.RblConnectedHTRName.Text = ""
        '
        'RbpExternalProbe
        '
        Me.RbpExternalProbe.ButtonMoreEnabled = False
        Me.RbpExternalProbe.ButtonMoreVisible = False
        Me.RbpExternalProbe.Items.Add(Me.RblAmbientTemp)
        Me.RbpExternalProbe.Items.Add(Me.RblHumidity)
        Me.RbpExternalProbe.Items.Add(Me.RblDewPoint)
        Me.RbpExternalProbe.Name = "RbpExternalProbe"
        Me.RbpExternalProbe.Text = "ENVIRONMENTAL SENSOR"
        '
        'RblAmbientTemp
        '
        Me.RblAmbientTemp.LabelWidth = 192
        Me.RblAmbientTemp.Name = "RblAmbientTemp"
        Me.RblAmbientTemp.Text = "Temperature: ---"
        '
        'RblHumidity
        '
        Me.RblHumidity.LabelWidth = 192
        Me.RblHumidity.Name = "RblHumidity"
        Me.RblHumidity.Text = "Humidity: ---"
        '
        'RblDewPoint
        '
        Me.RblDewPoint.LabelWidth = 192
        Me.RblDewPoint.Name = "RblDewPoint"
        Me.RblDewPoint.Text = "Dew point: ---"
        '
        'RbtOptions
        '
        Me.RbtOptions.Name = "RbtOptions"
        Me.RbtOptions.Panels.Add(Me.RbpLanguage)
        Me.RbtOptions.Panels.Add(Me.RbpAbout)
        Me.RbtOptions.Text = "OPTIONS"
        '
        'RbpLanguage
        '
        Me.RbpLanguage.ButtonMoreEnabled = False
        Me.RbpLanguage.ButtonMoreVisible = False
        Me.RbpLanguage.Items.Add(Me.RcbLanguage)
        Me.RbpLanguage.Name = "RbpLanguage"
        Me.RbpLanguage.Text = "LANGUAGE"
        '
        'RcbLanguage
        '
        Me.RcbLanguage.AllowTextEdit = False
        Me.RcbLanguage.DropDownItems.Add(Me.RlbEnglish)
        Me.RcbLanguage.DropDownItems.Add(Me.RlbChinese)
        Me.RcbLanguage.DropDownItems.Add(Me.RlbFrench)
        Me.RcbLanguage.Name = "RcbLanguage"
        Me.RcbLanguage.SelectedIndex = -1
        Me.RcbLanguage.TextBoxText = ""
        '
        'RlbEnglish
        '
        Me.RlbEnglish.Image = CType(resources.GetObject("RlbEnglish.Image"), System.Drawing.Image)
        Me.RlbEnglish.Name = "RlbEnglish"
        Me.RlbEnglish.Tag = "0"
        Me.RlbEnglish.Text = "English"
        Me.RlbEnglish.Value = "English"
        '
        'RlbChinese
        '
        Me.RlbChinese.Image = CType(resources.GetObject("RlbChinese.Image"), System.Drawing.Image)
        Me.RlbChinese.Name = "RlbChinese"
        Me.RlbChinese.Tag = "2"
        Me.RlbChinese.Text = "Chinese"
        Me.RlbChinese.Value = "Chinese"
        '
        'RlbFrench
        '
        Me.RlbFrench.Image = CType(resources.GetObject("RlbFrench.Image"), System.Drawing.Image)
        Me.RlbFrench.Name = "RlbFrench"
        Me.RlbFrench.Tag = "1"
        Me.RlbFrench.Text = "French"
        Me.RlbFrench.Value = "French"
        '
        'RbpAbout
        '
        Me.RbpAbout.ButtonMoreEnabled = False
        Me.RbpAbout.ButtonMoreVisible = False
        Me.RbpAbout.Items.Add(Me.RblVersion)
        Me.RbpAbout.Items.Add(Me.RblBETAVersion)
        Me.RbpAbout.Name = "RbpAbout"
        Me.RbpAbout.Text = "ABOUT"
        '
        'RblVersion
        '
        Me.RblVersion.LabelWidth = 192
        Me.RblVersion.Name = "RblVersion"
        Me.RblVersion.Text = "Version x.x.x"
        Me.RblVersion.TextAlignment = System.Windows.Forms.RibbonItem.RibbonItemTextAlignment.Center
        '
        'RblBETAVersion
        '
        Me.RblBETAVersion.LabelWidth = 192
        Me.RblBETAVersion.Name = "RblBETAVersion"
        Me.RblBETAVersion.Text = "BETA"
        Me.RblBETAVersion.TextAlignment = System.Windows.Forms.RibbonItem.RibbonItemTextAlignment.Center
        Me.RblBETAVersion.Visible = False
        '
        'LblProgramTitle
        '
        Me.LblProgramTitle.BackColor = System.Drawing.Color.Black
        Me.LblProgramTitle.Location = New System.Drawing.Point(335, 3)
        Me.LblProgramTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProgramTitle.Name = "LblProgramTitle"
        Me.LblProgramTitle.Padding = New System.Windows.Forms.Padding(220, 0, 0, 0)
        Me.LblProgramTitle.Size = New System.Drawing.Size(800, 17)
        Me.LblProgramTitle.TabIndex = 107
        Me.LblProgramTitle.Text = "LormeRio Configuration Tool for HTR02"
        Me.LblProgramTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SspMain
        '
        Me.SspMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.SspMain.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SspMain.GripMargin = New System.Windows.Forms.Padding(0)
        Me.SspMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TslInfo, Me.TspMain})
        Me.SspMain.Location = New System.Drawing.Point(0, 698)
        Me.SspMain.Name = "SspMain"
        Me.SspMain.Size = New System.Drawing.Size(1280, 22)
        Me.SspMain.SizingGrip = False
        Me.SspMain.Stretch = False
        Me.SspMain.TabIndex = 108
        '
        'TslInfo
        '
        Me.TslInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TslInfo.ForeColor = System.Drawing.Color.White
        Me.TslInfo.Image = My.Resources.Resources.Info16
        Me.TslInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TslInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TslInfo.Margin = New System.Windows.Forms.Padding(0)
        Me.TslInfo.Name = "TslInfo"
        Me.TslInfo.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.TslInfo.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.TslInfo.Size = New System.Drawing.Size(82, 22)
        Me.TslInfo.Text = "READY"
        '
        'TspMain
        '
        Me.TspMain.AutoSize = False
        Me.TspMain.Margin = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.TspMain.Name = "TspMain"
        Me.TspMain.Padding = New System.Windows.Forms.Padding(10, 6, 10, 6)
        Me.TspMain.Size = New System.Drawing.Size(256, 22)
        Me.TspMain.Step = 1
        Me.TspMain.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.TspMain.Visible = False
        '
        'TimerGeneral
        '
        Me.TimerGeneral.Enabled = True
        '
        'PcbLormeRioLogo
        '
        Me.PcbLormeRioLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PcbLormeRioLogo.BackgroundImage = My.Resources.Resources.Logo
        Me.PcbLormeRioLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PcbLormeRioLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PcbLormeRioLogo.Location = New System.Drawing.Point(1150, 32)
        Me.PcbLormeRioLogo.Margin = New System.Windows.Forms.Padding(20)
        Me.PcbLormeRioLogo.Name = "PcbLormeRioLogo"
        Me.PcbLormeRioLogo.Size = New System.Drawing.Size(110, 40)
        Me.PcbLormeRioLogo.TabIndex = 106
        Me.PcbLormeRioLogo.TabStop = False
        '
        'UscHtrFeatures
        '
        Me.UscHtrFeatures.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UscHtrFeatures.BackColor = System.Drawing.Color.Black
        Me.UscHtrFeatures.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscHtrFeatures.ForeColor = System.Drawing.Color.White
        Me.UscHtrFeatures.Location = New System.Drawing.Point(-4, 115)
        Me.UscHtrFeatures.Margin = New System.Windows.Forms.Padding(0)
        Me.UscHtrFeatures.Name = "UscHtrFeatures"
        Me.UscHtrFeatures.Size = New System.Drawing.Size(1288, 587)
        Me.UscHtrFeatures.TabIndex = 109
        '
        'PcbSELRENOLogo
        '
        Me.PcbSELRENOLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PcbSELRENOLogo.BackgroundImage = My.Resources.Resources.Logo_SELRENO
        Me.PcbSELRENOLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PcbSELRENOLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PcbSELRENOLogo.Location = New System.Drawing.Point(1154, 75)
        Me.PcbSELRENOLogo.Margin = New System.Windows.Forms.Padding(20)
        Me.PcbSELRENOLogo.Name = "PcbSELRENOLogo"
        Me.PcbSELRENOLogo.Size = New System.Drawing.Size(102, 41)
        Me.PcbSELRENOLogo.TabIndex = 111
        Me.PcbSELRENOLogo.TabStop = False
        '
        'Program
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1280, 720)
        Me.Controls.Add(Me.PcbSELRENOLogo)
        Me.Controls.Add(Me.LblQuit)
        Me.Controls.Add(Me.SspMain)
        Me.Controls.Add(Me.LblProgramTitle)
        Me.Controls.Add(Me.PcbLormeRioLogo)
        Me.Controls.Add(Me.RbnMain)
        Me.Controls.Add(Me.UscHtrFeatures)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Program"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LormeRio Configuration Tool"
        Me.SspMain.ResumeLayout(False)
        Me.SspMain.PerformLayout()
        CType(Me.PcbLormeRioLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PcbSELRENOLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip_Information As System.Windows.Forms.ToolTip
    Friend WithEvents RbnMain As System.Windows.Forms.Ribbon
    Friend WithEvents RbpTransceivers As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbbScanTransceivers As System.Windows.Forms.RibbonButton
    Friend WithEvents RbcShowAvailableTransceivers As System.Windows.Forms.RibbonCheckBox
    Protected Friend WithEvents PcbLormeRioLogo As System.Windows.Forms.PictureBox
    Friend WithEvents SspMain As System.Windows.Forms.StatusStrip
    Friend WithEvents TslInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RbpNetworks As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbcNetworkCards As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RbbScanNetworkCards As System.Windows.Forms.RibbonButton
    Protected Friend WithEvents RbpMeasurements As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbbQuickViewSAW As System.Windows.Forms.RibbonButton
    Protected Friend WithEvents RbpConfiguration As System.Windows.Forms.RibbonPanel
    Protected Friend WithEvents RbpInstallation As System.Windows.Forms.RibbonPanel
    Protected Friend WithEvents RbbSAWInstallation As System.Windows.Forms.RibbonButton
    Protected Friend WithEvents RbbPDDInstallation As System.Windows.Forms.RibbonButton
    Protected Friend WithEvents RbbHTRConfig As System.Windows.Forms.RibbonButton
    Protected Friend WithEvents RibbonLabel1 As System.Windows.Forms.RibbonLabel
    Protected Friend WithEvents RblNetworkCardBroadcastAddress As System.Windows.Forms.RibbonLabel
    Protected Friend WithEvents TspMain As System.Windows.Forms.ToolStripProgressBar
    Protected Friend WithEvents TimerGeneral As System.Windows.Forms.Timer
    Protected Friend WithEvents RbtHome As System.Windows.Forms.RibbonTab
    Protected Friend WithEvents LblProgramTitle As System.Windows.Forms.Label
    Protected Friend WithEvents UscHtrFeatures As GUIComponents.MainContent
    Protected Friend WithEvents RbbSAWConfig As System.Windows.Forms.RibbonButton
    Protected Friend WithEvents RbbPDDConfig As System.Windows.Forms.RibbonButton
    Protected Friend WithEvents LblQuit As System.Windows.Forms.Label
    Friend WithEvents RbbQuickViewPDD As System.Windows.Forms.RibbonButton
    Friend WithEvents RbpTransceiver As System.Windows.Forms.RibbonPanel
    Friend WithEvents RblConnectedHTRProduct As System.Windows.Forms.RibbonLabel
    Friend WithEvents RblConnectedHTRName As System.Windows.Forms.RibbonLabel
    Friend WithEvents RblConnectedHTRSN As System.Windows.Forms.RibbonLabel
    Friend WithEvents RblAmbientTemp As System.Windows.Forms.RibbonLabel
    Friend WithEvents RblHumidity As System.Windows.Forms.RibbonLabel
    Friend WithEvents RblDewPoint As System.Windows.Forms.RibbonLabel
    Friend WithEvents RbbSYNInstallation As System.Windows.Forms.RibbonButton
    Friend WithEvents RbtOptions As System.Windows.Forms.RibbonTab
    Protected Friend WithEvents RbpLanguage As System.Windows.Forms.RibbonPanel
    Friend WithEvents RcbLanguage As System.Windows.Forms.RibbonComboBox
    Friend WithEvents RlbEnglish As System.Windows.Forms.RibbonLabel
    Friend WithEvents RlbChinese As System.Windows.Forms.RibbonLabel
    Friend WithEvents RlbFrench As System.Windows.Forms.RibbonLabel
    Friend WithEvents RbpAbout As System.Windows.Forms.RibbonPanel
    Friend WithEvents RblVersion As System.Windows.Forms.RibbonLabel
    Protected Friend WithEvents RbtTransceiver As System.Windows.Forms.RibbonTab
    Friend WithEvents RbpExternalProbe As System.Windows.Forms.RibbonPanel
    Friend WithEvents RblBETAVersion As System.Windows.Forms.RibbonLabel
    Protected Friend WithEvents PcbSELRENOLogo As System.Windows.Forms.PictureBox

End Class
