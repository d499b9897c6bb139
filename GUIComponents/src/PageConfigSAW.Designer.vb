<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PageConfigSAW
    Inherits GUIComponents.PageConfigBase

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
        Me.DgvAvailableSAW = New System.Windows.Forms.DataGridView()
        Me.BscAvailable = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscSawType = New System.Windows.Forms.BindingSource(Me.components)
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.UscSAWGroups = New GUIComponents.SensorGroups()
        Me.OfdAvailableSAW = New System.Windows.Forms.OpenFileDialog()
        Me.LklAddSensors = New System.Windows.Forms.LinkLabel()
        Me.LklDeleteSensor = New System.Windows.Forms.LinkLabel()
        Me.ColIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvAvailableSAW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAvailable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvAvailableSAW
        '
        Me.DgvAvailableSAW.AllowDrop = True
        Me.DgvAvailableSAW.AllowUserToAddRows = False
        Me.DgvAvailableSAW.AllowUserToDeleteRows = False
        Me.DgvAvailableSAW.AllowUserToResizeColumns = False
        Me.DgvAvailableSAW.AllowUserToResizeRows = False
        Me.DgvAvailableSAW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DgvAvailableSAW.AutoGenerateColumns = False
        Me.DgvAvailableSAW.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAvailableSAW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvAvailableSAW.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvAvailableSAW.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvAvailableSAW.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAvailableSAW.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvAvailableSAW.ColumnHeadersHeight = 24
        Me.DgvAvailableSAW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvAvailableSAW.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIcon, Me.ColSN})
        Me.DgvAvailableSAW.DataSource = Me.BscAvailable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAvailableSAW.DefaultCellStyle = DataGridViewCellStyle2
        Me.DgvAvailableSAW.EnableHeadersVisualStyles = False
        Me.DgvAvailableSAW.GridColor = System.Drawing.Color.White
        Me.DgvAvailableSAW.Location = New System.Drawing.Point(0, 62)
        Me.DgvAvailableSAW.Margin = New System.Windows.Forms.Padding(0)
        Me.DgvAvailableSAW.MultiSelect = False
        Me.DgvAvailableSAW.Name = "DgvAvailableSAW"
        Me.DgvAvailableSAW.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvAvailableSAW.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvAvailableSAW.RowHeadersVisible = False
        Me.DgvAvailableSAW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvAvailableSAW.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAvailableSAW.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvAvailableSAW.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvAvailableSAW.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DgvAvailableSAW.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvAvailableSAW.RowTemplate.Height = 32
        Me.DgvAvailableSAW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvAvailableSAW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvAvailableSAW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvAvailableSAW.ShowEditingIcon = False
        Me.DgvAvailableSAW.Size = New System.Drawing.Size(252, 452)
        Me.DgvAvailableSAW.TabIndex = 2
        '
        'BscAvailable
        '
        Me.BscAvailable.DataMember = "SAW_SENSOR"
        Me.BscAvailable.DataSource = Me.DtsGUI
        '
        'BscSawType
        '
        Me.BscSawType.DataMember = "SAW_TYPE"
        Me.BscSawType.DataSource = Me.DtsGUI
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
        Me.BtnCancel.TabIndex = 5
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
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'UscSAWGroups
        '
        Me.UscSAWGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UscSAWGroups.BackColor = System.Drawing.Color.Black
        Me.UscSAWGroups.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UscSAWGroups.ForeColor = System.Drawing.Color.White
        Me.UscSAWGroups.Location = New System.Drawing.Point(254, 0)
        Me.UscSAWGroups.Margin = New System.Windows.Forms.Padding(0)
        Me.UscSAWGroups.Name = "UscSAWGroups"
        Me.UscSAWGroups.Size = New System.Drawing.Size(1026, 514)
        Me.UscSAWGroups.TabIndex = 3
        '
        'OfdAvailableSAW
        '
        Me.OfdAvailableSAW.Filter = "SAW files (*.xml, *.txt)|*.xml;TSA EV01*.txt"
        Me.OfdAvailableSAW.InitialDirectory = "Desktop"
        Me.OfdAvailableSAW.Multiselect = True
        '
        'LklAddSensors
        '
        Me.LklAddSensors.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklAddSensors.AutoSize = True
        Me.LklAddSensors.BackColor = System.Drawing.Color.Transparent
        Me.LklAddSensors.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklAddSensors.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklAddSensors.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklAddSensors.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklAddSensors.Location = New System.Drawing.Point(30, 8)
        Me.LklAddSensors.Margin = New System.Windows.Forms.Padding(0)
        Me.LklAddSensors.Name = "LklAddSensors"
        Me.LklAddSensors.Size = New System.Drawing.Size(91, 17)
        Me.LklAddSensors.TabIndex = 0
        Me.LklAddSensors.TabStop = True
        Me.LklAddSensors.Text = "ADD SENSORS"
        Me.LklAddSensors.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'LklDeleteSensor
        '
        Me.LklDeleteSensor.ActiveLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDeleteSensor.AutoSize = True
        Me.LklDeleteSensor.BackColor = System.Drawing.Color.Transparent
        Me.LklDeleteSensor.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDeleteSensor.Enabled = False
        Me.LklDeleteSensor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LklDeleteSensor.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LklDeleteSensor.LinkColor = System.Drawing.SystemColors.Highlight
        Me.LklDeleteSensor.Location = New System.Drawing.Point(30, 34)
        Me.LklDeleteSensor.Margin = New System.Windows.Forms.Padding(0)
        Me.LklDeleteSensor.Name = "LklDeleteSensor"
        Me.LklDeleteSensor.Size = New System.Drawing.Size(95, 17)
        Me.LklDeleteSensor.TabIndex = 1
        Me.LklDeleteSensor.TabStop = True
        Me.LklDeleteSensor.Text = "DELETE SENSOR"
        Me.LklDeleteSensor.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'ColIcon
        '
        Me.ColIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColIcon.Frozen = True
        Me.ColIcon.HeaderText = ""
        Me.ColIcon.Image = My.Resources.TSA_EV
        Me.ColIcon.MinimumWidth = 32
        Me.ColIcon.Name = "ColIcon"
        Me.ColIcon.ReadOnly = True
        Me.ColIcon.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColIcon.Width = 32
        '
        'ColSN
        '
        Me.ColSN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSN.DataPropertyName = "SerialNumber"
        Me.ColSN.Frozen = True
        Me.ColSN.HeaderText = "Serial number"
        Me.ColSN.MaxInputLength = 1000
        Me.ColSN.MinimumWidth = 200
        Me.ColSN.Name = "ColSN"
        Me.ColSN.ReadOnly = True
        Me.ColSN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSN.ToolTipText = "SAW sensor serial number"
        Me.ColSN.Width = 200
        '
        'PageConfigSAW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.LklDeleteSensor)
        Me.Controls.Add(Me.LklAddSensors)
        Me.Controls.Add(Me.DgvAvailableSAW)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.UscSAWGroups)
        Me.Name = "PageConfigSAW"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvAvailableSAW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAvailable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BscAvailable.Sort = "ProductID asc"
        CType(Me.BscSawType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents DgvAvailableSAW As DataGridView
    Protected Friend WithEvents BtnCancel As Button
    Protected Friend WithEvents BtnSave As Button
    Protected Friend WithEvents UscSAWGroups As SensorGroups
    Protected Friend WithEvents OfdAvailableSAW As OpenFileDialog
    Protected Friend WithEvents BscAvailable As BindingSource
    Protected Friend WithEvents BscSawType As BindingSource
    Friend WithEvents LklAddSensors As LinkLabel
    Friend WithEvents LklDeleteSensor As LinkLabel
    Friend WithEvents ColIcon As DataGridViewImageColumn
    Friend WithEvents ColSN As DataGridViewTextBoxColumn
End Class
