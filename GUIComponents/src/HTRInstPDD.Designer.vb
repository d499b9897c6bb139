<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTRInstPDD
    Inherits HTRBasePage

#Region "INIT"

    ''' <summary>
    ''' Override of Dispose Method
    ''' </summary>
    ''' <param name="disposing"></param>
    ''' <remarks></remarks>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If (Not (components) Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Required by the Windows Form Designer
    ''' </summary>
    ''' <remarks></remarks>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    ''' <remarks></remarks>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HTRInstPDD))
        Me.BtnProbeAnt1 = New System.Windows.Forms.CheckBox()
        Me.BscAnt1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnProbeAnt2 = New System.Windows.Forms.CheckBox()
        Me.BscAnt2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnProbeAnt3 = New System.Windows.Forms.CheckBox()
        Me.BscAnt3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtProbeAnt1LFBRefLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt1LFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblProbeAnt1LFB = New System.Windows.Forms.Label()
        Me.TxtProbeAnt1MFBRefLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt1MFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblProbeAnt1MFB = New System.Windows.Forms.Label()
        Me.LblProbeAnt1HFB = New System.Windows.Forms.Label()
        Me.TxtProbeAnt1HFBRefLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt1HFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblProbeAnt1RefLvl = New System.Windows.Forms.Label()
        Me.LblProbeAnt1BaseLvl = New System.Windows.Forms.Label()
        Me.LblProbeAnt1Offset = New System.Windows.Forms.Label()
        Me.LblProbeAnt1RFFreq = New System.Windows.Forms.Label()
        Me.TxtProbeAnt1HFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1HFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1MFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1HFBRFFreq = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1MFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1MFBRFFreq = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1LFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1LFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt1LFBRFFreq = New System.Windows.Forms.TextBox()
        Me.LklProbeAnt1BaseLvl = New System.Windows.Forms.LinkLabel()
        Me.LklProbeAnt1RefLvl = New System.Windows.Forms.LinkLabel()
        Me.LklProbeAnt2RefLvl = New System.Windows.Forms.LinkLabel()
        Me.LklProbeAnt2BaseLvl = New System.Windows.Forms.LinkLabel()
        Me.LblProbeAnt2BaseLvl = New System.Windows.Forms.Label()
        Me.LblProbeAnt2Offset = New System.Windows.Forms.Label()
        Me.LblProbeAnt2RFFreq = New System.Windows.Forms.Label()
        Me.TxtProbeAnt2HFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt2HFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtProbeAnt2HFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt2MFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt2MFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtProbeAnt2HFBRFFreq = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt2MFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt2MFBRFFreq = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt2LFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt2LFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtProbeAnt2LFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt2LFBRFFreq = New System.Windows.Forms.TextBox()
        Me.LblProbeAnt2RefLvl = New System.Windows.Forms.Label()
        Me.TxtProbeAnt2HFBRefLvl = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt2MFBRefLvl = New System.Windows.Forms.TextBox()
        Me.LblProbeAnt2HFB = New System.Windows.Forms.Label()
        Me.LblProbeAnt2MFB = New System.Windows.Forms.Label()
        Me.TxtProbeAnt2LFBRefLvl = New System.Windows.Forms.TextBox()
        Me.LblProbeAnt2LFB = New System.Windows.Forms.Label()
        Me.LklProbeAnt3RefLvl = New System.Windows.Forms.LinkLabel()
        Me.LklProbeAnt3BaseLvl = New System.Windows.Forms.LinkLabel()
        Me.LblProbeAnt3BaseLvl = New System.Windows.Forms.Label()
        Me.LblProbeAnt3Offset = New System.Windows.Forms.Label()
        Me.LblProbeAnt3RFFreq = New System.Windows.Forms.Label()
        Me.TxtProbeAnt3HFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt3HFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtProbeAnt3HFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt3MFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt3MFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtProbeAnt3HFBRFFreq = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt3MFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt3MFBRFFreq = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt3LFBBaseLvl = New System.Windows.Forms.TextBox()
        Me.BscInstallAnt3LFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.TxtProbeAnt3LFBOffset = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt3LFBRFFreq = New System.Windows.Forms.TextBox()
        Me.LblProbeAnt3RefLvl = New System.Windows.Forms.Label()
        Me.TxtProbeAnt3HFBRefLvl = New System.Windows.Forms.TextBox()
        Me.TxtProbeAnt3MFBRefLvl = New System.Windows.Forms.TextBox()
        Me.LblProbeAnt3HFB = New System.Windows.Forms.Label()
        Me.LblProbeAnt3MFB = New System.Windows.Forms.Label()
        Me.TxtProbeAnt3LFBRefLvl = New System.Windows.Forms.TextBox()
        Me.LblProbeAnt3LFB = New System.Windows.Forms.Label()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt1LFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt1MFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt1HFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt2HFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt2MFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt2LFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt3HFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt3MFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscInstallAnt3LFB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnProbeAnt1
        '
        Me.BtnProbeAnt1.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnProbeAnt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnProbeAnt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnProbeAnt1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscAnt1, "ProbeLabel", True))
        Me.BtnProbeAnt1.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1, "Enabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.BtnProbeAnt1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BscAnt1, "Calibrated", True))
        Me.BtnProbeAnt1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnProbeAnt1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnProbeAnt1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnProbeAnt1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProbeAnt1.ForeColor = System.Drawing.Color.White
        Me.BtnProbeAnt1.Image = CType(resources.GetObject("BtnProbeAnt1.Image"), System.Drawing.Image)
        Me.BtnProbeAnt1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnProbeAnt1.Location = New System.Drawing.Point(30, 30)
        Me.BtnProbeAnt1.Margin = New System.Windows.Forms.Padding(30, 0, 30, 30)
        Me.BtnProbeAnt1.Name = "BtnProbeAnt1"
        Me.BtnProbeAnt1.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnProbeAnt1.Size = New System.Drawing.Size(1220, 160)
        Me.BtnProbeAnt1.TabIndex = 64
        Me.BtnProbeAnt1.Text = "PROBE ANTENNA 1 NOT CALIBRATED"
        Me.BtnProbeAnt1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnProbeAnt1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnProbeAnt1.UseVisualStyleBackColor = False
        '
        'BscAnt1
        '
        Me.BscAnt1.DataMember = "PDD_COMMIT"
        Me.BscAnt1.DataSource = Me.DtsGUI
        Me.BscAnt1.Filter = "ID = 1 and SN_HTR = 0"
        '
        'BtnProbeAnt2
        '
        Me.BtnProbeAnt2.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnProbeAnt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnProbeAnt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnProbeAnt2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscAnt2, "ProbeLabel", True))
        Me.BtnProbeAnt2.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2, "Enabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.BtnProbeAnt2.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BscAnt2, "Calibrated", True))
        Me.BtnProbeAnt2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnProbeAnt2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnProbeAnt2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnProbeAnt2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProbeAnt2.Image = CType(resources.GetObject("BtnProbeAnt2.Image"), System.Drawing.Image)
        Me.BtnProbeAnt2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnProbeAnt2.Location = New System.Drawing.Point(30, 210)
        Me.BtnProbeAnt2.Margin = New System.Windows.Forms.Padding(30, 0, 30, 30)
        Me.BtnProbeAnt2.Name = "BtnProbeAnt2"
        Me.BtnProbeAnt2.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnProbeAnt2.Size = New System.Drawing.Size(1220, 160)
        Me.BtnProbeAnt2.TabIndex = 66
        Me.BtnProbeAnt2.Text = "PROBE ANTENNA 2 NOT CALIBRATED"
        Me.BtnProbeAnt2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnProbeAnt2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnProbeAnt2.UseVisualStyleBackColor = False
        '
        'BscAnt2
        '
        Me.BscAnt2.DataMember = "PDD_COMMIT"
        Me.BscAnt2.DataSource = Me.DtsGUI
        Me.BscAnt2.Filter = "ID = 2 and SN_HTR = 0"
        '
        'BtnProbeAnt3
        '
        Me.BtnProbeAnt3.Appearance = System.Windows.Forms.Appearance.Button
        Me.BtnProbeAnt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BtnProbeAnt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnProbeAnt3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscAnt3, "ProbeLabel", True))
        Me.BtnProbeAnt3.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3, "Enabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.BtnProbeAnt3.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.BscAnt3, "Calibrated", True))
        Me.BtnProbeAnt3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.BtnProbeAnt3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.BtnProbeAnt3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.BtnProbeAnt3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnProbeAnt3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnProbeAnt3.Image = My.Resources.Resources.Antenna32
        Me.BtnProbeAnt3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnProbeAnt3.Location = New System.Drawing.Point(30, 390)
        Me.BtnProbeAnt3.Margin = New System.Windows.Forms.Padding(30, 0, 30, 30)
        Me.BtnProbeAnt3.Name = "BtnProbeAnt3"
        Me.BtnProbeAnt3.Padding = New System.Windows.Forms.Padding(20)
        Me.BtnProbeAnt3.Size = New System.Drawing.Size(1220, 160)
        Me.BtnProbeAnt3.TabIndex = 68
        Me.BtnProbeAnt3.Text = "PROBE ANTENNA 3 NOT CALIBRATED"
        Me.BtnProbeAnt3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnProbeAnt3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnProbeAnt3.UseVisualStyleBackColor = False
        '
        'BscAnt3
        '
        Me.BscAnt3.DataMember = "PDD_COMMIT"
        Me.BscAnt3.DataSource = Me.DtsGUI
        Me.BscAnt3.Filter = "ID = 3 and SN_HTR = 0"
        '
        'TxtProbeAnt1LFBRefLvl
        '
        Me.TxtProbeAnt1LFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1LFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1LFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1LFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt1LFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1LFBRefLvl.Location = New System.Drawing.Point(400, 151)
        Me.TxtProbeAnt1LFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1LFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt1LFBRefLvl.Name = "TxtProbeAnt1LFBRefLvl"
        Me.TxtProbeAnt1LFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt1LFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1LFBRefLvl.TabIndex = 9
        Me.TxtProbeAnt1LFBRefLvl.Text = "---"
        Me.TxtProbeAnt1LFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt1LFB
        '
        Me.BscInstallAnt1LFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt1LFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt1LFB.Filter = "AntPair=1 and ChannelID=0"
        '
        'LblProbeAnt1LFB
        '
        Me.LblProbeAnt1LFB.AutoSize = True
        Me.LblProbeAnt1LFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1LFB.Location = New System.Drawing.Point(424, 57)
        Me.LblProbeAnt1LFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1LFB.Name = "LblProbeAnt1LFB"
        Me.LblProbeAnt1LFB.Size = New System.Drawing.Size(78, 17)
        Me.LblProbeAnt1LFB.TabIndex = 42
        Me.LblProbeAnt1LFB.Text = "LFB channel"
        Me.LblProbeAnt1LFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt1MFBRefLvl
        '
        Me.TxtProbeAnt1MFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1MFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1MFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1MFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt1MFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1MFBRefLvl.Location = New System.Drawing.Point(600, 151)
        Me.TxtProbeAnt1MFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1MFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt1MFBRefLvl.Name = "TxtProbeAnt1MFBRefLvl"
        Me.TxtProbeAnt1MFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt1MFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1MFBRefLvl.TabIndex = 13
        Me.TxtProbeAnt1MFBRefLvl.Text = "---"
        Me.TxtProbeAnt1MFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt1MFB
        '
        Me.BscInstallAnt1MFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt1MFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt1MFB.Filter = "AntPair=1 and ChannelID=1"
        '
        'LblProbeAnt1MFB
        '
        Me.LblProbeAnt1MFB.AutoSize = True
        Me.LblProbeAnt1MFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1MFB.Location = New System.Drawing.Point(625, 57)
        Me.LblProbeAnt1MFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1MFB.Name = "LblProbeAnt1MFB"
        Me.LblProbeAnt1MFB.Size = New System.Drawing.Size(83, 17)
        Me.LblProbeAnt1MFB.TabIndex = 43
        Me.LblProbeAnt1MFB.Text = "MFB channel"
        Me.LblProbeAnt1MFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt1HFB
        '
        Me.LblProbeAnt1HFB.AutoSize = True
        Me.LblProbeAnt1HFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1HFB.Location = New System.Drawing.Point(826, 57)
        Me.LblProbeAnt1HFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1HFB.Name = "LblProbeAnt1HFB"
        Me.LblProbeAnt1HFB.Size = New System.Drawing.Size(80, 17)
        Me.LblProbeAnt1HFB.TabIndex = 44
        Me.LblProbeAnt1HFB.Text = "HFB channel"
        Me.LblProbeAnt1HFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt1HFBRefLvl
        '
        Me.TxtProbeAnt1HFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1HFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1HFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1HFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt1HFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1HFBRefLvl.Location = New System.Drawing.Point(800, 151)
        Me.TxtProbeAnt1HFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1HFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt1HFBRefLvl.Name = "TxtProbeAnt1HFBRefLvl"
        Me.TxtProbeAnt1HFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt1HFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1HFBRefLvl.TabIndex = 17
        Me.TxtProbeAnt1HFBRefLvl.Text = "---"
        Me.TxtProbeAnt1HFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt1HFB
        '
        Me.BscInstallAnt1HFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt1HFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt1HFB.Filter = "AntPair=1 and ChannelID=2"
        '
        'LblProbeAnt1RefLvl
        '
        Me.LblProbeAnt1RefLvl.AutoSize = True
        Me.LblProbeAnt1RefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1RefLvl.Location = New System.Drawing.Point(1000, 153)
        Me.LblProbeAnt1RefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1RefLvl.Name = "LblProbeAnt1RefLvl"
        Me.LblProbeAnt1RefLvl.Size = New System.Drawing.Size(103, 17)
        Me.LblProbeAnt1RefLvl.TabIndex = 48
        Me.LblProbeAnt1RefLvl.Text = "Reference level"
        Me.LblProbeAnt1RefLvl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt1BaseLvl
        '
        Me.LblProbeAnt1BaseLvl.AutoSize = True
        Me.LblProbeAnt1BaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1BaseLvl.Location = New System.Drawing.Point(1000, 123)
        Me.LblProbeAnt1BaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1BaseLvl.Name = "LblProbeAnt1BaseLvl"
        Me.LblProbeAnt1BaseLvl.Size = New System.Drawing.Size(69, 17)
        Me.LblProbeAnt1BaseLvl.TabIndex = 47
        Me.LblProbeAnt1BaseLvl.Text = "Base level"
        Me.LblProbeAnt1BaseLvl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt1Offset
        '
        Me.LblProbeAnt1Offset.AutoSize = True
        Me.LblProbeAnt1Offset.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1Offset.Location = New System.Drawing.Point(1000, 102)
        Me.LblProbeAnt1Offset.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1Offset.Name = "LblProbeAnt1Offset"
        Me.LblProbeAnt1Offset.Size = New System.Drawing.Size(44, 17)
        Me.LblProbeAnt1Offset.TabIndex = 46
        Me.LblProbeAnt1Offset.Text = "Offset"
        Me.LblProbeAnt1Offset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt1RFFreq
        '
        Me.LblProbeAnt1RFFreq.AutoSize = True
        Me.LblProbeAnt1RFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt1RFFreq.Location = New System.Drawing.Point(1000, 81)
        Me.LblProbeAnt1RFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt1RFFreq.Name = "LblProbeAnt1RFFreq"
        Me.LblProbeAnt1RFFreq.Size = New System.Drawing.Size(109, 17)
        Me.LblProbeAnt1RFFreq.TabIndex = 45
        Me.LblProbeAnt1RFFreq.Text = "RF frequency (Hz)"
        Me.LblProbeAnt1RFFreq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt1HFBBaseLvl
        '
        Me.TxtProbeAnt1HFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1HFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1HFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1HFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt1HFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1HFBBaseLvl.Location = New System.Drawing.Point(800, 121)
        Me.TxtProbeAnt1HFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1HFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt1HFBBaseLvl.Name = "TxtProbeAnt1HFBBaseLvl"
        Me.TxtProbeAnt1HFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt1HFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1HFBBaseLvl.TabIndex = 16
        Me.TxtProbeAnt1HFBBaseLvl.Text = "---"
        Me.TxtProbeAnt1HFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1HFBOffset
        '
        Me.TxtProbeAnt1HFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1HFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1HFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1HFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt1HFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1HFBOffset.Location = New System.Drawing.Point(800, 100)
        Me.TxtProbeAnt1HFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1HFBOffset.MaxLength = 4
        Me.TxtProbeAnt1HFBOffset.Name = "TxtProbeAnt1HFBOffset"
        Me.TxtProbeAnt1HFBOffset.ReadOnly = True
        Me.TxtProbeAnt1HFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1HFBOffset.TabIndex = 15
        Me.TxtProbeAnt1HFBOffset.Text = "---"
        Me.TxtProbeAnt1HFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1MFBBaseLvl
        '
        Me.TxtProbeAnt1MFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1MFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1MFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1MFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt1MFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1MFBBaseLvl.Location = New System.Drawing.Point(600, 121)
        Me.TxtProbeAnt1MFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1MFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt1MFBBaseLvl.Name = "TxtProbeAnt1MFBBaseLvl"
        Me.TxtProbeAnt1MFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt1MFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1MFBBaseLvl.TabIndex = 12
        Me.TxtProbeAnt1MFBBaseLvl.Text = "---"
        Me.TxtProbeAnt1MFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1HFBRFFreq
        '
        Me.TxtProbeAnt1HFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1HFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1HFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1HFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt1HFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1HFBRFFreq.Location = New System.Drawing.Point(800, 79)
        Me.TxtProbeAnt1HFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1HFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt1HFBRFFreq.Name = "TxtProbeAnt1HFBRFFreq"
        Me.TxtProbeAnt1HFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt1HFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1HFBRFFreq.TabIndex = 14
        Me.TxtProbeAnt1HFBRFFreq.Text = "---"
        Me.TxtProbeAnt1HFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1MFBOffset
        '
        Me.TxtProbeAnt1MFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1MFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1MFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1MFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt1MFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1MFBOffset.Location = New System.Drawing.Point(600, 100)
        Me.TxtProbeAnt1MFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1MFBOffset.MaxLength = 4
        Me.TxtProbeAnt1MFBOffset.Name = "TxtProbeAnt1MFBOffset"
        Me.TxtProbeAnt1MFBOffset.ReadOnly = True
        Me.TxtProbeAnt1MFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1MFBOffset.TabIndex = 11
        Me.TxtProbeAnt1MFBOffset.Text = "---"
        Me.TxtProbeAnt1MFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1MFBRFFreq
        '
        Me.TxtProbeAnt1MFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1MFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1MFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1MFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt1MFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1MFBRFFreq.Location = New System.Drawing.Point(600, 79)
        Me.TxtProbeAnt1MFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1MFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt1MFBRFFreq.Name = "TxtProbeAnt1MFBRFFreq"
        Me.TxtProbeAnt1MFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt1MFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1MFBRFFreq.TabIndex = 10
        Me.TxtProbeAnt1MFBRFFreq.Text = "---"
        Me.TxtProbeAnt1MFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1LFBBaseLvl
        '
        Me.TxtProbeAnt1LFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1LFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1LFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1LFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt1LFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1LFBBaseLvl.Location = New System.Drawing.Point(400, 121)
        Me.TxtProbeAnt1LFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1LFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt1LFBBaseLvl.Name = "TxtProbeAnt1LFBBaseLvl"
        Me.TxtProbeAnt1LFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt1LFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1LFBBaseLvl.TabIndex = 8
        Me.TxtProbeAnt1LFBBaseLvl.Text = "---"
        Me.TxtProbeAnt1LFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1LFBOffset
        '
        Me.TxtProbeAnt1LFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1LFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1LFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1LFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt1LFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1LFBOffset.Location = New System.Drawing.Point(400, 100)
        Me.TxtProbeAnt1LFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1LFBOffset.MaxLength = 4
        Me.TxtProbeAnt1LFBOffset.Name = "TxtProbeAnt1LFBOffset"
        Me.TxtProbeAnt1LFBOffset.ReadOnly = True
        Me.TxtProbeAnt1LFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1LFBOffset.TabIndex = 7
        Me.TxtProbeAnt1LFBOffset.Text = "---"
        Me.TxtProbeAnt1LFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt1LFBRFFreq
        '
        Me.TxtProbeAnt1LFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt1LFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt1LFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt1LFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt1LFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt1LFBRFFreq.Location = New System.Drawing.Point(400, 79)
        Me.TxtProbeAnt1LFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt1LFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt1LFBRFFreq.Name = "TxtProbeAnt1LFBRFFreq"
        Me.TxtProbeAnt1LFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt1LFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt1LFBRFFreq.TabIndex = 6
        Me.TxtProbeAnt1LFBRFFreq.Text = "---"
        Me.TxtProbeAnt1LFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LklProbeAnt1BaseLvl
        '
        Me.LklProbeAnt1BaseLvl.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1BaseLvl.AutoSize = True
        Me.LklProbeAnt1BaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklProbeAnt1BaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1, "Enabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LklProbeAnt1BaseLvl.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1BaseLvl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1BaseLvl.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklProbeAnt1BaseLvl.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1BaseLvl.Location = New System.Drawing.Point(152, 102)
        Me.LklProbeAnt1BaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LklProbeAnt1BaseLvl.Name = "LklProbeAnt1BaseLvl"
        Me.LklProbeAnt1BaseLvl.Size = New System.Drawing.Size(202, 17)
        Me.LklProbeAnt1BaseLvl.TabIndex = 0
        Me.LklProbeAnt1BaseLvl.TabStop = True
        Me.LklProbeAnt1BaseLvl.Text = "PERFORM BASE LEVEL PROCEDURE"
        Me.LklProbeAnt1BaseLvl.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklProbeAnt1RefLvl
        '
        Me.LklProbeAnt1RefLvl.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1RefLvl.AutoSize = True
        Me.LklProbeAnt1RefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklProbeAnt1RefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1, "BtnRefEnabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LklProbeAnt1RefLvl.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1RefLvl.Enabled = False
        Me.LklProbeAnt1RefLvl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1RefLvl.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklProbeAnt1RefLvl.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt1RefLvl.Location = New System.Drawing.Point(119, 153)
        Me.LklProbeAnt1RefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LklProbeAnt1RefLvl.Name = "LklProbeAnt1RefLvl"
        Me.LklProbeAnt1RefLvl.Size = New System.Drawing.Size(235, 17)
        Me.LklProbeAnt1RefLvl.TabIndex = 1
        Me.LklProbeAnt1RefLvl.TabStop = True
        Me.LklProbeAnt1RefLvl.Text = "PERFORM REFERENCE LEVEL PROCEDURE"
        Me.LklProbeAnt1RefLvl.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklProbeAnt2RefLvl
        '
        Me.LklProbeAnt2RefLvl.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2RefLvl.AutoSize = True
        Me.LklProbeAnt2RefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklProbeAnt2RefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2, "BtnRefEnabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LklProbeAnt2RefLvl.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2RefLvl.Enabled = False
        Me.LklProbeAnt2RefLvl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2RefLvl.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklProbeAnt2RefLvl.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2RefLvl.Location = New System.Drawing.Point(119, 333)
        Me.LklProbeAnt2RefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LklProbeAnt2RefLvl.Name = "LklProbeAnt2RefLvl"
        Me.LklProbeAnt2RefLvl.Size = New System.Drawing.Size(235, 17)
        Me.LklProbeAnt2RefLvl.TabIndex = 3
        Me.LklProbeAnt2RefLvl.TabStop = True
        Me.LklProbeAnt2RefLvl.Text = "PERFORM REFERENCE LEVEL PROCEDURE"
        Me.LklProbeAnt2RefLvl.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklProbeAnt2BaseLvl
        '
        Me.LklProbeAnt2BaseLvl.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2BaseLvl.AutoSize = True
        Me.LklProbeAnt2BaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklProbeAnt2BaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2, "Enabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LklProbeAnt2BaseLvl.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2BaseLvl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2BaseLvl.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklProbeAnt2BaseLvl.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt2BaseLvl.Location = New System.Drawing.Point(152, 282)
        Me.LklProbeAnt2BaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LklProbeAnt2BaseLvl.Name = "LklProbeAnt2BaseLvl"
        Me.LklProbeAnt2BaseLvl.Size = New System.Drawing.Size(202, 17)
        Me.LklProbeAnt2BaseLvl.TabIndex = 2
        Me.LklProbeAnt2BaseLvl.TabStop = True
        Me.LklProbeAnt2BaseLvl.Text = "PERFORM BASE LEVEL PROCEDURE"
        Me.LklProbeAnt2BaseLvl.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LblProbeAnt2BaseLvl
        '
        Me.LblProbeAnt2BaseLvl.AutoSize = True
        Me.LblProbeAnt2BaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2BaseLvl.Location = New System.Drawing.Point(1000, 303)
        Me.LblProbeAnt2BaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2BaseLvl.Name = "LblProbeAnt2BaseLvl"
        Me.LblProbeAnt2BaseLvl.Size = New System.Drawing.Size(69, 17)
        Me.LblProbeAnt2BaseLvl.TabIndex = 54
        Me.LblProbeAnt2BaseLvl.Text = "Base level"
        Me.LblProbeAnt2BaseLvl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt2Offset
        '
        Me.LblProbeAnt2Offset.AutoSize = True
        Me.LblProbeAnt2Offset.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2Offset.Location = New System.Drawing.Point(1000, 282)
        Me.LblProbeAnt2Offset.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2Offset.Name = "LblProbeAnt2Offset"
        Me.LblProbeAnt2Offset.Size = New System.Drawing.Size(44, 17)
        Me.LblProbeAnt2Offset.TabIndex = 53
        Me.LblProbeAnt2Offset.Text = "Offset"
        Me.LblProbeAnt2Offset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt2RFFreq
        '
        Me.LblProbeAnt2RFFreq.AutoSize = True
        Me.LblProbeAnt2RFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2RFFreq.Location = New System.Drawing.Point(1000, 261)
        Me.LblProbeAnt2RFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2RFFreq.Name = "LblProbeAnt2RFFreq"
        Me.LblProbeAnt2RFFreq.Size = New System.Drawing.Size(109, 17)
        Me.LblProbeAnt2RFFreq.TabIndex = 52
        Me.LblProbeAnt2RFFreq.Text = "RF frequency (Hz)"
        Me.LblProbeAnt2RFFreq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt2HFBBaseLvl
        '
        Me.TxtProbeAnt2HFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2HFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2HFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2HFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt2HFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2HFBBaseLvl.Location = New System.Drawing.Point(800, 301)
        Me.TxtProbeAnt2HFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2HFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt2HFBBaseLvl.Name = "TxtProbeAnt2HFBBaseLvl"
        Me.TxtProbeAnt2HFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt2HFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2HFBBaseLvl.TabIndex = 28
        Me.TxtProbeAnt2HFBBaseLvl.Text = "---"
        Me.TxtProbeAnt2HFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt2HFB
        '
        Me.BscInstallAnt2HFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt2HFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt2HFB.Filter = "AntPair=2 and ChannelID=2"
        '
        'TxtProbeAnt2HFBOffset
        '
        Me.TxtProbeAnt2HFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2HFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2HFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2HFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt2HFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2HFBOffset.Location = New System.Drawing.Point(800, 280)
        Me.TxtProbeAnt2HFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2HFBOffset.MaxLength = 4
        Me.TxtProbeAnt2HFBOffset.Name = "TxtProbeAnt2HFBOffset"
        Me.TxtProbeAnt2HFBOffset.ReadOnly = True
        Me.TxtProbeAnt2HFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2HFBOffset.TabIndex = 27
        Me.TxtProbeAnt2HFBOffset.Text = "---"
        Me.TxtProbeAnt2HFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt2MFBBaseLvl
        '
        Me.TxtProbeAnt2MFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2MFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2MFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2MFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt2MFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2MFBBaseLvl.Location = New System.Drawing.Point(600, 301)
        Me.TxtProbeAnt2MFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2MFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt2MFBBaseLvl.Name = "TxtProbeAnt2MFBBaseLvl"
        Me.TxtProbeAnt2MFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt2MFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2MFBBaseLvl.TabIndex = 24
        Me.TxtProbeAnt2MFBBaseLvl.Text = "---"
        Me.TxtProbeAnt2MFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt2MFB
        '
        Me.BscInstallAnt2MFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt2MFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt2MFB.Filter = "AntPair=2 and ChannelID=1"
        '
        'TxtProbeAnt2HFBRFFreq
        '
        Me.TxtProbeAnt2HFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2HFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2HFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2HFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt2HFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2HFBRFFreq.Location = New System.Drawing.Point(800, 259)
        Me.TxtProbeAnt2HFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2HFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt2HFBRFFreq.Name = "TxtProbeAnt2HFBRFFreq"
        Me.TxtProbeAnt2HFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt2HFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2HFBRFFreq.TabIndex = 26
        Me.TxtProbeAnt2HFBRFFreq.Text = "---"
        Me.TxtProbeAnt2HFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt2MFBOffset
        '
        Me.TxtProbeAnt2MFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2MFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2MFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2MFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt2MFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2MFBOffset.Location = New System.Drawing.Point(600, 280)
        Me.TxtProbeAnt2MFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2MFBOffset.MaxLength = 4
        Me.TxtProbeAnt2MFBOffset.Name = "TxtProbeAnt2MFBOffset"
        Me.TxtProbeAnt2MFBOffset.ReadOnly = True
        Me.TxtProbeAnt2MFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2MFBOffset.TabIndex = 23
        Me.TxtProbeAnt2MFBOffset.Text = "---"
        Me.TxtProbeAnt2MFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt2MFBRFFreq
        '
        Me.TxtProbeAnt2MFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2MFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2MFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2MFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt2MFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2MFBRFFreq.Location = New System.Drawing.Point(600, 259)
        Me.TxtProbeAnt2MFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2MFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt2MFBRFFreq.Name = "TxtProbeAnt2MFBRFFreq"
        Me.TxtProbeAnt2MFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt2MFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2MFBRFFreq.TabIndex = 22
        Me.TxtProbeAnt2MFBRFFreq.Text = "---"
        Me.TxtProbeAnt2MFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt2LFBBaseLvl
        '
        Me.TxtProbeAnt2LFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2LFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2LFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2LFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt2LFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2LFBBaseLvl.Location = New System.Drawing.Point(400, 301)
        Me.TxtProbeAnt2LFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2LFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt2LFBBaseLvl.Name = "TxtProbeAnt2LFBBaseLvl"
        Me.TxtProbeAnt2LFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt2LFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2LFBBaseLvl.TabIndex = 20
        Me.TxtProbeAnt2LFBBaseLvl.Text = "---"
        Me.TxtProbeAnt2LFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt2LFB
        '
        Me.BscInstallAnt2LFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt2LFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt2LFB.Filter = "AntPair=2 and ChannelID=0"
        '
        'TxtProbeAnt2LFBOffset
        '
        Me.TxtProbeAnt2LFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2LFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2LFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2LFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt2LFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2LFBOffset.Location = New System.Drawing.Point(400, 280)
        Me.TxtProbeAnt2LFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2LFBOffset.MaxLength = 4
        Me.TxtProbeAnt2LFBOffset.Name = "TxtProbeAnt2LFBOffset"
        Me.TxtProbeAnt2LFBOffset.ReadOnly = True
        Me.TxtProbeAnt2LFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2LFBOffset.TabIndex = 19
        Me.TxtProbeAnt2LFBOffset.Text = "---"
        Me.TxtProbeAnt2LFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt2LFBRFFreq
        '
        Me.TxtProbeAnt2LFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2LFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2LFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2LFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt2LFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2LFBRFFreq.Location = New System.Drawing.Point(400, 259)
        Me.TxtProbeAnt2LFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2LFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt2LFBRFFreq.Name = "TxtProbeAnt2LFBRFFreq"
        Me.TxtProbeAnt2LFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt2LFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2LFBRFFreq.TabIndex = 18
        Me.TxtProbeAnt2LFBRFFreq.Text = "---"
        Me.TxtProbeAnt2LFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblProbeAnt2RefLvl
        '
        Me.LblProbeAnt2RefLvl.AutoSize = True
        Me.LblProbeAnt2RefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2RefLvl.Location = New System.Drawing.Point(1000, 333)
        Me.LblProbeAnt2RefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2RefLvl.Name = "LblProbeAnt2RefLvl"
        Me.LblProbeAnt2RefLvl.Size = New System.Drawing.Size(103, 17)
        Me.LblProbeAnt2RefLvl.TabIndex = 55
        Me.LblProbeAnt2RefLvl.Text = "Reference level"
        Me.LblProbeAnt2RefLvl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt2HFBRefLvl
        '
        Me.TxtProbeAnt2HFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2HFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2HFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2HFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt2HFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2HFBRefLvl.Location = New System.Drawing.Point(800, 331)
        Me.TxtProbeAnt2HFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2HFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt2HFBRefLvl.Name = "TxtProbeAnt2HFBRefLvl"
        Me.TxtProbeAnt2HFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt2HFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2HFBRefLvl.TabIndex = 29
        Me.TxtProbeAnt2HFBRefLvl.Text = "---"
        Me.TxtProbeAnt2HFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt2MFBRefLvl
        '
        Me.TxtProbeAnt2MFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2MFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2MFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2MFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt2MFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2MFBRefLvl.Location = New System.Drawing.Point(600, 331)
        Me.TxtProbeAnt2MFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2MFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt2MFBRefLvl.Name = "TxtProbeAnt2MFBRefLvl"
        Me.TxtProbeAnt2MFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt2MFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2MFBRefLvl.TabIndex = 25
        Me.TxtProbeAnt2MFBRefLvl.Text = "---"
        Me.TxtProbeAnt2MFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblProbeAnt2HFB
        '
        Me.LblProbeAnt2HFB.AutoSize = True
        Me.LblProbeAnt2HFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2HFB.Location = New System.Drawing.Point(826, 237)
        Me.LblProbeAnt2HFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2HFB.Name = "LblProbeAnt2HFB"
        Me.LblProbeAnt2HFB.Size = New System.Drawing.Size(80, 17)
        Me.LblProbeAnt2HFB.TabIndex = 51
        Me.LblProbeAnt2HFB.Text = "HFB channel"
        Me.LblProbeAnt2HFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt2MFB
        '
        Me.LblProbeAnt2MFB.AutoSize = True
        Me.LblProbeAnt2MFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2MFB.Location = New System.Drawing.Point(625, 237)
        Me.LblProbeAnt2MFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2MFB.Name = "LblProbeAnt2MFB"
        Me.LblProbeAnt2MFB.Size = New System.Drawing.Size(83, 17)
        Me.LblProbeAnt2MFB.TabIndex = 50
        Me.LblProbeAnt2MFB.Text = "MFB channel"
        Me.LblProbeAnt2MFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt2LFBRefLvl
        '
        Me.TxtProbeAnt2LFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt2LFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt2LFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt2LFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt2LFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt2LFBRefLvl.Location = New System.Drawing.Point(400, 331)
        Me.TxtProbeAnt2LFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt2LFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt2LFBRefLvl.Name = "TxtProbeAnt2LFBRefLvl"
        Me.TxtProbeAnt2LFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt2LFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt2LFBRefLvl.TabIndex = 21
        Me.TxtProbeAnt2LFBRefLvl.Text = "---"
        Me.TxtProbeAnt2LFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblProbeAnt2LFB
        '
        Me.LblProbeAnt2LFB.AutoSize = True
        Me.LblProbeAnt2LFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt2LFB.Location = New System.Drawing.Point(424, 237)
        Me.LblProbeAnt2LFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt2LFB.Name = "LblProbeAnt2LFB"
        Me.LblProbeAnt2LFB.Size = New System.Drawing.Size(78, 17)
        Me.LblProbeAnt2LFB.TabIndex = 49
        Me.LblProbeAnt2LFB.Text = "LFB channel"
        Me.LblProbeAnt2LFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LklProbeAnt3RefLvl
        '
        Me.LklProbeAnt3RefLvl.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3RefLvl.AutoSize = True
        Me.LklProbeAnt3RefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklProbeAnt3RefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3, "BtnRefEnabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LklProbeAnt3RefLvl.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3RefLvl.Enabled = False
        Me.LklProbeAnt3RefLvl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3RefLvl.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklProbeAnt3RefLvl.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3RefLvl.Location = New System.Drawing.Point(119, 513)
        Me.LklProbeAnt3RefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LklProbeAnt3RefLvl.Name = "LklProbeAnt3RefLvl"
        Me.LklProbeAnt3RefLvl.Size = New System.Drawing.Size(235, 17)
        Me.LklProbeAnt3RefLvl.TabIndex = 5
        Me.LklProbeAnt3RefLvl.TabStop = True
        Me.LklProbeAnt3RefLvl.Text = "PERFORM REFERENCE LEVEL PROCEDURE"
        Me.LklProbeAnt3RefLvl.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklProbeAnt3BaseLvl
        '
        Me.LklProbeAnt3BaseLvl.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3BaseLvl.AutoSize = True
        Me.LklProbeAnt3BaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LklProbeAnt3BaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3, "Enabled", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.LklProbeAnt3BaseLvl.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3BaseLvl.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3BaseLvl.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklProbeAnt3BaseLvl.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklProbeAnt3BaseLvl.Location = New System.Drawing.Point(152, 462)
        Me.LklProbeAnt3BaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LklProbeAnt3BaseLvl.Name = "LklProbeAnt3BaseLvl"
        Me.LklProbeAnt3BaseLvl.Size = New System.Drawing.Size(202, 17)
        Me.LklProbeAnt3BaseLvl.TabIndex = 4
        Me.LklProbeAnt3BaseLvl.TabStop = True
        Me.LklProbeAnt3BaseLvl.Text = "PERFORM BASE LEVEL PROCEDURE"
        Me.LklProbeAnt3BaseLvl.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LblProbeAnt3BaseLvl
        '
        Me.LblProbeAnt3BaseLvl.AutoSize = True
        Me.LblProbeAnt3BaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3BaseLvl.Location = New System.Drawing.Point(1000, 483)
        Me.LblProbeAnt3BaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3BaseLvl.Name = "LblProbeAnt3BaseLvl"
        Me.LblProbeAnt3BaseLvl.Size = New System.Drawing.Size(69, 17)
        Me.LblProbeAnt3BaseLvl.TabIndex = 61
        Me.LblProbeAnt3BaseLvl.Text = "Base level"
        Me.LblProbeAnt3BaseLvl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt3Offset
        '
        Me.LblProbeAnt3Offset.AutoSize = True
        Me.LblProbeAnt3Offset.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3Offset.Location = New System.Drawing.Point(1000, 462)
        Me.LblProbeAnt3Offset.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3Offset.Name = "LblProbeAnt3Offset"
        Me.LblProbeAnt3Offset.Size = New System.Drawing.Size(44, 17)
        Me.LblProbeAnt3Offset.TabIndex = 60
        Me.LblProbeAnt3Offset.Text = "Offset"
        Me.LblProbeAnt3Offset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt3RFFreq
        '
        Me.LblProbeAnt3RFFreq.AutoSize = True
        Me.LblProbeAnt3RFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3RFFreq.Location = New System.Drawing.Point(1000, 441)
        Me.LblProbeAnt3RFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3RFFreq.Name = "LblProbeAnt3RFFreq"
        Me.LblProbeAnt3RFFreq.Size = New System.Drawing.Size(109, 17)
        Me.LblProbeAnt3RFFreq.TabIndex = 59
        Me.LblProbeAnt3RFFreq.Text = "RF frequency (Hz)"
        Me.LblProbeAnt3RFFreq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt3HFBBaseLvl
        '
        Me.TxtProbeAnt3HFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3HFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3HFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3HFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt3HFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3HFBBaseLvl.Location = New System.Drawing.Point(800, 481)
        Me.TxtProbeAnt3HFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3HFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt3HFBBaseLvl.Name = "TxtProbeAnt3HFBBaseLvl"
        Me.TxtProbeAnt3HFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt3HFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3HFBBaseLvl.TabIndex = 40
        Me.TxtProbeAnt3HFBBaseLvl.Text = "---"
        Me.TxtProbeAnt3HFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt3HFB
        '
        Me.BscInstallAnt3HFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt3HFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt3HFB.Filter = "AntPair= 3 and ChannelID=2"
        '
        'TxtProbeAnt3HFBOffset
        '
        Me.TxtProbeAnt3HFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3HFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3HFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3HFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt3HFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3HFBOffset.Location = New System.Drawing.Point(800, 460)
        Me.TxtProbeAnt3HFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3HFBOffset.MaxLength = 4
        Me.TxtProbeAnt3HFBOffset.Name = "TxtProbeAnt3HFBOffset"
        Me.TxtProbeAnt3HFBOffset.ReadOnly = True
        Me.TxtProbeAnt3HFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3HFBOffset.TabIndex = 39
        Me.TxtProbeAnt3HFBOffset.Text = "---"
        Me.TxtProbeAnt3HFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt3MFBBaseLvl
        '
        Me.TxtProbeAnt3MFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3MFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3MFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3MFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt3MFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3MFBBaseLvl.Location = New System.Drawing.Point(600, 481)
        Me.TxtProbeAnt3MFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3MFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt3MFBBaseLvl.Name = "TxtProbeAnt3MFBBaseLvl"
        Me.TxtProbeAnt3MFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt3MFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3MFBBaseLvl.TabIndex = 36
        Me.TxtProbeAnt3MFBBaseLvl.Text = "---"
        Me.TxtProbeAnt3MFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt3MFB
        '
        Me.BscInstallAnt3MFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt3MFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt3MFB.Filter = "AntPair=3 and ChannelID=1"
        '
        'TxtProbeAnt3HFBRFFreq
        '
        Me.TxtProbeAnt3HFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3HFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3HFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3HFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt3HFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3HFBRFFreq.Location = New System.Drawing.Point(800, 439)
        Me.TxtProbeAnt3HFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3HFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt3HFBRFFreq.Name = "TxtProbeAnt3HFBRFFreq"
        Me.TxtProbeAnt3HFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt3HFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3HFBRFFreq.TabIndex = 38
        Me.TxtProbeAnt3HFBRFFreq.Text = "---"
        Me.TxtProbeAnt3HFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt3MFBOffset
        '
        Me.TxtProbeAnt3MFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3MFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3MFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3MFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt3MFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3MFBOffset.Location = New System.Drawing.Point(600, 460)
        Me.TxtProbeAnt3MFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3MFBOffset.MaxLength = 4
        Me.TxtProbeAnt3MFBOffset.Name = "TxtProbeAnt3MFBOffset"
        Me.TxtProbeAnt3MFBOffset.ReadOnly = True
        Me.TxtProbeAnt3MFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3MFBOffset.TabIndex = 35
        Me.TxtProbeAnt3MFBOffset.Text = "---"
        Me.TxtProbeAnt3MFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt3MFBRFFreq
        '
        Me.TxtProbeAnt3MFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3MFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3MFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3MFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt3MFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3MFBRFFreq.Location = New System.Drawing.Point(600, 439)
        Me.TxtProbeAnt3MFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3MFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt3MFBRFFreq.Name = "TxtProbeAnt3MFBRFFreq"
        Me.TxtProbeAnt3MFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt3MFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3MFBRFFreq.TabIndex = 34
        Me.TxtProbeAnt3MFBRFFreq.Text = "---"
        Me.TxtProbeAnt3MFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt3LFBBaseLvl
        '
        Me.TxtProbeAnt3LFBBaseLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3LFBBaseLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3LFBBaseLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3LFB, "BaseLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt3LFBBaseLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3LFBBaseLvl.Location = New System.Drawing.Point(400, 481)
        Me.TxtProbeAnt3LFBBaseLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3LFBBaseLvl.MaxLength = 6
        Me.TxtProbeAnt3LFBBaseLvl.Name = "TxtProbeAnt3LFBBaseLvl"
        Me.TxtProbeAnt3LFBBaseLvl.ReadOnly = True
        Me.TxtProbeAnt3LFBBaseLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3LFBBaseLvl.TabIndex = 32
        Me.TxtProbeAnt3LFBBaseLvl.Text = "---"
        Me.TxtProbeAnt3LFBBaseLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BscInstallAnt3LFB
        '
        Me.BscInstallAnt3LFB.DataMember = "PDD_INSTALL"
        Me.BscInstallAnt3LFB.DataSource = Me.DtsGUI
        Me.BscInstallAnt3LFB.Filter = "AntPair=3 and ChannelID=0"
        '
        'TxtProbeAnt3LFBOffset
        '
        Me.TxtProbeAnt3LFBOffset.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3LFBOffset.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3LFBOffset.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3LFB, "Offset", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt3LFBOffset.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3LFBOffset.Location = New System.Drawing.Point(400, 460)
        Me.TxtProbeAnt3LFBOffset.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3LFBOffset.MaxLength = 4
        Me.TxtProbeAnt3LFBOffset.Name = "TxtProbeAnt3LFBOffset"
        Me.TxtProbeAnt3LFBOffset.ReadOnly = True
        Me.TxtProbeAnt3LFBOffset.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3LFBOffset.TabIndex = 31
        Me.TxtProbeAnt3LFBOffset.Text = "---"
        Me.TxtProbeAnt3LFBOffset.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt3LFBRFFreq
        '
        Me.TxtProbeAnt3LFBRFFreq.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3LFBRFFreq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3LFBRFFreq.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3LFB, "Frequency", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N0"))
        Me.TxtProbeAnt3LFBRFFreq.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3LFBRFFreq.Location = New System.Drawing.Point(400, 439)
        Me.TxtProbeAnt3LFBRFFreq.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3LFBRFFreq.MaxLength = 9
        Me.TxtProbeAnt3LFBRFFreq.Name = "TxtProbeAnt3LFBRFFreq"
        Me.TxtProbeAnt3LFBRFFreq.ReadOnly = True
        Me.TxtProbeAnt3LFBRFFreq.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3LFBRFFreq.TabIndex = 30
        Me.TxtProbeAnt3LFBRFFreq.Text = "---"
        Me.TxtProbeAnt3LFBRFFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblProbeAnt3RefLvl
        '
        Me.LblProbeAnt3RefLvl.AutoSize = True
        Me.LblProbeAnt3RefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3RefLvl.Location = New System.Drawing.Point(1000, 513)
        Me.LblProbeAnt3RefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3RefLvl.Name = "LblProbeAnt3RefLvl"
        Me.LblProbeAnt3RefLvl.Size = New System.Drawing.Size(103, 17)
        Me.LblProbeAnt3RefLvl.TabIndex = 62
        Me.LblProbeAnt3RefLvl.Text = "Reference level"
        Me.LblProbeAnt3RefLvl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt3HFBRefLvl
        '
        Me.TxtProbeAnt3HFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3HFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3HFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3HFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt3HFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3HFBRefLvl.Location = New System.Drawing.Point(800, 511)
        Me.TxtProbeAnt3HFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3HFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt3HFBRefLvl.Name = "TxtProbeAnt3HFBRefLvl"
        Me.TxtProbeAnt3HFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt3HFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3HFBRefLvl.TabIndex = 41
        Me.TxtProbeAnt3HFBRefLvl.Text = "---"
        Me.TxtProbeAnt3HFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtProbeAnt3MFBRefLvl
        '
        Me.TxtProbeAnt3MFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3MFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3MFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3MFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt3MFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3MFBRefLvl.Location = New System.Drawing.Point(600, 511)
        Me.TxtProbeAnt3MFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3MFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt3MFBRefLvl.Name = "TxtProbeAnt3MFBRefLvl"
        Me.TxtProbeAnt3MFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt3MFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3MFBRefLvl.TabIndex = 37
        Me.TxtProbeAnt3MFBRefLvl.Text = "---"
        Me.TxtProbeAnt3MFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblProbeAnt3HFB
        '
        Me.LblProbeAnt3HFB.AutoSize = True
        Me.LblProbeAnt3HFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3HFB.Location = New System.Drawing.Point(826, 417)
        Me.LblProbeAnt3HFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3HFB.Name = "LblProbeAnt3HFB"
        Me.LblProbeAnt3HFB.Size = New System.Drawing.Size(80, 17)
        Me.LblProbeAnt3HFB.TabIndex = 58
        Me.LblProbeAnt3HFB.Text = "HFB channel"
        Me.LblProbeAnt3HFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblProbeAnt3MFB
        '
        Me.LblProbeAnt3MFB.AutoSize = True
        Me.LblProbeAnt3MFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3MFB.Location = New System.Drawing.Point(625, 417)
        Me.LblProbeAnt3MFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3MFB.Name = "LblProbeAnt3MFB"
        Me.LblProbeAnt3MFB.Size = New System.Drawing.Size(83, 17)
        Me.LblProbeAnt3MFB.TabIndex = 57
        Me.LblProbeAnt3MFB.Text = "MFB channel"
        Me.LblProbeAnt3MFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProbeAnt3LFBRefLvl
        '
        Me.TxtProbeAnt3LFBRefLvl.BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.TxtProbeAnt3LFBRefLvl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProbeAnt3LFBRefLvl.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscInstallAnt3LFB, "RefLevel", True, System.Windows.Forms.DataSourceUpdateMode.Never, Nothing, "N2"))
        Me.TxtProbeAnt3LFBRefLvl.ForeColor = System.Drawing.Color.White
        Me.TxtProbeAnt3LFBRefLvl.Location = New System.Drawing.Point(400, 511)
        Me.TxtProbeAnt3LFBRefLvl.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtProbeAnt3LFBRefLvl.MaxLength = 6
        Me.TxtProbeAnt3LFBRefLvl.Name = "TxtProbeAnt3LFBRefLvl"
        Me.TxtProbeAnt3LFBRefLvl.ReadOnly = True
        Me.TxtProbeAnt3LFBRefLvl.Size = New System.Drawing.Size(128, 22)
        Me.TxtProbeAnt3LFBRefLvl.TabIndex = 33
        Me.TxtProbeAnt3LFBRefLvl.Text = "---"
        Me.TxtProbeAnt3LFBRefLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblProbeAnt3LFB
        '
        Me.LblProbeAnt3LFB.AutoSize = True
        Me.LblProbeAnt3LFB.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblProbeAnt3LFB.Location = New System.Drawing.Point(424, 417)
        Me.LblProbeAnt3LFB.Margin = New System.Windows.Forms.Padding(0)
        Me.LblProbeAnt3LFB.Name = "LblProbeAnt3LFB"
        Me.LblProbeAnt3LFB.Size = New System.Drawing.Size(78, 17)
        Me.LblProbeAnt3LFB.TabIndex = 56
        Me.LblProbeAnt3LFB.Text = "LFB channel"
        Me.LblProbeAnt3LFB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HTRInstPDD
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.LklProbeAnt3RefLvl)
        Me.Controls.Add(Me.LklProbeAnt3BaseLvl)
        Me.Controls.Add(Me.LblProbeAnt3BaseLvl)
        Me.Controls.Add(Me.LblProbeAnt3Offset)
        Me.Controls.Add(Me.LblProbeAnt3RFFreq)
        Me.Controls.Add(Me.TxtProbeAnt3HFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt3HFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt3MFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt3HFBRFFreq)
        Me.Controls.Add(Me.TxtProbeAnt3MFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt3MFBRFFreq)
        Me.Controls.Add(Me.TxtProbeAnt3LFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt3LFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt3LFBRFFreq)
        Me.Controls.Add(Me.LblProbeAnt3RefLvl)
        Me.Controls.Add(Me.TxtProbeAnt3HFBRefLvl)
        Me.Controls.Add(Me.TxtProbeAnt3MFBRefLvl)
        Me.Controls.Add(Me.LblProbeAnt3HFB)
        Me.Controls.Add(Me.LblProbeAnt3MFB)
        Me.Controls.Add(Me.TxtProbeAnt3LFBRefLvl)
        Me.Controls.Add(Me.LblProbeAnt3LFB)
        Me.Controls.Add(Me.LklProbeAnt2RefLvl)
        Me.Controls.Add(Me.LklProbeAnt2BaseLvl)
        Me.Controls.Add(Me.LblProbeAnt2BaseLvl)
        Me.Controls.Add(Me.LblProbeAnt2Offset)
        Me.Controls.Add(Me.LblProbeAnt2RFFreq)
        Me.Controls.Add(Me.TxtProbeAnt2HFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt2HFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt2MFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt2HFBRFFreq)
        Me.Controls.Add(Me.TxtProbeAnt2MFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt2MFBRFFreq)
        Me.Controls.Add(Me.TxtProbeAnt2LFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt2LFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt2LFBRFFreq)
        Me.Controls.Add(Me.LblProbeAnt2RefLvl)
        Me.Controls.Add(Me.TxtProbeAnt2HFBRefLvl)
        Me.Controls.Add(Me.TxtProbeAnt2MFBRefLvl)
        Me.Controls.Add(Me.LblProbeAnt2HFB)
        Me.Controls.Add(Me.LblProbeAnt2MFB)
        Me.Controls.Add(Me.TxtProbeAnt2LFBRefLvl)
        Me.Controls.Add(Me.LblProbeAnt2LFB)
        Me.Controls.Add(Me.LklProbeAnt1RefLvl)
        Me.Controls.Add(Me.LklProbeAnt1BaseLvl)
        Me.Controls.Add(Me.LblProbeAnt1BaseLvl)
        Me.Controls.Add(Me.LblProbeAnt1Offset)
        Me.Controls.Add(Me.LblProbeAnt1RFFreq)
        Me.Controls.Add(Me.TxtProbeAnt1HFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt1HFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt1MFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt1HFBRFFreq)
        Me.Controls.Add(Me.TxtProbeAnt1MFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt1MFBRFFreq)
        Me.Controls.Add(Me.TxtProbeAnt1LFBBaseLvl)
        Me.Controls.Add(Me.TxtProbeAnt1LFBOffset)
        Me.Controls.Add(Me.TxtProbeAnt1LFBRFFreq)
        Me.Controls.Add(Me.LblProbeAnt1RefLvl)
        Me.Controls.Add(Me.TxtProbeAnt1HFBRefLvl)
        Me.Controls.Add(Me.TxtProbeAnt1MFBRefLvl)
        Me.Controls.Add(Me.LblProbeAnt1HFB)
        Me.Controls.Add(Me.LblProbeAnt1MFB)
        Me.Controls.Add(Me.TxtProbeAnt1LFBRefLvl)
        Me.Controls.Add(Me.LblProbeAnt1LFB)
        Me.Controls.Add(Me.BtnProbeAnt3)
        Me.Controls.Add(Me.BtnProbeAnt2)
        Me.Controls.Add(Me.BtnProbeAnt1)
        Me.Name = "HTRInstPDD"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt1LFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt1MFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt1HFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt2HFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt2MFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt2LFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt3HFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt3MFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscInstallAnt3LFB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

