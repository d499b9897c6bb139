<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HTRQuickViewPDD
    Inherits HTRBasePage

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
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series15 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series16 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series17 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series18 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.BscAnt1LFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscAnt1MFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscAnt1HFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscAnt2LFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscAnt2MFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.BscAnt2HFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtAnt2LFBRatio = New GUIComponents.DynMeas()
        Me.BscAnt3LFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtAnt2MFBRatio = New GUIComponents.DynMeas()
        Me.BscAnt3MFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtAnt2HFBRatio = New GUIComponents.DynMeas()
        Me.BscAnt3HFB = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtAnt2LFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt2MFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt2HFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt3LFBRatio = New GUIComponents.DynMeas()
        Me.DmtAnt3MFBRatio = New GUIComponents.DynMeas()
        Me.DmtAnt3HFBRatio = New GUIComponents.DynMeas()
        Me.DmtAnt3LFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt3MFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt3HFBEPPC = New GUIComponents.DynMeas()
        Me.ChtKinetic = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.BscGraph = New System.Windows.Forms.BindingSource(Me.components)
        Me.VlaProbeAnt = New GUIComponents.VerLabel()
        Me.DmtAnt1HFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt1HFBRatio = New GUIComponents.DynMeas()
        Me.DmtAnt1MFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt1MFBRatio = New GUIComponents.DynMeas()
        Me.DmtAnt1LFBEPPC = New GUIComponents.DynMeas()
        Me.DmtAnt1LFBRatio = New GUIComponents.DynMeas()
        Me.TlpColorSensors = New System.Windows.Forms.TableLayoutPanel()
        Me.LblColorLFB1 = New System.Windows.Forms.Label()
        Me.LblColorMFB1 = New System.Windows.Forms.Label()
        Me.LblColorHFB1 = New System.Windows.Forms.Label()
        Me.LblColorLFB2 = New System.Windows.Forms.Label()
        Me.LblColorMFB2 = New System.Windows.Forms.Label()
        Me.LblColorHFB2 = New System.Windows.Forms.Label()
        Me.LblColorLFB3 = New System.Windows.Forms.Label()
        Me.LblColorMFB3 = New System.Windows.Forms.Label()
        Me.LblColorHFB3 = New System.Windows.Forms.Label()
        Me.ToolTipInfo = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt1LFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt1MFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt1HFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt2LFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt2MFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt2HFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt3LFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt3MFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscAnt3HFB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtKinetic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpColorSensors.SuspendLayout()
        Me.SuspendLayout()
        '
        'BscAnt1LFB
        '
        Me.BscAnt1LFB.AllowNew = False
        Me.BscAnt1LFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt1LFB.DataSource = Me.DtsGUI
        Me.BscAnt1LFB.Filter = "AntPair = 0"
        '
        'BscAnt1MFB
        '
        Me.BscAnt1MFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt1MFB.DataSource = Me.DtsGUI
        Me.BscAnt1MFB.Filter = "AntPair = 0"
        '
        'BscAnt1HFB
        '
        Me.BscAnt1HFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt1HFB.DataSource = Me.DtsGUI
        Me.BscAnt1HFB.Filter = "AntPair = 0"
        '
        'BscAnt2LFB
        '
        Me.BscAnt2LFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt2LFB.DataSource = Me.DtsGUI
        Me.BscAnt2LFB.Filter = "AntPair = 0"
        '
        'BscAnt2MFB
        '
        Me.BscAnt2MFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt2MFB.DataSource = Me.DtsGUI
        Me.BscAnt2MFB.Filter = "AntPair = 0"
        '
        'BscAnt2HFB
        '
        Me.BscAnt2HFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt2HFB.DataSource = Me.DtsGUI
        Me.BscAnt2HFB.Filter = "AntPair = 0"
        '
        'DmtAnt2LFBRatio
        '
        Me.DmtAnt2LFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt2LFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2LFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt2LFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt2LFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt2LFBRatio.DecimalPlaces = 1
        Me.DmtAnt2LFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2LFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt2LFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt2LFBRatio.Location = New System.Drawing.Point(58, 217)
        Me.DmtAnt2LFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt2LFBRatio.Maximum = 1000.0R
        Me.DmtAnt2LFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2LFBRatio.Minimum = 0R
        Me.DmtAnt2LFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2LFBRatio.Name = "DmtAnt2LFBRatio"
        Me.DmtAnt2LFBRatio.ParameterName = "LFB RATIO"
        Me.DmtAnt2LFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt2LFBRatio.ParameterUnit = "dB"
        Me.DmtAnt2LFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt2LFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt2LFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2LFBRatio.TabIndex = 6
        Me.DmtAnt2LFBRatio.Thickness = 3
        Me.DmtAnt2LFBRatio.Value = Double.NaN
        '
        'BscAnt3LFB
        '
        Me.BscAnt3LFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt3LFB.DataSource = Me.DtsGUI
        Me.BscAnt3LFB.Filter = "AntPair = 0"
        '
        'DmtAnt2MFBRatio
        '
        Me.DmtAnt2MFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt2MFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2MFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt2MFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt2MFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt2MFBRatio.DecimalPlaces = 1
        Me.DmtAnt2MFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2MFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt2MFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt2MFBRatio.Location = New System.Drawing.Point(288, 217)
        Me.DmtAnt2MFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt2MFBRatio.Maximum = 1000.0R
        Me.DmtAnt2MFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2MFBRatio.Minimum = 0R
        Me.DmtAnt2MFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2MFBRatio.Name = "DmtAnt2MFBRatio"
        Me.DmtAnt2MFBRatio.ParameterName = "MFB RATIO"
        Me.DmtAnt2MFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt2MFBRatio.ParameterUnit = "dB"
        Me.DmtAnt2MFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt2MFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt2MFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2MFBRatio.TabIndex = 7
        Me.DmtAnt2MFBRatio.Thickness = 3
        Me.DmtAnt2MFBRatio.Value = Double.NaN
        '
        'BscAnt3MFB
        '
        Me.BscAnt3MFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt3MFB.DataSource = Me.DtsGUI
        Me.BscAnt3MFB.Filter = "AntPair = 0"
        '
        'DmtAnt2HFBRatio
        '
        Me.DmtAnt2HFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt2HFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2HFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt2HFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt2HFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt2HFBRatio.DecimalPlaces = 1
        Me.DmtAnt2HFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2HFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt2HFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt2HFBRatio.Location = New System.Drawing.Point(518, 217)
        Me.DmtAnt2HFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt2HFBRatio.Maximum = 1000.0R
        Me.DmtAnt2HFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2HFBRatio.Minimum = 0R
        Me.DmtAnt2HFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2HFBRatio.Name = "DmtAnt2HFBRatio"
        Me.DmtAnt2HFBRatio.ParameterName = "HFB RATIO"
        Me.DmtAnt2HFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt2HFBRatio.ParameterUnit = "dB"
        Me.DmtAnt2HFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt2HFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt2HFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2HFBRatio.TabIndex = 8
        Me.DmtAnt2HFBRatio.Thickness = 3
        Me.DmtAnt2HFBRatio.Value = Double.NaN
        '
        'BscAnt3HFB
        '
        Me.BscAnt3HFB.DataMember = "PDD_LASTMEASURE"
        Me.BscAnt3HFB.DataSource = Me.DtsGUI
        Me.BscAnt3HFB.Filter = "AntPair = 0"
        '
        'DmtAnt2LFBEPPC
        '
        Me.DmtAnt2LFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt2LFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2LFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt2LFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt2LFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt2LFBEPPC.DecimalPlaces = 1
        Me.DmtAnt2LFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2LFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt2LFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt2LFBEPPC.Location = New System.Drawing.Point(58, 309)
        Me.DmtAnt2LFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt2LFBEPPC.Maximum = 6000.0R
        Me.DmtAnt2LFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2LFBEPPC.Minimum = 0R
        Me.DmtAnt2LFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2LFBEPPC.Name = "DmtAnt2LFBEPPC"
        Me.DmtAnt2LFBEPPC.ParameterName = "LFB EPPC"
        Me.DmtAnt2LFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt2LFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt2LFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt2LFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt2LFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2LFBEPPC.TabIndex = 9
        Me.DmtAnt2LFBEPPC.Thickness = 3
        Me.DmtAnt2LFBEPPC.Value = Double.NaN
        '
        'DmtAnt2MFBEPPC
        '
        Me.DmtAnt2MFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt2MFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2MFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt2MFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt2MFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt2MFBEPPC.DecimalPlaces = 1
        Me.DmtAnt2MFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2MFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt2MFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt2MFBEPPC.Location = New System.Drawing.Point(288, 309)
        Me.DmtAnt2MFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt2MFBEPPC.Maximum = 6000.0R
        Me.DmtAnt2MFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2MFBEPPC.Minimum = 0R
        Me.DmtAnt2MFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2MFBEPPC.Name = "DmtAnt2MFBEPPC"
        Me.DmtAnt2MFBEPPC.ParameterName = "MFB EPPC"
        Me.DmtAnt2MFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt2MFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt2MFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt2MFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt2MFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2MFBEPPC.TabIndex = 10
        Me.DmtAnt2MFBEPPC.Thickness = 3
        Me.DmtAnt2MFBEPPC.Value = Double.NaN
        '
        'DmtAnt2HFBEPPC
        '
        Me.DmtAnt2HFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt2HFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt2HFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt2HFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt2HFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt2HFBEPPC.DecimalPlaces = 1
        Me.DmtAnt2HFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2HFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt2HFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt2HFBEPPC.Location = New System.Drawing.Point(518, 309)
        Me.DmtAnt2HFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt2HFBEPPC.Maximum = 6000.0R
        Me.DmtAnt2HFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2HFBEPPC.Minimum = 0R
        Me.DmtAnt2HFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt2HFBEPPC.Name = "DmtAnt2HFBEPPC"
        Me.DmtAnt2HFBEPPC.ParameterName = "HFB EPPC"
        Me.DmtAnt2HFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt2HFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt2HFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt2HFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt2HFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt2HFBEPPC.TabIndex = 11
        Me.DmtAnt2HFBEPPC.Thickness = 3
        Me.DmtAnt2HFBEPPC.Value = Double.NaN
        '
        'DmtAnt3LFBRatio
        '
        Me.DmtAnt3LFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt3LFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3LFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt3LFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt3LFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt3LFBRatio.DecimalPlaces = 1
        Me.DmtAnt3LFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3LFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt3LFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt3LFBRatio.Location = New System.Drawing.Point(58, 401)
        Me.DmtAnt3LFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt3LFBRatio.Maximum = 1000.0R
        Me.DmtAnt3LFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3LFBRatio.Minimum = 0R
        Me.DmtAnt3LFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3LFBRatio.Name = "DmtAnt3LFBRatio"
        Me.DmtAnt3LFBRatio.ParameterName = "LFB RATIO"
        Me.DmtAnt3LFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt3LFBRatio.ParameterUnit = "dB"
        Me.DmtAnt3LFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt3LFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt3LFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3LFBRatio.TabIndex = 12
        Me.DmtAnt3LFBRatio.Thickness = 3
        Me.DmtAnt3LFBRatio.Value = Double.NaN
        '
        'DmtAnt3MFBRatio
        '
        Me.DmtAnt3MFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt3MFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3MFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt3MFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt3MFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt3MFBRatio.DecimalPlaces = 1
        Me.DmtAnt3MFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3MFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt3MFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt3MFBRatio.Location = New System.Drawing.Point(288, 401)
        Me.DmtAnt3MFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt3MFBRatio.Maximum = 1000.0R
        Me.DmtAnt3MFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3MFBRatio.Minimum = 0R
        Me.DmtAnt3MFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3MFBRatio.Name = "DmtAnt3MFBRatio"
        Me.DmtAnt3MFBRatio.ParameterName = "MFB RATIO"
        Me.DmtAnt3MFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt3MFBRatio.ParameterUnit = "dB"
        Me.DmtAnt3MFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt3MFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt3MFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3MFBRatio.TabIndex = 13
        Me.DmtAnt3MFBRatio.Thickness = 3
        Me.DmtAnt3MFBRatio.Value = Double.NaN
        '
        'DmtAnt3HFBRatio
        '
        Me.DmtAnt3HFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt3HFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3HFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt3HFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt3HFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt3HFBRatio.DecimalPlaces = 1
        Me.DmtAnt3HFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3HFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt3HFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt3HFBRatio.Location = New System.Drawing.Point(518, 401)
        Me.DmtAnt3HFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt3HFBRatio.Maximum = 1000.0R
        Me.DmtAnt3HFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3HFBRatio.Minimum = 0R
        Me.DmtAnt3HFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3HFBRatio.Name = "DmtAnt3HFBRatio"
        Me.DmtAnt3HFBRatio.ParameterName = "HFB RATIO"
        Me.DmtAnt3HFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt3HFBRatio.ParameterUnit = "dB"
        Me.DmtAnt3HFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt3HFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt3HFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3HFBRatio.TabIndex = 14
        Me.DmtAnt3HFBRatio.Thickness = 3
        Me.DmtAnt3HFBRatio.Value = Double.NaN
        '
        'DmtAnt3LFBEPPC
        '
        Me.DmtAnt3LFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt3LFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3LFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt3LFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt3LFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt3LFBEPPC.DecimalPlaces = 1
        Me.DmtAnt3LFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3LFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt3LFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt3LFBEPPC.Location = New System.Drawing.Point(58, 493)
        Me.DmtAnt3LFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt3LFBEPPC.Maximum = 6000.0R
        Me.DmtAnt3LFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3LFBEPPC.Minimum = 0R
        Me.DmtAnt3LFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3LFBEPPC.Name = "DmtAnt3LFBEPPC"
        Me.DmtAnt3LFBEPPC.ParameterName = "LFB EPPC"
        Me.DmtAnt3LFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt3LFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt3LFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt3LFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt3LFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3LFBEPPC.TabIndex = 15
        Me.DmtAnt3LFBEPPC.Thickness = 3
        Me.DmtAnt3LFBEPPC.Value = Double.NaN
        '
        'DmtAnt3MFBEPPC
        '
        Me.DmtAnt3MFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt3MFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3MFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt3MFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt3MFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt3MFBEPPC.DecimalPlaces = 1
        Me.DmtAnt3MFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3MFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt3MFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt3MFBEPPC.Location = New System.Drawing.Point(288, 493)
        Me.DmtAnt3MFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt3MFBEPPC.Maximum = 6000.0R
        Me.DmtAnt3MFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3MFBEPPC.Minimum = 0R
        Me.DmtAnt3MFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3MFBEPPC.Name = "DmtAnt3MFBEPPC"
        Me.DmtAnt3MFBEPPC.ParameterName = "MFB EPPC"
        Me.DmtAnt3MFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt3MFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt3MFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt3MFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt3MFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3MFBEPPC.TabIndex = 16
        Me.DmtAnt3MFBEPPC.Thickness = 3
        Me.DmtAnt3MFBEPPC.Value = Double.NaN
        '
        'DmtAnt3HFBEPPC
        '
        Me.DmtAnt3HFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt3HFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt3HFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt3HFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt3HFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt3HFBEPPC.DecimalPlaces = 1
        Me.DmtAnt3HFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3HFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt3HFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt3HFBEPPC.Location = New System.Drawing.Point(518, 493)
        Me.DmtAnt3HFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt3HFBEPPC.Maximum = 6000.0R
        Me.DmtAnt3HFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3HFBEPPC.Minimum = 0R
        Me.DmtAnt3HFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt3HFBEPPC.Name = "DmtAnt3HFBEPPC"
        Me.DmtAnt3HFBEPPC.ParameterName = "HFB EPPC"
        Me.DmtAnt3HFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt3HFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt3HFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt3HFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt3HFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt3HFBEPPC.TabIndex = 17
        Me.DmtAnt3HFBEPPC.Thickness = 3
        Me.DmtAnt3HFBEPPC.Value = Double.NaN
        '
        'ChtKinetic
        '
        Me.ChtKinetic.BackColor = System.Drawing.Color.Black
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.IsMarginVisible = False
        ChartArea1.AxisX.IsStartedFromZero = False
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisX.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisX.LabelStyle.Format = "HH':'mm':'ss"
        ChartArea1.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea1.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.LineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.Size = 15.0R
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsMarginVisible = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisY.LabelStyle.Format = "N0"
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisY.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.LineColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.Size = 15.0R
        ChartArea1.AxisY.Title = "RATIO (dB)"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisY2.IsLabelAutoFit = False
        ChartArea1.AxisY2.IsMarginVisible = False
        ChartArea1.AxisY2.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!)
        ChartArea1.AxisY2.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisY2.LabelStyle.Format = "N0"
        ChartArea1.AxisY2.LineColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisY2.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea1.AxisY2.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY2.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisY2.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated270
        ChartArea1.AxisY2.Title = "EPPC (peaks/cycle)"
        ChartArea1.AxisY2.TitleFont = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorY.IsUserSelectionEnabled = True
        ChartArea1.Name = "ChaSeries"
        Me.ChtKinetic.ChartAreas.Add(ChartArea1)
        Me.ChtKinetic.DataSource = Me.BscGraph
        Me.ChtKinetic.Location = New System.Drawing.Point(725, 38)
        Me.ChtKinetic.Name = "ChtKinetic"
        Me.ChtKinetic.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChaSeries"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(35, Byte), Integer))
        Series1.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(35, Byte), Integer))
        Series1.MarkerSize = 6
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "LFB1Ratio"
        Series1.ToolTip = "Probe antenna 1A & 1B - LFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB"
        Series1.XValueMember = "Date1LFB"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValueMembers = "RSSI1LFB"
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChaSeries"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Color = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(138, Byte), Integer))
        Series2.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(138, Byte), Integer))
        Series2.MarkerSize = 6
        Series2.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series2.Name = "LFB1EPPC"
        Series2.ToolTip = "Probe antenna 1A & 1B - LFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series2.XValueMember = "Date1LFB"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series2.YValueMembers = "EPPC1LFB"
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChaSeries"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(12, Byte), Integer))
        Series3.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(12, Byte), Integer))
        Series3.MarkerSize = 6
        Series3.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series3.Name = "MFB1Ratio"
        Series3.ToolTip = "Probe antenna 1A & 1B - MFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series3.XValueMember = "Date1MFB"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series3.YValueMembers = "RSSI1MFB"
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series4.BorderWidth = 2
        Series4.ChartArea = "ChaSeries"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(137, Byte), Integer))
        Series4.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(137, Byte), Integer))
        Series4.MarkerSize = 6
        Series4.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series4.Name = "MFB1EPPC"
        Series4.ToolTip = "Probe antenna 1A & 1B - MFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series4.XValueMember = "Date1MFB"
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series4.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series4.YValueMembers = "EPPC1MFB"
        Series4.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series5.BorderWidth = 2
        Series5.ChartArea = "ChaSeries"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(0, Byte), Integer))
        Series5.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(0, Byte), Integer))
        Series5.MarkerSize = 6
        Series5.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series5.Name = "HFB1Ratio"
        Series5.ToolTip = "Probe antenna 1A & 1B - HFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series5.XValueMember = "Date1HFB"
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series5.YValueMembers = "RSSI1HFB"
        Series5.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series6.BorderWidth = 2
        Series6.ChartArea = "ChaSeries"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series6.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(121, Byte), Integer))
        Series6.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(121, Byte), Integer))
        Series6.MarkerSize = 6
        Series6.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series6.Name = "HFB1EPPC"
        Series6.ToolTip = "Probe antenna 1A & 1B - HFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series6.XValueMember = "Date1HFB"
        Series6.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series6.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series6.YValueMembers = "EPPC1HFB"
        Series6.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series7.BorderWidth = 2
        Series7.ChartArea = "ChaSeries"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series7.Color = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(10, Byte), Integer))
        Series7.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(10, Byte), Integer))
        Series7.MarkerSize = 6
        Series7.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series7.Name = "LFB2Ratio"
        Series7.ToolTip = "Probe antenna 2A & 2B - LFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series7.XValueMember = "Date2LFB"
        Series7.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series7.YValueMembers = "RSSI2LFB"
        Series7.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series8.BorderWidth = 2
        Series8.ChartArea = "ChaSeries"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series8.Color = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(119, Byte), Integer))
        Series8.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(119, Byte), Integer))
        Series8.MarkerSize = 6
        Series8.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series8.Name = "LFB2EPPC"
        Series8.ToolTip = "Probe antenna 2A & 2B - LFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series8.XValueMember = "Date2LFB"
        Series8.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series8.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series8.YValueMembers = "EPPC2LFB"
        Series8.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series9.BorderWidth = 2
        Series9.ChartArea = "ChaSeries"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series9.Color = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(12, Byte), Integer))
        Series9.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(12, Byte), Integer))
        Series9.MarkerSize = 6
        Series9.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series9.Name = "MFB2Ratio"
        Series9.ToolTip = "Probe antenna 2A & 2B - MFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series9.XValueMember = "Date2MFB"
        Series9.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series9.YValueMembers = "RSSI2MFB"
        Series9.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series10.BorderWidth = 2
        Series10.ChartArea = "ChaSeries"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series10.Color = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(117, Byte), Integer))
        Series10.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(117, Byte), Integer))
        Series10.MarkerSize = 6
        Series10.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series10.Name = "MFB2EPPC"
        Series10.ToolTip = "Probe antenna 2A & 2B - MFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series10.XValueMember = "Date2MFB"
        Series10.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series10.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series10.YValueMembers = "EPPC2MFB"
        Series10.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series11.BorderWidth = 2
        Series11.ChartArea = "ChaSeries"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series11.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(166, Byte), Integer))
        Series11.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(166, Byte), Integer))
        Series11.MarkerSize = 6
        Series11.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series11.Name = "HFB2Ratio"
        Series11.ToolTip = "Probe antenna 2A & 2B - HFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series11.XValueMember = "Date2HFB"
        Series11.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series11.YValueMembers = "RSSI2HFB"
        Series11.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series12.BorderWidth = 2
        Series12.ChartArea = "ChaSeries"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series12.Color = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(211, Byte), Integer))
        Series12.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(211, Byte), Integer))
        Series12.MarkerSize = 6
        Series12.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series12.Name = "HFB2EPPC"
        Series12.ToolTip = "Probe antenna 2A & 2B - HFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series12.XValueMember = "Date2HFB"
        Series12.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series12.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series12.YValueMembers = "EPPC2HFB"
        Series12.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series13.BorderWidth = 2
        Series13.ChartArea = "ChaSeries"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series13.Color = System.Drawing.SystemColors.Highlight
        Series13.MarkerColor = System.Drawing.Color.White
        Series13.MarkerSize = 6
        Series13.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series13.Name = "LFB3Ratio"
        Series13.ToolTip = "Probe antenna 3A & 3B - LFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series13.XValueMember = "Date3LFB"
        Series13.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series13.YValueMembers = "RSSI3LFB"
        Series13.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series14.BorderWidth = 2
        Series14.ChartArea = "ChaSeries"
        Series14.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series14.Color = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(236, Byte), Integer))
        Series14.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(236, Byte), Integer))
        Series14.MarkerSize = 6
        Series14.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series14.Name = "LFB3EPPC"
        Series14.ToolTip = "Probe antenna 3A & 3B - LFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series14.XValueMember = "Date3LFB"
        Series14.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series14.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series14.YValueMembers = "EPPC3LFB"
        Series14.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series15.BorderWidth = 2
        Series15.ChartArea = "ChaSeries"
        Series15.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series15.Color = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(226, Byte), Integer))
        Series15.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(226, Byte), Integer))
        Series15.MarkerSize = 6
        Series15.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series15.Name = "MFB3Ratio"
        Series15.ToolTip = "Probe antenna 3A & 3B - MFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series15.XValueMember = "Date3MFB"
        Series15.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series15.YValueMembers = "RSSI3MFB"
        Series15.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series16.BorderWidth = 2
        Series16.ChartArea = "ChaSeries"
        Series16.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series16.Color = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(244, Byte), Integer))
        Series16.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(244, Byte), Integer))
        Series16.MarkerSize = 6
        Series16.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series16.Name = "MFB3EPPC"
        Series16.ToolTip = "Probe antenna 3A & 3B - MFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series16.XValueMember = "Date3MFB"
        Series16.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series16.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series16.YValueMembers = "EPPC3MFB"
        Series16.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series17.BorderWidth = 2
        Series17.ChartArea = "ChaSeries"
        Series17.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series17.Color = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(152, Byte), Integer))
        Series17.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(152, Byte), Integer))
        Series17.MarkerSize = 6
        Series17.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series17.Name = "HFB3Ratio"
        Series17.ToolTip = "Probe antenna 3A & 3B - HFB Ratio\nPoint: #VAL{N1}dB at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}dB\nMaximum: #MAX{N1}dB\n"
        Series17.XValueMember = "Date3HFB"
        Series17.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series17.YValueMembers = "RSSI3HFB"
        Series17.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series18.BorderWidth = 2
        Series18.ChartArea = "ChaSeries"
        Series18.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series18.Color = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(237, Byte), Integer))
        Series18.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(237, Byte), Integer))
        Series18.MarkerSize = 6
        Series18.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series18.Name = "HFB3EPPC"
        Series18.ToolTip = "Probe antenna 3A & 3B - HFB EPPC\nPoint: #VAL{N1}ppc at #VALX{HH':'mm':'ss}\nMini" & _
            "mum: #MIN{N1}ppc\nMaximum: #MAX{N1}ppc\n"
        Series18.XValueMember = "Date3HFB"
        Series18.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series18.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series18.YValueMembers = "EPPC3HFB"
        Series18.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Me.ChtKinetic.Series.Add(Series1)
        Me.ChtKinetic.Series.Add(Series2)
        Me.ChtKinetic.Series.Add(Series3)
        Me.ChtKinetic.Series.Add(Series4)
        Me.ChtKinetic.Series.Add(Series5)
        Me.ChtKinetic.Series.Add(Series6)
        Me.ChtKinetic.Series.Add(Series7)
        Me.ChtKinetic.Series.Add(Series8)
        Me.ChtKinetic.Series.Add(Series9)
        Me.ChtKinetic.Series.Add(Series10)
        Me.ChtKinetic.Series.Add(Series11)
        Me.ChtKinetic.Series.Add(Series12)
        Me.ChtKinetic.Series.Add(Series13)
        Me.ChtKinetic.Series.Add(Series14)
        Me.ChtKinetic.Series.Add(Series15)
        Me.ChtKinetic.Series.Add(Series16)
        Me.ChtKinetic.Series.Add(Series17)
        Me.ChtKinetic.Series.Add(Series18)
        Me.ChtKinetic.Size = New System.Drawing.Size(544, 512)
        Me.ChtKinetic.TabIndex = 19
        '
        'BscGraph
        '
        Me.BscGraph.DataMember = "HTR_PDD_MEASURES"
        Me.BscGraph.DataSource = Me.DtsGUI
        Me.BscGraph.Filter = "SN_HTR = 0"
        '
        'VlaProbeAnt
        '
        Me.VlaProbeAnt.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VlaProbeAnt.ForeColor = System.Drawing.Color.White
        Me.VlaProbeAnt.Location = New System.Drawing.Point(33, 12)
        Me.VlaProbeAnt.Name = "VlaProbeAnt"
        Me.VlaProbeAnt.Size = New System.Drawing.Size(22, 545)
        Me.VlaProbeAnt.TabIndex = 18
        Me.VlaProbeAnt.Text = "PROBE ANT. 3A & 3B       PROBE ANT. 2A & 2B       PROBE ANT. 1A & 1B"
        '
        'DmtAnt1HFBEPPC
        '
        Me.DmtAnt1HFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt1HFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1HFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt1HFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt1HFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt1HFBEPPC.DecimalPlaces = 1
        Me.DmtAnt1HFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1HFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt1HFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt1HFBEPPC.Location = New System.Drawing.Point(518, 125)
        Me.DmtAnt1HFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt1HFBEPPC.Maximum = 6000.0R
        Me.DmtAnt1HFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1HFBEPPC.Minimum = 0R
        Me.DmtAnt1HFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1HFBEPPC.Name = "DmtAnt1HFBEPPC"
        Me.DmtAnt1HFBEPPC.ParameterName = "HFB EPPC"
        Me.DmtAnt1HFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt1HFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt1HFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt1HFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt1HFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1HFBEPPC.TabIndex = 5
        Me.DmtAnt1HFBEPPC.Thickness = 3
        Me.DmtAnt1HFBEPPC.Value = Double.NaN
        '
        'DmtAnt1HFBRatio
        '
        Me.DmtAnt1HFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt1HFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1HFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt1HFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt1HFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt1HFBRatio.DecimalPlaces = 1
        Me.DmtAnt1HFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1HFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt1HFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt1HFBRatio.Location = New System.Drawing.Point(518, 33)
        Me.DmtAnt1HFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt1HFBRatio.Maximum = 1000.0R
        Me.DmtAnt1HFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1HFBRatio.Minimum = 0R
        Me.DmtAnt1HFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1HFBRatio.Name = "DmtAnt1HFBRatio"
        Me.DmtAnt1HFBRatio.ParameterName = "HFB RATIO"
        Me.DmtAnt1HFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt1HFBRatio.ParameterUnit = "dB"
        Me.DmtAnt1HFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt1HFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt1HFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1HFBRatio.TabIndex = 2
        Me.DmtAnt1HFBRatio.Thickness = 3
        Me.DmtAnt1HFBRatio.Value = Double.NaN
        '
        'DmtAnt1MFBEPPC
        '
        Me.DmtAnt1MFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt1MFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1MFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt1MFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt1MFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt1MFBEPPC.DecimalPlaces = 1
        Me.DmtAnt1MFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1MFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt1MFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt1MFBEPPC.Location = New System.Drawing.Point(288, 125)
        Me.DmtAnt1MFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt1MFBEPPC.Maximum = 6000.0R
        Me.DmtAnt1MFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1MFBEPPC.Minimum = 0R
        Me.DmtAnt1MFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1MFBEPPC.Name = "DmtAnt1MFBEPPC"
        Me.DmtAnt1MFBEPPC.ParameterName = "MFB EPPC"
        Me.DmtAnt1MFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt1MFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt1MFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt1MFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt1MFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1MFBEPPC.TabIndex = 4
        Me.DmtAnt1MFBEPPC.Thickness = 3
        Me.DmtAnt1MFBEPPC.Value = Double.NaN
        '
        'DmtAnt1MFBRatio
        '
        Me.DmtAnt1MFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt1MFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1MFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt1MFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt1MFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt1MFBRatio.DecimalPlaces = 1
        Me.DmtAnt1MFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1MFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt1MFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt1MFBRatio.Location = New System.Drawing.Point(288, 33)
        Me.DmtAnt1MFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt1MFBRatio.Maximum = 1000.0R
        Me.DmtAnt1MFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1MFBRatio.Minimum = 0R
        Me.DmtAnt1MFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1MFBRatio.Name = "DmtAnt1MFBRatio"
        Me.DmtAnt1MFBRatio.ParameterName = "MFB RATIO"
        Me.DmtAnt1MFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt1MFBRatio.ParameterUnit = "dB"
        Me.DmtAnt1MFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt1MFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt1MFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1MFBRatio.TabIndex = 1
        Me.DmtAnt1MFBRatio.Thickness = 3
        Me.DmtAnt1MFBRatio.Value = Double.NaN
        '
        'DmtAnt1LFBEPPC
        '
        Me.DmtAnt1LFBEPPC.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt1LFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1LFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt1LFBEPPC.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt1LFB, "EPPC", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt1LFBEPPC.DecimalPlaces = 1
        Me.DmtAnt1LFBEPPC.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1LFBEPPC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt1LFBEPPC.ForeColor = System.Drawing.Color.White
        Me.DmtAnt1LFBEPPC.Location = New System.Drawing.Point(58, 125)
        Me.DmtAnt1LFBEPPC.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt1LFBEPPC.Maximum = 6000.0R
        Me.DmtAnt1LFBEPPC.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1LFBEPPC.Minimum = 0R
        Me.DmtAnt1LFBEPPC.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1LFBEPPC.Name = "DmtAnt1LFBEPPC"
        Me.DmtAnt1LFBEPPC.ParameterName = "LFB EPPC"
        Me.DmtAnt1LFBEPPC.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt1LFBEPPC.ParameterUnit = "ppc"
        Me.DmtAnt1LFBEPPC.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt1LFBEPPC.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt1LFBEPPC.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1LFBEPPC.TabIndex = 3
        Me.DmtAnt1LFBEPPC.Thickness = 3
        Me.DmtAnt1LFBEPPC.Value = Double.NaN
        '
        'DmtAnt1LFBRatio
        '
        Me.DmtAnt1LFBRatio.BackColor = System.Drawing.Color.Transparent
        Me.DmtAnt1LFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscAnt1LFB, "Calibrated", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtAnt1LFBRatio.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscAnt1LFB, "RSSI", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtAnt1LFBRatio.DecimalPlaces = 1
        Me.DmtAnt1LFBRatio.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1LFBRatio.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtAnt1LFBRatio.ForeColor = System.Drawing.Color.White
        Me.DmtAnt1LFBRatio.Location = New System.Drawing.Point(58, 33)
        Me.DmtAnt1LFBRatio.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtAnt1LFBRatio.Maximum = 1000.0R
        Me.DmtAnt1LFBRatio.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1LFBRatio.Minimum = 0R
        Me.DmtAnt1LFBRatio.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtAnt1LFBRatio.Name = "DmtAnt1LFBRatio"
        Me.DmtAnt1LFBRatio.ParameterName = "LFB RATIO"
        Me.DmtAnt1LFBRatio.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtAnt1LFBRatio.ParameterUnit = "dB"
        Me.DmtAnt1LFBRatio.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtAnt1LFBRatio.Size = New System.Drawing.Size(192, 64)
        Me.DmtAnt1LFBRatio.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtAnt1LFBRatio.TabIndex = 0
        Me.DmtAnt1LFBRatio.Thickness = 3
        Me.DmtAnt1LFBRatio.Value = Double.NaN
        '
        'TlpColorSensors
        '
        Me.TlpColorSensors.ColumnCount = 9
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.Controls.Add(Me.LblColorLFB1, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorMFB1, 1, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorHFB1, 2, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorLFB2, 3, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorMFB2, 4, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorHFB2, 5, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorLFB3, 6, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorMFB3, 7, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorHFB3, 8, 0)
        Me.TlpColorSensors.Location = New System.Drawing.Point(725, 528)
        Me.TlpColorSensors.Margin = New System.Windows.Forms.Padding(0)
        Me.TlpColorSensors.Name = "TlpColorSensors"
        Me.TlpColorSensors.RowCount = 1
        Me.TlpColorSensors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpColorSensors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TlpColorSensors.Size = New System.Drawing.Size(544, 20)
        Me.TlpColorSensors.TabIndex = 149
        '
        'LblColorLFB1
        '
        Me.LblColorLFB1.AutoSize = True
        Me.LblColorLFB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LblColorLFB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorLFB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorLFB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorLFB1.Location = New System.Drawing.Point(3, 0)
        Me.LblColorLFB1.Name = "LblColorLFB1"
        Me.LblColorLFB1.Size = New System.Drawing.Size(54, 20)
        Me.LblColorLFB1.TabIndex = 173
        Me.LblColorLFB1.Tag = "0"
        Me.LblColorLFB1.Text = "LFB1"
        Me.LblColorLFB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorLFB1, "Probe antenna 1A & 1B - LFB")
        '
        'LblColorMFB1
        '
        Me.LblColorMFB1.AutoSize = True
        Me.LblColorMFB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.LblColorMFB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorMFB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorMFB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorMFB1.Location = New System.Drawing.Point(63, 0)
        Me.LblColorMFB1.Name = "LblColorMFB1"
        Me.LblColorMFB1.Size = New System.Drawing.Size(54, 20)
        Me.LblColorMFB1.TabIndex = 172
        Me.LblColorMFB1.Tag = "2"
        Me.LblColorMFB1.Text = "MFB1"
        Me.LblColorMFB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorMFB1, "Probe antenna 1A & 1B - MFB")
        '
        'LblColorHFB1
        '
        Me.LblColorHFB1.AutoSize = True
        Me.LblColorHFB1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblColorHFB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorHFB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorHFB1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorHFB1.Location = New System.Drawing.Point(123, 0)
        Me.LblColorHFB1.Name = "LblColorHFB1"
        Me.LblColorHFB1.Size = New System.Drawing.Size(54, 20)
        Me.LblColorHFB1.TabIndex = 175
        Me.LblColorHFB1.Tag = "4"
        Me.LblColorHFB1.Text = "HFB1"
        Me.LblColorHFB1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorHFB1, "Probe antenna 1A & 1B - HFB")
        '
        'LblColorLFB2
        '
        Me.LblColorLFB2.AutoSize = True
        Me.LblColorLFB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.LblColorLFB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorLFB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorLFB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorLFB2.Location = New System.Drawing.Point(183, 0)
        Me.LblColorLFB2.Name = "LblColorLFB2"
        Me.LblColorLFB2.Size = New System.Drawing.Size(54, 20)
        Me.LblColorLFB2.TabIndex = 174
        Me.LblColorLFB2.Tag = "6"
        Me.LblColorLFB2.Text = "LFB2"
        Me.LblColorLFB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorLFB2, "Probe antenna 2A & 2B - LFB")
        '
        'LblColorMFB2
        '
        Me.LblColorMFB2.AutoSize = True
        Me.LblColorMFB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.LblColorMFB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorMFB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorMFB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorMFB2.Location = New System.Drawing.Point(243, 0)
        Me.LblColorMFB2.Name = "LblColorMFB2"
        Me.LblColorMFB2.Size = New System.Drawing.Size(54, 20)
        Me.LblColorMFB2.TabIndex = 171
        Me.LblColorMFB2.Tag = "8"
        Me.LblColorMFB2.Text = "MFB2"
        Me.LblColorMFB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorMFB2, "Probe antenna 2A & 2B - MFB")
        '
        'LblColorHFB2
        '
        Me.LblColorHFB2.AutoSize = True
        Me.LblColorHFB2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.LblColorHFB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorHFB2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorHFB2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorHFB2.Location = New System.Drawing.Point(303, 0)
        Me.LblColorHFB2.Name = "LblColorHFB2"
        Me.LblColorHFB2.Size = New System.Drawing.Size(54, 20)
        Me.LblColorHFB2.TabIndex = 168
        Me.LblColorHFB2.Tag = "10"
        Me.LblColorHFB2.Text = "HFB2"
        Me.LblColorHFB2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorHFB2, "Probe antenna 2A & 2B - HFB")
        '
        'LblColorLFB3
        '
        Me.LblColorLFB3.AutoSize = True
        Me.LblColorLFB3.BackColor = System.Drawing.SystemColors.Highlight
        Me.LblColorLFB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorLFB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorLFB3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorLFB3.Location = New System.Drawing.Point(363, 0)
        Me.LblColorLFB3.Name = "LblColorLFB3"
        Me.LblColorLFB3.Size = New System.Drawing.Size(54, 20)
        Me.LblColorLFB3.TabIndex = 167
        Me.LblColorLFB3.Tag = "12"
        Me.LblColorLFB3.Text = "LFB3"
        Me.LblColorLFB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorLFB3, "Probe antenna 3A & 3B - LFB")
        '
        'LblColorMFB3
        '
        Me.LblColorMFB3.AutoSize = True
        Me.LblColorMFB3.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.LblColorMFB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorMFB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorMFB3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorMFB3.Location = New System.Drawing.Point(423, 0)
        Me.LblColorMFB3.Name = "LblColorMFB3"
        Me.LblColorMFB3.Size = New System.Drawing.Size(54, 20)
        Me.LblColorMFB3.TabIndex = 170
        Me.LblColorMFB3.Tag = "14"
        Me.LblColorMFB3.Text = "MFB3"
        Me.LblColorMFB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorMFB3, "Probe antenna 3A & 3B - MFB")
        '
        'LblColorHFB3
        '
        Me.LblColorHFB3.AutoSize = True
        Me.LblColorHFB3.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.LblColorHFB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorHFB3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorHFB3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorHFB3.Location = New System.Drawing.Point(483, 0)
        Me.LblColorHFB3.Name = "LblColorHFB3"
        Me.LblColorHFB3.Size = New System.Drawing.Size(58, 20)
        Me.LblColorHFB3.TabIndex = 169
        Me.LblColorHFB3.Tag = "16"
        Me.LblColorHFB3.Text = "HFB3"
        Me.LblColorHFB3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorHFB3, "Probe antenna 3A & 3B - HFB")
        '
        'HTRQuickViewPDD
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.VlaProbeAnt)
        Me.Controls.Add(Me.TlpColorSensors)
        Me.Controls.Add(Me.DmtAnt1HFBEPPC)
        Me.Controls.Add(Me.DmtAnt1HFBRatio)
        Me.Controls.Add(Me.DmtAnt1MFBEPPC)
        Me.Controls.Add(Me.DmtAnt1MFBRatio)
        Me.Controls.Add(Me.DmtAnt1LFBEPPC)
        Me.Controls.Add(Me.DmtAnt1LFBRatio)
        Me.Controls.Add(Me.ChtKinetic)
        Me.Controls.Add(Me.DmtAnt3HFBEPPC)
        Me.Controls.Add(Me.DmtAnt3HFBRatio)
        Me.Controls.Add(Me.DmtAnt2HFBEPPC)
        Me.Controls.Add(Me.DmtAnt2HFBRatio)
        Me.Controls.Add(Me.DmtAnt3MFBEPPC)
        Me.Controls.Add(Me.DmtAnt3MFBRatio)
        Me.Controls.Add(Me.DmtAnt2MFBEPPC)
        Me.Controls.Add(Me.DmtAnt2MFBRatio)
        Me.Controls.Add(Me.DmtAnt3LFBEPPC)
        Me.Controls.Add(Me.DmtAnt3LFBRatio)
        Me.Controls.Add(Me.DmtAnt2LFBEPPC)
        Me.Controls.Add(Me.DmtAnt2LFBRatio)
        Me.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Name = "HTRQuickViewPDD"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt1LFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt1MFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt1HFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt2LFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt2MFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt2HFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt3LFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt3MFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscAnt3HFB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtKinetic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpColorSensors.ResumeLayout(False)
        Me.TlpColorSensors.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DmtAnt2LFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt2MFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt2HFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt2LFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt2MFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt2HFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt3LFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt3MFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt3HFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt3LFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt3MFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt3HFBEPPC As GUIComponents.DynMeas
    Friend WithEvents BscAnt1LFB As BindingSource
    Friend WithEvents BscAnt1MFB As BindingSource
    Friend WithEvents BscAnt1HFB As BindingSource
    Friend WithEvents BscAnt2LFB As BindingSource
    Friend WithEvents BscAnt2MFB As BindingSource
    Friend WithEvents BscAnt2HFB As BindingSource
    Friend WithEvents BscAnt3LFB As BindingSource
    Friend WithEvents BscAnt3MFB As BindingSource
    Friend WithEvents BscAnt3HFB As BindingSource
    Friend WithEvents ChtKinetic As DataVisualization.Charting.Chart
    Friend WithEvents VlaProbeAnt As VerLabel
    Friend WithEvents DmtAnt1HFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt1HFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt1MFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt1MFBRatio As GUIComponents.DynMeas
    Friend WithEvents DmtAnt1LFBEPPC As GUIComponents.DynMeas
    Friend WithEvents DmtAnt1LFBRatio As GUIComponents.DynMeas
    Friend WithEvents BscGraph As BindingSource
    Protected Friend WithEvents TlpColorSensors As TableLayoutPanel
    Protected Friend WithEvents LblColorHFB1 As Label
    Protected Friend WithEvents LblColorLFB2 As Label
    Protected Friend WithEvents LblColorLFB1 As Label
    Protected Friend WithEvents LblColorMFB1 As Label
    Protected Friend WithEvents LblColorMFB2 As Label
    Protected Friend WithEvents LblColorMFB3 As Label
    Protected Friend WithEvents LblColorHFB3 As Label
    Protected Friend WithEvents LblColorHFB2 As Label
    Protected Friend WithEvents LblColorLFB3 As Label
    Friend WithEvents ToolTipInfo As ToolTip
End Class
