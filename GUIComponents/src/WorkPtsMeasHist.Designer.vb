<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkPtsMeasHist
    Inherits GUIComponents.SAWViewer

    'Component overrides dispose to clean up component list.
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

    Protected Friend WithEvents BscDiags As System.Windows.Forms.BindingSource

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.BscDiags = New System.Windows.Forms.BindingSource(Me.components)
        Me.DgvDiags = New System.Windows.Forms.DataGridView()
        Me.ColDateArrival = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColResult = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColMeasure = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColLocalTemp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn0PhaseSelected = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn0NbPhasesDetected = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn0FrequencyStDev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn0MMFRMean = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn0PowerTx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn1FrequencyStDev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn1MMFRMean = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColRsn1PowerTx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscDiags, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvDiags, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BscDiags
        '
        Me.BscDiags.DataMember = "SAW_DIAGNOSTIC"
        Me.BscDiags.DataSource = Me.DtsGUI
        Me.BscDiags.Filter = "PubID=-1"
        '
        'DgvDiags
        '
        Me.DgvDiags.AllowUserToAddRows = False
        Me.DgvDiags.AllowUserToDeleteRows = False
        Me.DgvDiags.AllowUserToResizeColumns = False
        Me.DgvDiags.AllowUserToResizeRows = False
        Me.DgvDiags.AutoGenerateColumns = False
        Me.DgvDiags.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvDiags.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DgvDiags.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DgvDiags.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDiags.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvDiags.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DgvDiags.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColDateArrival, Me.ColResult, Me.ColMeasure, Me.ColLocalTemp, Me.ColRsn0PhaseSelected, Me.ColRsn0NbPhasesDetected, Me.ColRsn0FrequencyStDev, Me.ColRsn0MMFRMean, Me.ColRsn0PowerTx, Me.ColRsn1FrequencyStDev, Me.ColRsn1MMFRMean, Me.ColRsn1PowerTx})
        Me.DgvDiags.DataSource = Me.BscDiags
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDiags.DefaultCellStyle = DataGridViewCellStyle3
        Me.DgvDiags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvDiags.EnableHeadersVisualStyles = False
        Me.DgvDiags.GridColor = System.Drawing.Color.White
        Me.DgvDiags.Location = New System.Drawing.Point(0, 0)
        Me.DgvDiags.Margin = New System.Windows.Forms.Padding(0)
        Me.DgvDiags.MultiSelect = False
        Me.DgvDiags.Name = "DgvDiags"
        Me.DgvDiags.ReadOnly = True
        Me.DgvDiags.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvDiags.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvDiags.RowHeadersVisible = False
        Me.DgvDiags.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvDiags.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvDiags.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvDiags.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DgvDiags.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DgvDiags.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.DgvDiags.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DgvDiags.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvDiags.Size = New System.Drawing.Size(1280, 64)
        Me.DgvDiags.TabIndex = 0
        '
        'ColDateArrival
        '
        Me.ColDateArrival.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColDateArrival.DataPropertyName = "DateArrival"
        DataGridViewCellStyle6.Format = "G"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.ColDateArrival.DefaultCellStyle = DataGridViewCellStyle6
        Me.ColDateArrival.HeaderText = "Event"
        Me.ColDateArrival.Name = "ColDateArrival"
        Me.ColDateArrival.ReadOnly = True
        Me.ColDateArrival.ToolTipText = "Date of event"
        Me.ColDateArrival.Width = 65
        '
        'ColResult
        '
        Me.ColResult.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColResult.DataPropertyName = "ResultName"
        Me.ColResult.HeaderText = "Result"
        Me.ColResult.Name = "ColResult"
        Me.ColResult.ReadOnly = True
        Me.ColResult.ToolTipText = "Result of measurement"
        Me.ColResult.Width = 66
        '
        'ColMeasure
        '
        Me.ColMeasure.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColMeasure.DataPropertyName = "Measure"
        DataGridViewCellStyle7.Format = "##0°C"
        DataGridViewCellStyle7.NullValue = "---"
        Me.ColMeasure.DefaultCellStyle = DataGridViewCellStyle7
        Me.ColMeasure.HeaderText = "Measurement"
        Me.ColMeasure.Name = "ColMeasure"
        Me.ColMeasure.ReadOnly = True
        Me.ColMeasure.ToolTipText = "Estimated temperature (°C)"
        Me.ColMeasure.Width = 113
        '
        'ColLocalTemp
        '
        Me.ColLocalTemp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColLocalTemp.DataPropertyName = "LocalTemp"
        DataGridViewCellStyle8.Format = "##0°C"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.ColLocalTemp.DefaultCellStyle = DataGridViewCellStyle8
        Me.ColLocalTemp.HeaderText = "Local temp."
        Me.ColLocalTemp.Name = "ColLocalTemp"
        Me.ColLocalTemp.ReadOnly = True
        Me.ColLocalTemp.ToolTipText = "Local temperature (°C)"
        Me.ColLocalTemp.Width = 102
        '
        'ColRsn0PhaseSelected
        '
        Me.ColRsn0PhaseSelected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn0PhaseSelected.DataPropertyName = "Rsn0PhaseSelected"
        DataGridViewCellStyle9.Format = "##0°"
        Me.ColRsn0PhaseSelected.DefaultCellStyle = DataGridViewCellStyle9
        Me.ColRsn0PhaseSelected.HeaderText = "Working point"
        Me.ColRsn0PhaseSelected.Name = "ColRsn0PhaseSelected"
        Me.ColRsn0PhaseSelected.ReadOnly = True
        Me.ColRsn0PhaseSelected.ToolTipText = "Recommended working point"
        Me.ColRsn0PhaseSelected.Width = 114
        '
        'ColRsn0NbPhasesDetected
        '
        Me.ColRsn0NbPhasesDetected.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn0NbPhasesDetected.DataPropertyName = "Rsn0NbPhasesDetected"
        Me.ColRsn0NbPhasesDetected.HeaderText = "Nb. work. pt."
        Me.ColRsn0NbPhasesDetected.Name = "ColRsn0NbPhasesDetected"
        Me.ColRsn0NbPhasesDetected.ReadOnly = True
        Me.ColRsn0NbPhasesDetected.ToolTipText = "Number of working points computed"
        Me.ColRsn0NbPhasesDetected.Width = 104
        '
        'ColRsn0FrequencyStDev
        '
        Me.ColRsn0FrequencyStDev.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn0FrequencyStDev.DataPropertyName = "Rsn0FrequencyStDev"
        DataGridViewCellStyle10.Format = "### ### ##0 Hz"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.ColRsn0FrequencyStDev.DefaultCellStyle = DataGridViewCellStyle10
        Me.ColRsn0FrequencyStDev.HeaderText = "Freq. std. dev. res. 1"
        Me.ColRsn0FrequencyStDev.Name = "ColRsn0FrequencyStDev"
        Me.ColRsn0FrequencyStDev.ReadOnly = True
        Me.ColRsn0FrequencyStDev.ToolTipText = "Standard deviation of frequency on resonator 1 (Hz)"
        Me.ColRsn0FrequencyStDev.Width = 147
        '
        'ColRsn0MMFRMean
        '
        Me.ColRsn0MMFRMean.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn0MMFRMean.DataPropertyName = "Rsn0MMFRMean"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.ColRsn0MMFRMean.DefaultCellStyle = DataGridViewCellStyle11
        Me.ColRsn0MMFRMean.HeaderText = "Quality res. 1"
        Me.ColRsn0MMFRMean.Name = "ColRsn0MMFRMean"
        Me.ColRsn0MMFRMean.ReadOnly = True
        Me.ColRsn0MMFRMean.ToolTipText = "Quality on resonator 1"
        Me.ColRsn0MMFRMean.Width = 106
        '
        'ColRsn0PowerTx
        '
        Me.ColRsn0PowerTx.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn0PowerTx.DataPropertyName = "Rsn0PowerTx"
        DataGridViewCellStyle12.Format = "##0 dB"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.ColRsn0PowerTx.DefaultCellStyle = DataGridViewCellStyle12
        Me.ColRsn0PowerTx.HeaderText = "Power res. 1"
        Me.ColRsn0PowerTx.Name = "ColRsn0PowerTx"
        Me.ColRsn0PowerTx.ReadOnly = True
        Me.ColRsn0PowerTx.ToolTipText = "Transmission power on resonator 1 (dB)"
        Me.ColRsn0PowerTx.Width = 101
        '
        'ColRsn1FrequencyStDev
        '
        Me.ColRsn1FrequencyStDev.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn1FrequencyStDev.DataPropertyName = "Rsn1FrequencyStDev"
        DataGridViewCellStyle1.Format = "### ### ##0 Hz"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.ColRsn1FrequencyStDev.DefaultCellStyle = DataGridViewCellStyle1
        Me.ColRsn1FrequencyStDev.HeaderText = "Freq. std. dev. res. 2"
        Me.ColRsn1FrequencyStDev.Name = "ColRsn1FrequencyStDev"
        Me.ColRsn1FrequencyStDev.ReadOnly = True
        Me.ColRsn1FrequencyStDev.ToolTipText = "Standard deviation of frequency on resonator 2 (Hz)"
        Me.ColRsn1FrequencyStDev.Width = 147
        '
        'ColRsn1MMFRMean
        '
        Me.ColRsn1MMFRMean.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn1MMFRMean.DataPropertyName = "Rsn1MMFRMean"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.ColRsn1MMFRMean.DefaultCellStyle = DataGridViewCellStyle13
        Me.ColRsn1MMFRMean.HeaderText = "Quality res. 2"
        Me.ColRsn1MMFRMean.Name = "ColRsn1MMFRMean"
        Me.ColRsn1MMFRMean.ReadOnly = True
        Me.ColRsn1MMFRMean.ToolTipText = "Quality on resonator 2"
        Me.ColRsn1MMFRMean.Width = 106
        '
        'ColRsn1PowerTx
        '
        Me.ColRsn1PowerTx.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.ColRsn1PowerTx.DataPropertyName = "Rsn1PowerTx"
        DataGridViewCellStyle14.Format = "##0 dB"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.ColRsn1PowerTx.DefaultCellStyle = DataGridViewCellStyle14
        Me.ColRsn1PowerTx.HeaderText = "Power res. 2"
        Me.ColRsn1PowerTx.Name = "ColRsn1PowerTx"
        Me.ColRsn1PowerTx.ReadOnly = True
        Me.ColRsn1PowerTx.ToolTipText = "Transmission power on resonator 2 (dB)"
        Me.ColRsn1PowerTx.Width = 101
        '
        'WorkPtsMeasHist
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.Controls.Add(Me.DgvDiags)
        Me.DoubleBuffered = True
        Me.Name = "WorkPtsMeasHist"
        Me.Size = New System.Drawing.Size(1280, 64)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscDiags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BscDiags.Sort = "PubID desc"
        CType(Me.DgvDiags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents DgvDiags As Windows.Forms.DataGridView
    Friend WithEvents ColDateArrival As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColResult As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColMeasure As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColLocalTemp As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn0PhaseSelected As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn0NbPhasesDetected As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn0FrequencyStDev As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn0MMFRMean As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn0PowerTx As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn1FrequencyStDev As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn1MMFRMean As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColRsn1PowerTx As Windows.Forms.DataGridViewTextBoxColumn
End Class