#Region "Fields DeclarationS"

    ''' <summary>
    ''' Button and TexBox for probe Antenna 1
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend WithEvents BtnProbeAnt1 As System.Windows.Forms.CheckBox
    Protected Friend WithEvents BtnProbeAnt2 As System.Windows.Forms.CheckBox
    Protected Friend WithEvents BtnProbeAnt3 As System.Windows.Forms.CheckBox
    Friend WithEvents TxtProbeAnt1LFBRefLvl As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt1LFB As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt1MFBRefLvl As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt1MFB As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt1HFB As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt1HFBRefLvl As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt1RefLvl As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt1BaseLvl As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt1Offset As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt1RFFreq As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt1HFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1HFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1MFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1HFBRFFreq As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1MFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1MFBRFFreq As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1LFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1LFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt1LFBRFFreq As System.Windows.Forms.TextBox
    Friend WithEvents LklProbeAnt1BaseLvl As System.Windows.Forms.LinkLabel
    Friend WithEvents LklProbeAnt1RefLvl As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Control Block For Antenna 2
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents LklProbeAnt2RefLvl As System.Windows.Forms.LinkLabel
    Friend WithEvents LklProbeAnt2BaseLvl As System.Windows.Forms.LinkLabel
    Protected Friend WithEvents LblProbeAnt2BaseLvl As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt2Offset As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt2RFFreq As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt2HFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2HFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2MFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2HFBRFFreq As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2MFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2MFBRFFreq As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2LFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2LFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2LFBRFFreq As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt2RefLvl As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt2HFBRefLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt2MFBRefLvl As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt2HFB As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt2MFB As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt2LFBRefLvl As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt2LFB As System.Windows.Forms.Label

    ''' <summary>
    ''' Control Block For ANTENNA 3
    ''' </summary>
    ''' <remarks></remarks>
    Friend WithEvents LklProbeAnt3RefLvl As System.Windows.Forms.LinkLabel
    Friend WithEvents LklProbeAnt3BaseLvl As System.Windows.Forms.LinkLabel
    Protected Friend WithEvents LblProbeAnt3BaseLvl As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt3Offset As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt3RFFreq As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt3HFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3HFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3MFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3HFBRFFreq As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3MFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3MFBRFFreq As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3LFBBaseLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3LFBOffset As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3LFBRFFreq As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt3RefLvl As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt3HFBRefLvl As System.Windows.Forms.TextBox
    Friend WithEvents TxtProbeAnt3MFBRefLvl As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt3HFB As System.Windows.Forms.Label
    Protected Friend WithEvents LblProbeAnt3MFB As System.Windows.Forms.Label
    Friend WithEvents TxtProbeAnt3LFBRefLvl As System.Windows.Forms.TextBox
    Protected Friend WithEvents LblProbeAnt3LFB As System.Windows.Forms.Label

    ''' <summary>
    ''' BindingSOURCES
    ''' </summary>
    ''' <remarks></remarks>
    Protected Friend WithEvents BscInstallAnt1LFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt1MFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt1HFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt2LFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt2MFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt2HFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt3LFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt3MFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscInstallAnt3HFB As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscAnt1 As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscAnt2 As System.Windows.Forms.BindingSource
    Protected Friend WithEvents BscAnt3 As System.Windows.Forms.BindingSource

#End Region

End Class
