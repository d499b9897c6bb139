<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTRDisc
    Inherits GUIComponents.BasePageForHTR

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DgvTransceivers = New System.Windows.Forms.DataGridView()
        Me.ColIconHTR = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColProd = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.BscHtrType = New System.Windows.Forms.BindingSource(Me.components)
        Me.ColSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAdd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLink = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BscHTR = New System.Windows.Forms.BindingSource(Me.components)
        Me.AdpHtrType = New DB_GUI_SWG.DS_GUI_SWGTableAdapters.HTR_TYPETableAdapter()
        Me.LblTrans = New System.Windows.Forms.Label()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvTransceivers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscHtrType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscHTR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvTransceivers
        '
        Me.DgvTransceivers.AllowUserToAddRows = False
        Me.DgvTransceivers.AllowUserToDeleteRows = False
        Me.DgvTransceivers.AllowUserToResizeColumns = False
        Me.DgvTransceivers.AllowUserToResizeRows = False
        Me.DgvTransceivers.AutoGenerateColumns = False
        Me.DgvTransceivers.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvTransceivers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvTransceivers.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvTransceivers.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DgvTransceivers.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvTransceivers.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvTransceivers.ColumnHeadersHeight = 24
        Me.DgvTransceivers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvTransceivers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColIconHTR, Me.ColProd, Me.ColSN, Me.ColFW, Me.ColName, Me.ColAdd, Me.ColLink, Me.ColMode})
        Me.DgvTransceivers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DgvTransceivers.DataSource = Me.BscHTR
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvTransceivers.DefaultCellStyle = DataGridViewCellStyle10
        Me.DgvTransceivers.EnableHeadersVisualStyles = False
        Me.DgvTransceivers.GridColor = System.Drawing.Color.White
        Me.DgvTransceivers.Location = New System.Drawing.Point(30, 80)
        Me.DgvTransceivers.Margin = New System.Windows.Forms.Padding(30, 0, 30, 30)
        Me.DgvTransceivers.MultiSelect = False
        Me.DgvTransceivers.Name = "DgvTransceivers"
        Me.DgvTransceivers.ReadOnly = True
        Me.DgvTransceivers.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvTransceivers.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DgvTransceivers.RowHeadersVisible = False
        Me.DgvTransceivers.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DgvTransceivers.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvTransceivers.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvTransceivers.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DgvTransceivers.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvTransceivers.RowTemplate.Height = 56
        Me.DgvTransceivers.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvTransceivers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DgvTransceivers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvTransceivers.ShowEditingIcon = False
        Me.DgvTransceivers.Size = New System.Drawing.Size(1220, 471)
        Me.DgvTransceivers.TabIndex = 0
        '
        'ColIconHTR
        '
        Me.ColIconHTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ColIconHTR.DefaultCellStyle = DataGridViewCellStyle2
        Me.ColIconHTR.Description = "Icon"
        Me.ColIconHTR.HeaderText = ""
        Me.ColIconHTR.Image = Global.GUIComponents.My.Resources.Resources.Transceiver32
        Me.ColIconHTR.MinimumWidth = 32
        Me.ColIconHTR.Name = "ColIconHTR"
        Me.ColIconHTR.ReadOnly = True
        Me.ColIconHTR.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColIconHTR.Width = 32
        '
        'ColProd
        '
        Me.ColProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColProd.DataPropertyName = "BoardID"
        Me.ColProd.DataSource = Me.BscHtrType
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ColProd.DefaultCellStyle = DataGridViewCellStyle3
        Me.ColProd.DisplayMember = "ProductString"
        Me.ColProd.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.ColProd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColProd.HeaderText = "Product"
        Me.ColProd.MinimumWidth = 200
        Me.ColProd.Name = "ColProd"
        Me.ColProd.ReadOnly = True
        Me.ColProd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColProd.ToolTipText = "Product reference"
        Me.ColProd.ValueMember = "BoardID"
        Me.ColProd.Width = 200
        '
        'BscHtrType
        '
        Me.BscHtrType.DataMember = "HTR_TYPE"
        Me.BscHtrType.DataSource = Me.DtsGUI
        '
        'ColSN
        '
        Me.ColSN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColSN.DataPropertyName = "SNConcat"
        Me.ColSN.HeaderText = "Serial numbers"
        Me.ColSN.MinimumWidth = 192
        Me.ColSN.Name = "ColSN"
        Me.ColSN.ReadOnly = True
        Me.ColSN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColSN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColSN.ToolTipText = "Main board and PDD board serial numbers"
        Me.ColSN.Width = 192
        '
        'ColFW
        '
        Me.ColFW.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColFW.DataPropertyName = "FWConcat"
        Me.ColFW.HeaderText = "Firmwares"
        Me.ColFW.MinimumWidth = 128
        Me.ColFW.Name = "ColFW"
        Me.ColFW.ReadOnly = True
        Me.ColFW.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColFW.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColFW.ToolTipText = "Main board and PDD board firmware revisions"
        Me.ColFW.Width = 128
        '
        'ColName
        '
        Me.ColName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColName.DataPropertyName = "TransceiverName"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColName.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColName.HeaderText = "Name"
        Me.ColName.MinimumWidth = 192
        Me.ColName.Name = "ColName"
        Me.ColName.ReadOnly = True
        Me.ColName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColName.ToolTipText = "Reader name"
        Me.ColName.Width = 192
        '
        'ColAdd
        '
        Me.ColAdd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColAdd.DataPropertyName = "AddressConcat"
        Me.ColAdd.HeaderText = "Addresses"
        Me.ColAdd.MinimumWidth = 128
        Me.ColAdd.Name = "ColAdd"
        Me.ColAdd.ReadOnly = True
        Me.ColAdd.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColAdd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColAdd.ToolTipText = "IP and Modbus addresses"
        Me.ColAdd.Width = 128
        '
        'ColLink
        '
        Me.ColLink.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColLink.DataPropertyName = "HTRAvailable"
        Me.ColLink.HeaderText = "Link"
        Me.ColLink.MinimumWidth = 128
        Me.ColLink.Name = "ColLink"
        Me.ColLink.ReadOnly = True
        Me.ColLink.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColLink.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColLink.ToolTipText = "Indicates if reader is ready to connect to it"
        Me.ColLink.Width = 128
        '
        'ColMode
        '
        Me.ColMode.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColMode.DataPropertyName = "HTRMode"
        Me.ColMode.HeaderText = "Mode"
        Me.ColMode.MinimumWidth = 292
        Me.ColMode.Name = "ColMode"
        Me.ColMode.ReadOnly = True
        Me.ColMode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ColMode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColMode.ToolTipText = "Reader mode"
        Me.ColMode.Width = 292
        '
        'BscHTR
        '
        Me.BscHTR.DataMember = "HTR"
        Me.BscHTR.DataSource = Me.DtsGUI
        '
        'AdpHtrType
        '
        Me.AdpHtrType.ClearBeforeFill = True
        '
        'LblTrans
        '
        Me.LblTrans.AutoSize = True
        Me.LblTrans.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblTrans.Location = New System.Drawing.Point(30, 30)
        Me.LblTrans.Margin = New System.Windows.Forms.Padding(30)
        Me.LblTrans.Name = "LblTrans"
        Me.LblTrans.Size = New System.Drawing.Size(74, 19)
        Me.LblTrans.TabIndex = 1
        Me.LblTrans.Text = "READERS"
        '
        'HTRDisc
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.LblTrans)
        Me.Controls.Add(Me.DgvTransceivers)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "HTRDisc"
        Me.Size = New System.Drawing.Size(1280, 580)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvTransceivers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscHtrType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscHTR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected Friend WithEvents DgvTransceivers As DataGridView '       Datagridview containing the reader.
    Protected Friend WithEvents BscHtrType As BindingSource '           Binding source used to fill the product column combo box.
    Protected Friend WithEvents BscHTR As BindingSource '               Binding source used to fill the datagrid.
    Protected Friend WithEvents AdpHtrType As DB_GUI_SWG.DS_GUI_SWGTableAdapters.HTR_TYPETableAdapter
    Friend WithEvents LblTrans As Label
    Friend WithEvents InstallCommissionedDataGridViewCheckBoxColumn As DataGridViewCheckBoxColumn
    Friend WithEvents ColIconHTR As DataGridViewImageColumn
    Friend WithEvents ColProd As DataGridViewComboBoxColumn
    Friend WithEvents ColSN As DataGridViewTextBoxColumn
    Friend WithEvents ColFW As DataGridViewTextBoxColumn
    Friend WithEvents ColName As DataGridViewTextBoxColumn
    Friend WithEvents ColAdd As DataGridViewTextBoxColumn
    Friend WithEvents ColLink As DataGridViewTextBoxColumn
    Friend WithEvents ColMode As DataGridViewTextBoxColumn
End Class
