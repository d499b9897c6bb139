Imports Core
Imports GUIController

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkPtsCharts
    Inherits SAWViewer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series15 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series16 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TlpSpectrums = New System.Windows.Forms.TableLayoutPanel()
        Me.TlpColorPerPhase = New System.Windows.Forms.TableLayoutPanel()
        Me.LblColorPhase8 = New GUIComponents.WorkPtLeg()
        Me.BscDiag = New System.Windows.Forms.BindingSource(Me.components)
        Me.LblColorPhase1 = New GUIComponents.WorkPtLeg()
        Me.LblColorPhase7 = New GUIComponents.WorkPtLeg()
        Me.LblColorPhase2 = New GUIComponents.WorkPtLeg()
        Me.LblColorPhase6 = New GUIComponents.WorkPtLeg()
        Me.LblColorPhase3 = New GUIComponents.WorkPtLeg()
        Me.LblColorPhase5 = New GUIComponents.WorkPtLeg()
        Me.LblColorPhase4 = New GUIComponents.WorkPtLeg()
        Me.PnlRsn2 = New System.Windows.Forms.Panel()
        Me.LblCurPowTxRes2 = New System.Windows.Forms.Label()
        Me.LblPowerTxRsn2 = New System.Windows.Forms.Label()
        Me.LblCurMMFRRes2 = New System.Windows.Forms.Label()
        Me.LblMMFRRsn2 = New System.Windows.Forms.Label()
        Me.LblRes2 = New System.Windows.Forms.Label()
        Me.LblCurFreqRes2 = New System.Windows.Forms.Label()
        Me.LblFreqRsn2 = New System.Windows.Forms.Label()
        Me.PnlRsn1 = New System.Windows.Forms.Panel()
        Me.LblCurPowTxRes1 = New System.Windows.Forms.Label()
        Me.LblPowerTxRsn1 = New System.Windows.Forms.Label()
        Me.LblCurMMFRRes1 = New System.Windows.Forms.Label()
        Me.LblMMFRRsn1 = New System.Windows.Forms.Label()
        Me.LblRes1 = New System.Windows.Forms.Label()
        Me.LblCurFreqRes1 = New System.Windows.Forms.Label()
        Me.LblFreqRsn1 = New System.Windows.Forms.Label()
        Me.ChtSAWSpectrumRsn1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.BscCharts = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChtSAWSpectrumRsn2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.ChkOnlyValid = New System.Windows.Forms.CheckBox()
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpSpectrums.SuspendLayout()
        Me.TlpColorPerPhase.SuspendLayout()
        CType(Me.BscDiag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlRsn2.SuspendLayout()
        Me.PnlRsn1.SuspendLayout()
        CType(Me.ChtSAWSpectrumRsn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtSAWSpectrumRsn2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlpSpectrums
        '
        Me.TlpSpectrums.ColumnCount = 2
        Me.TlpSpectrums.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpSpectrums.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 128.0!))
        Me.TlpSpectrums.Controls.Add(Me.TlpColorPerPhase, 0, 2)
        Me.TlpSpectrums.Controls.Add(Me.PnlRsn2, 1, 1)
        Me.TlpSpectrums.Controls.Add(Me.PnlRsn1, 1, 0)
        Me.TlpSpectrums.Controls.Add(Me.ChtSAWSpectrumRsn1, 0, 0)
        Me.TlpSpectrums.Controls.Add(Me.ChtSAWSpectrumRsn2, 0, 1)
        Me.TlpSpectrums.Controls.Add(Me.ChkOnlyValid, 1, 2)
        Me.TlpSpectrums.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpSpectrums.Location = New System.Drawing.Point(0, 0)
        Me.TlpSpectrums.Margin = New System.Windows.Forms.Padding(0)
        Me.TlpSpectrums.Name = "TlpSpectrums"
        Me.TlpSpectrums.RowCount = 3
        Me.TlpSpectrums.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpSpectrums.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpSpectrums.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpSpectrums.Size = New System.Drawing.Size(1024, 512)
        Me.TlpSpectrums.TabIndex = 147
        '
        'TlpColorPerPhase
        '
        Me.TlpColorPerPhase.ColumnCount = 8
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase8, 7, 0)
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase1, 0, 0)
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase7, 6, 0)
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase2, 1, 0)
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase6, 5, 0)
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase3, 2, 0)
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase5, 4, 0)
        Me.TlpColorPerPhase.Controls.Add(Me.LblColorPhase4, 3, 0)
        Me.TlpColorPerPhase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpColorPerPhase.Location = New System.Drawing.Point(0, 492)
        Me.TlpColorPerPhase.Margin = New System.Windows.Forms.Padding(0)
        Me.TlpColorPerPhase.Name = "TlpColorPerPhase"
        Me.TlpColorPerPhase.RowCount = 1
        Me.TlpColorPerPhase.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpColorPerPhase.Size = New System.Drawing.Size(896, 20)
        Me.TlpColorPerPhase.TabIndex = 147
        '
        'LblColorPhase8
        '
        Me.LblColorPhase8.AutoSize = True
        Me.LblColorPhase8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblColorPhase8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase8.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh8", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase8.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase8.Location = New System.Drawing.Point(787, 0)
        Me.LblColorPhase8.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase8.Name = "LblColorPhase8"
        Me.LblColorPhase8.PhaseName = "H"
        Me.LblColorPhase8.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase8.TabIndex = 155
        Me.LblColorPhase8.Temp = ""
        Me.LblColorPhase8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BscDiag
        '
        Me.BscDiag.DataMember = "SAW_DIAGNOSTIC"
        Me.BscDiag.DataSource = Me.DtsGUI
        Me.BscDiag.Filter = "PubID =-1"
        '
        'LblColorPhase1
        '
        Me.LblColorPhase1.AutoSize = True
        Me.LblColorPhase1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblColorPhase1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase1.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase1.Location = New System.Drawing.Point(3, 0)
        Me.LblColorPhase1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase1.Name = "LblColorPhase1"
        Me.LblColorPhase1.PhaseName = "A"
        Me.LblColorPhase1.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase1.TabIndex = 148
        Me.LblColorPhase1.Temp = ""
        Me.LblColorPhase1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColorPhase7
        '
        Me.LblColorPhase7.AutoSize = True
        Me.LblColorPhase7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblColorPhase7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase7.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh7", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase7.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase7.Location = New System.Drawing.Point(675, 0)
        Me.LblColorPhase7.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase7.Name = "LblColorPhase7"
        Me.LblColorPhase7.PhaseName = "G"
        Me.LblColorPhase7.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase7.TabIndex = 154
        Me.LblColorPhase7.Temp = ""
        Me.LblColorPhase7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColorPhase2
        '
        Me.LblColorPhase2.AutoSize = True
        Me.LblColorPhase2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblColorPhase2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase2.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh2", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase2.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase2.Location = New System.Drawing.Point(115, 0)
        Me.LblColorPhase2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase2.Name = "LblColorPhase2"
        Me.LblColorPhase2.PhaseName = "B"
        Me.LblColorPhase2.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase2.TabIndex = 149
        Me.LblColorPhase2.Temp = ""
        Me.LblColorPhase2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColorPhase6
        '
        Me.LblColorPhase6.AutoSize = True
        Me.LblColorPhase6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblColorPhase6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase6.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh6", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase6.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase6.Location = New System.Drawing.Point(563, 0)
        Me.LblColorPhase6.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase6.Name = "LblColorPhase6"
        Me.LblColorPhase6.PhaseName = "F"
        Me.LblColorPhase6.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase6.TabIndex = 153
        Me.LblColorPhase6.Temp = ""
        Me.LblColorPhase6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColorPhase3
        '
        Me.LblColorPhase3.AutoSize = True
        Me.LblColorPhase3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LblColorPhase3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase3.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh3", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase3.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase3.Location = New System.Drawing.Point(227, 0)
        Me.LblColorPhase3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase3.Name = "LblColorPhase3"
        Me.LblColorPhase3.PhaseName = "C"
        Me.LblColorPhase3.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase3.TabIndex = 150
        Me.LblColorPhase3.Temp = ""
        Me.LblColorPhase3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColorPhase5
        '
        Me.LblColorPhase5.AutoSize = True
        Me.LblColorPhase5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblColorPhase5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase5.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh5", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase5.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase5.Location = New System.Drawing.Point(451, 0)
        Me.LblColorPhase5.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase5.Name = "LblColorPhase5"
        Me.LblColorPhase5.PhaseName = "E"
        Me.LblColorPhase5.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase5.TabIndex = 152
        Me.LblColorPhase5.Temp = ""
        Me.LblColorPhase5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColorPhase4
        '
        Me.LblColorPhase4.AutoSize = True
        Me.LblColorPhase4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblColorPhase4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorPhase4.DataBindings.Add(New System.Windows.Forms.Binding("Temp", Me.BscDiag, "TempPh4", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged, "---", "##0.0°C"))
        Me.LblColorPhase4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorPhase4.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblColorPhase4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorPhase4.Location = New System.Drawing.Point(339, 0)
        Me.LblColorPhase4.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.LblColorPhase4.Name = "LblColorPhase4"
        Me.LblColorPhase4.PhaseName = "D"
        Me.LblColorPhase4.Size = New System.Drawing.Size(106, 20)
        Me.LblColorPhase4.TabIndex = 151
        Me.LblColorPhase4.Temp = ""
        Me.LblColorPhase4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlRsn2
        '
        Me.PnlRsn2.Controls.Add(Me.LblCurPowTxRes2)
        Me.PnlRsn2.Controls.Add(Me.LblPowerTxRsn2)
        Me.PnlRsn2.Controls.Add(Me.LblCurMMFRRes2)
        Me.PnlRsn2.Controls.Add(Me.LblMMFRRsn2)
        Me.PnlRsn2.Controls.Add(Me.LblRes2)
        Me.PnlRsn2.Controls.Add(Me.LblCurFreqRes2)
        Me.PnlRsn2.Controls.Add(Me.LblFreqRsn2)
        Me.PnlRsn2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlRsn2.Location = New System.Drawing.Point(899, 249)
        Me.PnlRsn2.Name = "PnlRsn2"
        Me.PnlRsn2.Size = New System.Drawing.Size(122, 240)
        Me.PnlRsn2.TabIndex = 149
        '
        'LblCurPowTxRes2
        '
        Me.LblCurPowTxRes2.AutoSize = True
        Me.LblCurPowTxRes2.BackColor = System.Drawing.Color.Transparent
        Me.LblCurPowTxRes2.Location = New System.Drawing.Point(0, 135)
        Me.LblCurPowTxRes2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCurPowTxRes2.Name = "LblCurPowTxRes2"
        Me.LblCurPowTxRes2.Size = New System.Drawing.Size(59, 17)
        Me.LblCurPowTxRes2.TabIndex = 16
        Me.LblCurPowTxRes2.Text = "Power Tx"
        '
        'LblPowerTxRsn2
        '
        Me.LblPowerTxRsn2.AutoSize = True
        Me.LblPowerTxRsn2.BackColor = System.Drawing.Color.Transparent
        Me.LblPowerTxRsn2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscDiag, "Rsn1PowerTx", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, "---", "##0 dBm"))
        Me.LblPowerTxRsn2.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPowerTxRsn2.Location = New System.Drawing.Point(0, 155)
        Me.LblPowerTxRsn2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPowerTxRsn2.Name = "LblPowerTxRsn2"
        Me.LblPowerTxRsn2.Size = New System.Drawing.Size(31, 24)
        Me.LblPowerTxRsn2.TabIndex = 15
        Me.LblPowerTxRsn2.Text = "---"
        '
        'LblCurMMFRRes2
        '
        Me.LblCurMMFRRes2.AutoSize = True
        Me.LblCurMMFRRes2.BackColor = System.Drawing.Color.Transparent
        Me.LblCurMMFRRes2.Location = New System.Drawing.Point(0, 35)
        Me.LblCurMMFRRes2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCurMMFRRes2.Name = "LblCurMMFRRes2"
        Me.LblCurMMFRRes2.Size = New System.Drawing.Size(50, 17)
        Me.LblCurMMFRRes2.TabIndex = 14
        Me.LblCurMMFRRes2.Text = "Quality"
        '
        'LblMMFRRsn2
        '
        Me.LblMMFRRsn2.AutoSize = True
        Me.LblMMFRRsn2.BackColor = System.Drawing.Color.Transparent
        Me.LblMMFRRsn2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscDiag, "Rsn1MMFRMean", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, "---", "N0"))
        Me.LblMMFRRsn2.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMMFRRsn2.Location = New System.Drawing.Point(0, 55)
        Me.LblMMFRRsn2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblMMFRRsn2.Name = "LblMMFRRsn2"
        Me.LblMMFRRsn2.Size = New System.Drawing.Size(31, 24)
        Me.LblMMFRRsn2.TabIndex = 13
        Me.LblMMFRRsn2.Text = "---"
        '
        'LblRes2
        '
        Me.LblRes2.AutoSize = True
        Me.LblRes2.BackColor = System.Drawing.Color.Transparent
        Me.LblRes2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRes2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.LblRes2.Location = New System.Drawing.Point(0, 10)
        Me.LblRes2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRes2.Name = "LblRes2"
        Me.LblRes2.Size = New System.Drawing.Size(113, 19)
        Me.LblRes2.TabIndex = 10
        Me.LblRes2.Text = "RESONATOR 2"
        '
        'LblCurFreqRes2
        '
        Me.LblCurFreqRes2.AutoSize = True
        Me.LblCurFreqRes2.BackColor = System.Drawing.Color.Transparent
        Me.LblCurFreqRes2.Location = New System.Drawing.Point(0, 85)
        Me.LblCurFreqRes2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCurFreqRes2.Name = "LblCurFreqRes2"
        Me.LblCurFreqRes2.Size = New System.Drawing.Size(122, 17)
        Me.LblCurFreqRes2.TabIndex = 12
        Me.LblCurFreqRes2.Text = "Freq. std. deviation"
        '
        'LblFreqRsn2
        '
        Me.LblFreqRsn2.AutoSize = True
        Me.LblFreqRsn2.BackColor = System.Drawing.Color.Transparent
        Me.LblFreqRsn2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscDiag, "Rsn1FrequencyStDev", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, "---", "########0 Hz"))
        Me.LblFreqRsn2.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFreqRsn2.Location = New System.Drawing.Point(0, 105)
        Me.LblFreqRsn2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblFreqRsn2.Name = "LblFreqRsn2"
        Me.LblFreqRsn2.Size = New System.Drawing.Size(31, 24)
        Me.LblFreqRsn2.TabIndex = 11
        Me.LblFreqRsn2.Text = "---"
        '
        'PnlRsn1
        '
        Me.PnlRsn1.Controls.Add(Me.LblCurPowTxRes1)
        Me.PnlRsn1.Controls.Add(Me.LblPowerTxRsn1)
        Me.PnlRsn1.Controls.Add(Me.LblCurMMFRRes1)
        Me.PnlRsn1.Controls.Add(Me.LblMMFRRsn1)
        Me.PnlRsn1.Controls.Add(Me.LblRes1)
        Me.PnlRsn1.Controls.Add(Me.LblCurFreqRes1)
        Me.PnlRsn1.Controls.Add(Me.LblFreqRsn1)
        Me.PnlRsn1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlRsn1.Location = New System.Drawing.Point(899, 3)
        Me.PnlRsn1.Name = "PnlRsn1"
        Me.PnlRsn1.Size = New System.Drawing.Size(122, 240)
        Me.PnlRsn1.TabIndex = 148
        '
        'LblCurPowTxRes1
        '
        Me.LblCurPowTxRes1.AutoSize = True
        Me.LblCurPowTxRes1.BackColor = System.Drawing.Color.Transparent
        Me.LblCurPowTxRes1.Location = New System.Drawing.Point(0, 135)
        Me.LblCurPowTxRes1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCurPowTxRes1.Name = "LblCurPowTxRes1"
        Me.LblCurPowTxRes1.Size = New System.Drawing.Size(59, 17)
        Me.LblCurPowTxRes1.TabIndex = 11
        Me.LblCurPowTxRes1.Text = "Power Tx"
        '
        'LblPowerTxRsn1
        '
        Me.LblPowerTxRsn1.AutoSize = True
        Me.LblPowerTxRsn1.BackColor = System.Drawing.Color.Transparent
        Me.LblPowerTxRsn1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscDiag, "Rsn0PowerTx", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, "---", "##0 dBm"))
        Me.LblPowerTxRsn1.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPowerTxRsn1.Location = New System.Drawing.Point(0, 155)
        Me.LblPowerTxRsn1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblPowerTxRsn1.Name = "LblPowerTxRsn1"
        Me.LblPowerTxRsn1.Size = New System.Drawing.Size(31, 24)
        Me.LblPowerTxRsn1.TabIndex = 10
        Me.LblPowerTxRsn1.Text = "---"
        '
        'LblCurMMFRRes1
        '
        Me.LblCurMMFRRes1.AutoSize = True
        Me.LblCurMMFRRes1.BackColor = System.Drawing.Color.Transparent
        Me.LblCurMMFRRes1.Location = New System.Drawing.Point(0, 35)
        Me.LblCurMMFRRes1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCurMMFRRes1.Name = "LblCurMMFRRes1"
        Me.LblCurMMFRRes1.Size = New System.Drawing.Size(50, 17)
        Me.LblCurMMFRRes1.TabIndex = 9
        Me.LblCurMMFRRes1.Text = "Quality"
        '
        'LblMMFRRsn1
        '
        Me.LblMMFRRsn1.AutoSize = True
        Me.LblMMFRRsn1.BackColor = System.Drawing.Color.Transparent
        Me.LblMMFRRsn1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscDiag, "Rsn0MMFRMean", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, "---", "N0"))
        Me.LblMMFRRsn1.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMMFRRsn1.Location = New System.Drawing.Point(0, 55)
        Me.LblMMFRRsn1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblMMFRRsn1.Name = "LblMMFRRsn1"
        Me.LblMMFRRsn1.Size = New System.Drawing.Size(31, 24)
        Me.LblMMFRRsn1.TabIndex = 8
        Me.LblMMFRRsn1.Text = "---"
        '
        'LblRes1
        '
        Me.LblRes1.AutoSize = True
        Me.LblRes1.BackColor = System.Drawing.Color.Transparent
        Me.LblRes1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRes1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.LblRes1.Location = New System.Drawing.Point(0, 10)
        Me.LblRes1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRes1.Name = "LblRes1"
        Me.LblRes1.Size = New System.Drawing.Size(113, 19)
        Me.LblRes1.TabIndex = 5
        Me.LblRes1.Text = "RESONATOR 1"
        '
        'LblCurFreqRes1
        '
        Me.LblCurFreqRes1.AutoSize = True
        Me.LblCurFreqRes1.BackColor = System.Drawing.Color.Transparent
        Me.LblCurFreqRes1.Location = New System.Drawing.Point(0, 85)
        Me.LblCurFreqRes1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblCurFreqRes1.Name = "LblCurFreqRes1"
        Me.LblCurFreqRes1.Size = New System.Drawing.Size(122, 17)
        Me.LblCurFreqRes1.TabIndex = 7
        Me.LblCurFreqRes1.Text = "Freq. std. deviation"
        '
        'LblFreqRsn1
        '
        Me.LblFreqRsn1.AutoSize = True
        Me.LblFreqRsn1.BackColor = System.Drawing.Color.Transparent
        Me.LblFreqRsn1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.BscDiag, "Rsn0FrequencyStDev", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, "---", "########0 Hz"))
        Me.LblFreqRsn1.Font = New System.Drawing.Font("Century Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFreqRsn1.Location = New System.Drawing.Point(0, 105)
        Me.LblFreqRsn1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblFreqRsn1.Name = "LblFreqRsn1"
        Me.LblFreqRsn1.Size = New System.Drawing.Size(31, 24)
        Me.LblFreqRsn1.TabIndex = 6
        Me.LblFreqRsn1.Text = "---"
        '
        'ChtSAWSpectrumRsn1
        '
        Me.ChtSAWSpectrumRsn1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.IsMarginVisible = False
        ChartArea1.AxisX.IsStartedFromZero = False
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisX.LabelStyle.Format = "N0"
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.LineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.Size = 15.0R
        ChartArea1.AxisY.Interval = 1024.0R
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsMarginVisible = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisY.LabelStyle.Format = "N0"
        ChartArea1.AxisY.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisY.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisY.Maximum = 4096.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.LineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.Size = 15.0R
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorY.IsUserSelectionEnabled = True
        ChartArea1.Name = "ChaSpectrum"
        Me.ChtSAWSpectrumRsn1.ChartAreas.Add(ChartArea1)
        Me.ChtSAWSpectrumRsn1.DataSource = Me.BscCharts
        Me.ChtSAWSpectrumRsn1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChtSAWSpectrumRsn1.Location = New System.Drawing.Point(0, 0)
        Me.ChtSAWSpectrumRsn1.Margin = New System.Windows.Forms.Padding(0)
        Me.ChtSAWSpectrumRsn1.Name = "ChtSAWSpectrumRsn1"
        Me.ChtSAWSpectrumRsn1.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChaSpectrum"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Series1.Name = "Phase0"
        Series1.XValueMember = "Rsn0FreqPhase0"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series1.YValueMembers = "Rsn0OrdoPhase0"
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChaSpectrum"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Series2.Name = "Phase1"
        Series2.XValueMember = "Rsn0FreqPhase1"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series2.YValueMembers = "Rsn0OrdoPhase1"
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChaSpectrum"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series3.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Series3.Name = "Phase2"
        Series3.XValueMember = "Rsn0FreqPhase2"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series3.YValueMembers = "Rsn0OrdoPhase2"
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series4.BorderWidth = 2
        Series4.ChartArea = "ChaSpectrum"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series4.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Series4.Name = "Phase3"
        Series4.XValueMember = "Rsn0FreqPhase3"
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series4.YValueMembers = "Rsn0OrdoPhase3"
        Series4.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series5.BorderWidth = 2
        Series5.ChartArea = "ChaSpectrum"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series5.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Series5.Name = "Phase4"
        Series5.XValueMember = "Rsn0FreqPhase4"
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series5.YValueMembers = "Rsn0OrdoPhase4"
        Series5.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series6.BorderWidth = 2
        Series6.ChartArea = "ChaSpectrum"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series6.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Series6.Name = "Phase5"
        Series6.XValueMember = "Rsn0FreqPhase5"
        Series6.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series6.YValueMembers = "Rsn0OrdoPhase5"
        Series6.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series7.BorderWidth = 2
        Series7.ChartArea = "ChaSpectrum"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series7.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Series7.Name = "Phase6"
        Series7.XValueMember = "Rsn0FreqPhase6"
        Series7.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series7.YValueMembers = "Rsn0OrdoPhase6"
        Series7.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series8.BorderWidth = 2
        Series8.ChartArea = "ChaSpectrum"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series8.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Series8.Name = "Phase7"
        Series8.XValueMember = "Rsn0FreqPhase7"
        Series8.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series8.YValueMembers = "Rsn0OrdoPhase7"
        Series8.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Me.ChtSAWSpectrumRsn1.Series.Add(Series1)
        Me.ChtSAWSpectrumRsn1.Series.Add(Series2)
        Me.ChtSAWSpectrumRsn1.Series.Add(Series3)
        Me.ChtSAWSpectrumRsn1.Series.Add(Series4)
        Me.ChtSAWSpectrumRsn1.Series.Add(Series5)
        Me.ChtSAWSpectrumRsn1.Series.Add(Series6)
        Me.ChtSAWSpectrumRsn1.Series.Add(Series7)
        Me.ChtSAWSpectrumRsn1.Series.Add(Series8)
        Me.ChtSAWSpectrumRsn1.Size = New System.Drawing.Size(896, 246)
        Me.ChtSAWSpectrumRsn1.SuppressExceptions = True
        Me.ChtSAWSpectrumRsn1.TabIndex = 140
        '
        'BscCharts
        '
        Me.BscCharts.DataMember = "SAW_PHASES"
        Me.BscCharts.DataSource = Me.DtsGUI
        Me.BscCharts.Filter = "PubID = -1"
        '
        'ChtSAWSpectrumRsn2
        '
        Me.ChtSAWSpectrumRsn2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.IsMarginVisible = False
        ChartArea2.AxisX.IsStartedFromZero = False
        ChartArea2.AxisX.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisX.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea2.AxisX.LabelStyle.Format = "N0"
        ChartArea2.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea2.AxisX.MajorGrid.Enabled = False
        ChartArea2.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea2.AxisX.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea2.AxisX.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea2.AxisX.ScrollBar.LineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea2.AxisX.ScrollBar.Size = 15.0R
        ChartArea2.AxisY.Interval = 1024.0R
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.IsMarginVisible = False
        ChartArea2.AxisY.IsStartedFromZero = False
        ChartArea2.AxisY.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea2.AxisY.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea2.AxisY.LabelStyle.Format = "N0"
        ChartArea2.AxisY.LineColor = System.Drawing.Color.Transparent
        ChartArea2.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea2.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea2.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea2.AxisY.Maximum = 4096.0R
        ChartArea2.AxisY.Minimum = 0.0R
        ChartArea2.AxisY.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea2.AxisY.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea2.AxisY.ScrollBar.LineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea2.AxisY.ScrollBar.Size = 15.0R
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.CursorX.IsUserSelectionEnabled = True
        ChartArea2.CursorY.IsUserSelectionEnabled = True
        ChartArea2.Name = "ChaSpectrum"
        Me.ChtSAWSpectrumRsn2.ChartAreas.Add(ChartArea2)
        Me.ChtSAWSpectrumRsn2.DataSource = Me.BscCharts
        Me.ChtSAWSpectrumRsn2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChtSAWSpectrumRsn2.Location = New System.Drawing.Point(0, 246)
        Me.ChtSAWSpectrumRsn2.Margin = New System.Windows.Forms.Padding(0)
        Me.ChtSAWSpectrumRsn2.Name = "ChtSAWSpectrumRsn2"
        Me.ChtSAWSpectrumRsn2.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series9.BorderWidth = 2
        Series9.ChartArea = "ChaSpectrum"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series9.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Series9.Name = "Phase0"
        Series9.XValueMember = "Rsn1FreqPhase0"
        Series9.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series9.YValueMembers = "Rsn1OrdoPhase0"
        Series9.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series10.BorderWidth = 2
        Series10.ChartArea = "ChaSpectrum"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series10.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Series10.Name = "Phase1"
        Series10.XValueMember = "Rsn1FreqPhase1"
        Series10.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series10.YValueMembers = "Rsn1OrdoPhase1"
        Series10.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series11.BorderWidth = 2
        Series11.ChartArea = "ChaSpectrum"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series11.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Series11.Name = "Phase2"
        Series11.XValueMember = "Rsn1FreqPhase2"
        Series11.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series11.YValueMembers = "Rsn1OrdoPhase2"
        Series11.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series12.BorderWidth = 2
        Series12.ChartArea = "ChaSpectrum"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series12.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Series12.Name = "Phase3"
        Series12.XValueMember = "Rsn1FreqPhase3"
        Series12.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series12.YValueMembers = "Rsn1OrdoPhase3"
        Series12.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series13.BorderWidth = 2
        Series13.ChartArea = "ChaSpectrum"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series13.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Series13.Name = "Phase4"
        Series13.XValueMember = "Rsn1FreqPhase4"
        Series13.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series13.YValueMembers = "Rsn1OrdoPhase4"
        Series13.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series14.BorderWidth = 2
        Series14.ChartArea = "ChaSpectrum"
        Series14.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series14.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Series14.Name = "Phase5"
        Series14.XValueMember = "Rsn1FreqPhase5"
        Series14.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series14.YValueMembers = "Rsn1OrdoPhase5"
        Series14.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series15.BorderWidth = 2
        Series15.ChartArea = "ChaSpectrum"
        Series15.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series15.Color = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Series15.Name = "Phase6"
        Series15.XValueMember = "Rsn1FreqPhase6"
        Series15.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series15.YValueMembers = "Rsn1OrdoPhase6"
        Series15.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Series16.BorderWidth = 2
        Series16.ChartArea = "ChaSpectrum"
        Series16.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series16.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Series16.Name = "Phase7"
        Series16.XValueMember = "Rsn1FreqPhase7"
        Series16.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series16.YValueMembers = "Rsn1OrdoPhase7"
        Series16.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Int32
        Me.ChtSAWSpectrumRsn2.Series.Add(Series9)
        Me.ChtSAWSpectrumRsn2.Series.Add(Series10)
        Me.ChtSAWSpectrumRsn2.Series.Add(Series11)
        Me.ChtSAWSpectrumRsn2.Series.Add(Series12)
        Me.ChtSAWSpectrumRsn2.Series.Add(Series13)
        Me.ChtSAWSpectrumRsn2.Series.Add(Series14)
        Me.ChtSAWSpectrumRsn2.Series.Add(Series15)
        Me.ChtSAWSpectrumRsn2.Series.Add(Series16)
        Me.ChtSAWSpectrumRsn2.Size = New System.Drawing.Size(896, 246)
        Me.ChtSAWSpectrumRsn2.SuppressExceptions = True
        Me.ChtSAWSpectrumRsn2.TabIndex = 147
        '
        'ChkOnlyValid
        '
        Me.ChkOnlyValid.AutoSize = True
        Me.ChkOnlyValid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChkOnlyValid.Location = New System.Drawing.Point(896, 492)
        Me.ChkOnlyValid.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkOnlyValid.Name = "ChkOnlyValid"
        Me.ChkOnlyValid.Size = New System.Drawing.Size(128, 20)
        Me.ChkOnlyValid.TabIndex = 150
        Me.ChkOnlyValid.Text = "Only valid curv."
        Me.ChkOnlyValid.UseVisualStyleBackColor = True
        '
        'WorkPtsCharts
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.TlpSpectrums)
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        Me.Name = "WorkPtsCharts"
        Me.Size = New System.Drawing.Size(1024, 512)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpSpectrums.ResumeLayout(False)
        Me.TlpSpectrums.PerformLayout()
        Me.TlpColorPerPhase.ResumeLayout(False)
        Me.TlpColorPerPhase.PerformLayout()
        CType(Me.BscDiag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlRsn2.ResumeLayout(False)
        Me.PnlRsn2.PerformLayout()
        Me.PnlRsn1.ResumeLayout(False)
        Me.PnlRsn1.PerformLayout()
        CType(Me.ChtSAWSpectrumRsn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscCharts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BscCharts.Sort = "ValueIndex asc"
        CType(Me.ChtSAWSpectrumRsn2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected Friend WithEvents TlpSpectrums As System.Windows.Forms.TableLayoutPanel
    Protected Friend WithEvents TlpColorPerPhase As System.Windows.Forms.TableLayoutPanel
    Protected Friend WithEvents LblColorPhase1 As GUIComponents.WorkPtLeg
    Protected Friend WithEvents LblColorPhase7 As GUIComponents.WorkPtLeg
    Protected Friend WithEvents LblColorPhase2 As GUIComponents.WorkPtLeg
    Protected Friend WithEvents LblColorPhase6 As GUIComponents.WorkPtLeg
    Protected Friend WithEvents LblColorPhase3 As GUIComponents.WorkPtLeg
    Protected Friend WithEvents LblColorPhase5 As GUIComponents.WorkPtLeg
    Protected Friend WithEvents LblColorPhase4 As GUIComponents.WorkPtLeg
    Protected Friend WithEvents ChtSAWSpectrumRsn2 As System.Windows.Forms.DataVisualization.Charting.Chart
    Protected Friend WithEvents ChtSAWSpectrumRsn1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Protected Friend WithEvents BscCharts As System.Windows.Forms.BindingSource
    Protected Friend WithEvents LblColorPhase8 As GUIComponents.WorkPtLeg
    Friend WithEvents PnlRsn1 As System.Windows.Forms.Panel
    Protected Friend WithEvents LblCurMMFRRes1 As System.Windows.Forms.Label
    Protected Friend WithEvents LblMMFRRsn1 As System.Windows.Forms.Label
    Protected Friend WithEvents BscDiag As System.Windows.Forms.BindingSource
    Protected Friend WithEvents LblCurFreqRes1 As System.Windows.Forms.Label
    Protected Friend WithEvents LblFreqRsn1 As System.Windows.Forms.Label
    Protected Friend WithEvents LblRes1 As System.Windows.Forms.Label
    Friend WithEvents PnlRsn2 As System.Windows.Forms.Panel
    Protected Friend WithEvents LblCurMMFRRes2 As System.Windows.Forms.Label
    Protected Friend WithEvents LblMMFRRsn2 As System.Windows.Forms.Label
    Protected Friend WithEvents LblRes2 As System.Windows.Forms.Label
    Protected Friend WithEvents LblCurFreqRes2 As System.Windows.Forms.Label
    Protected Friend WithEvents LblFreqRsn2 As System.Windows.Forms.Label
    Friend WithEvents ChkOnlyValid As System.Windows.Forms.CheckBox
    Protected Friend WithEvents LblCurPowTxRes1 As System.Windows.Forms.Label
    Protected Friend WithEvents LblPowerTxRsn1 As System.Windows.Forms.Label
    Protected Friend WithEvents LblCurPowTxRes2 As System.Windows.Forms.Label
    Protected Friend WithEvents LblPowerTxRsn2 As System.Windows.Forms.Label

End Class
