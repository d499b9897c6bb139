<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class Splash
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
        Me.PgbLoading = New System.Windows.Forms.ProgressBar()
        Me.LblBetaVer = New System.Windows.Forms.Label()
        Me.LblProgName = New System.Windows.Forms.Label()
        Me.LblProgVer = New System.Windows.Forms.Label()
        Me.LblConnectingEquipments = New System.Windows.Forms.Label()
        Me.PcbLormeRioLogo = New System.Windows.Forms.PictureBox()
        Me.PnlLogo = New System.Windows.Forms.Panel()
        Me.PcbSELRENOLogo = New System.Windows.Forms.PictureBox()
        CType(Me.PcbLormeRioLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLogo.SuspendLayout()
        CType(Me.PcbSELRENOLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PgbLoading
        '
        Me.PgbLoading.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PgbLoading.Location = New System.Drawing.Point(0, 240)
        Me.PgbLoading.Margin = New System.Windows.Forms.Padding(0)
        Me.PgbLoading.MarqueeAnimationSpeed = 1
        Me.PgbLoading.Name = "PgbLoading"
        Me.PgbLoading.Size = New System.Drawing.Size(500, 10)
        Me.PgbLoading.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.PgbLoading.TabIndex = 89
        '
        'LblBetaVer
        '
        Me.LblBetaVer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblBetaVer.AutoSize = True
        Me.LblBetaVer.BackColor = System.Drawing.Color.Transparent
        Me.LblBetaVer.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBetaVer.ForeColor = System.Drawing.Color.Red
        Me.LblBetaVer.Location = New System.Drawing.Point(428, 146)
        Me.LblBetaVer.Margin = New System.Windows.Forms.Padding(50, 5, 10, 20)
        Me.LblBetaVer.Name = "LblBetaVer"
        Me.LblBetaVer.Size = New System.Drawing.Size(53, 23)
        Me.LblBetaVer.TabIndex = 131
        Me.LblBetaVer.Text = "BETA"
        Me.LblBetaVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblBetaVer.Visible = False
        '
        'LblProgName
        '
        Me.LblProgName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblProgName.BackColor = System.Drawing.Color.Transparent
        Me.LblProgName.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProgName.Location = New System.Drawing.Point(106, 80)
        Me.LblProgName.Margin = New System.Windows.Forms.Padding(0, 20, 10, 0)
        Me.LblProgName.Name = "LblProgName"
        Me.LblProgName.Size = New System.Drawing.Size(375, 28)
        Me.LblProgName.TabIndex = 125
        Me.LblProgName.Text = "PROGRAM"
        Me.LblProgName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblProgVer
        '
        Me.LblProgVer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblProgVer.AutoSize = True
        Me.LblProgVer.BackColor = System.Drawing.Color.Transparent
        Me.LblProgVer.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProgVer.Location = New System.Drawing.Point(417, 113)
        Me.LblProgVer.Margin = New System.Windows.Forms.Padding(50, 5, 10, 20)
        Me.LblProgVer.Name = "LblProgVer"
        Me.LblProgVer.Size = New System.Drawing.Size(64, 23)
        Me.LblProgVer.TabIndex = 126
        Me.LblProgVer.Text = "v0.0.0"
        Me.LblProgVer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblConnectingEquipments
        '
        Me.LblConnectingEquipments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblConnectingEquipments.AutoSize = True
        Me.LblConnectingEquipments.BackColor = System.Drawing.Color.Transparent
        Me.LblConnectingEquipments.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblConnectingEquipments.Location = New System.Drawing.Point(408, 204)
        Me.LblConnectingEquipments.Margin = New System.Windows.Forms.Padding(50, 20, 10, 20)
        Me.LblConnectingEquipments.Name = "LblConnectingEquipments"
        Me.LblConnectingEquipments.Size = New System.Drawing.Size(73, 17)
        Me.LblConnectingEquipments.TabIndex = 127
        Me.LblConnectingEquipments.Text = "LOADING..."
        Me.LblConnectingEquipments.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PcbLormeRioLogo
        '
        Me.PcbLormeRioLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PcbLormeRioLogo.BackColor = System.Drawing.Color.Transparent
        Me.PcbLormeRioLogo.BackgroundImage = My.Resources.Resources.Logo
        Me.PcbLormeRioLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PcbLormeRioLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PcbLormeRioLogo.Location = New System.Drawing.Point(10, 19)
        Me.PcbLormeRioLogo.Margin = New System.Windows.Forms.Padding(20)
        Me.PcbLormeRioLogo.Name = "PcbLormeRioLogo"
        Me.PcbLormeRioLogo.Size = New System.Drawing.Size(76, 50)
        Me.PcbLormeRioLogo.TabIndex = 129
        Me.PcbLormeRioLogo.TabStop = False
        '
        'PnlLogo
        '
        Me.PnlLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PnlLogo.BackColor = System.Drawing.Color.White
        Me.PnlLogo.BackgroundImage = My.Resources.Resources.HTR02_6AWS
        Me.PnlLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PnlLogo.Controls.Add(Me.PcbLormeRioLogo)
        Me.PnlLogo.Location = New System.Drawing.Point(0, 0)
        Me.PnlLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlLogo.Name = "PnlLogo"
        Me.PnlLogo.Size = New System.Drawing.Size(96, 240)
        Me.PnlLogo.TabIndex = 128
        '
        'PcbSELRENOLogo
        '
        Me.PcbSELRENOLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.PcbSELRENOLogo.BackgroundImage = My.Resources.Resources.Logo_SELRENO
        Me.PcbSELRENOLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PcbSELRENOLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PcbSELRENOLogo.Location = New System.Drawing.Point(111, 19)
        Me.PcbSELRENOLogo.Margin = New System.Windows.Forms.Padding(20)
        Me.PcbSELRENOLogo.Name = "PcbSELRENOLogo"
        Me.PcbSELRENOLogo.Size = New System.Drawing.Size(150, 50)
        Me.PcbSELRENOLogo.TabIndex = 132
        Me.PcbSELRENOLogo.TabStop = False
        '
        'Splash
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(500, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.PcbSELRENOLogo)
        Me.Controls.Add(Me.LblBetaVer)
        Me.Controls.Add(Me.LblProgName)
        Me.Controls.Add(Me.LblProgVer)
        Me.Controls.Add(Me.LblConnectingEquipments)
        Me.Controls.Add(Me.PnlLogo)
        Me.Controls.Add(Me.PgbLoading)
        Me.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Splash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PcbLormeRioLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLogo.ResumeLayout(False)
        CType(Me.PcbSELRENOLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PgbLoading As System.Windows.Forms.ProgressBar
    Friend WithEvents LblBetaVer As System.Windows.Forms.Label
    Protected Friend WithEvents PcbLormeRioLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LblProgName As System.Windows.Forms.Label
    Friend WithEvents LblProgVer As System.Windows.Forms.Label
    Friend WithEvents LblConnectingEquipments As System.Windows.Forms.Label
    Friend WithEvents PnlLogo As System.Windows.Forms.Panel
    Protected Friend WithEvents PcbSELRENOLogo As System.Windows.Forms.PictureBox
End Class
