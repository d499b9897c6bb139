Imports System.Windows.Forms.DataVisualization.Charting
Imports DB_GUI_SWG

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class HTRQuickViewSAW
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
        Me.DmtSensor1 = New GUIComponents.DynMeas()
        Me.BscSAW1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor2 = New GUIComponents.DynMeas()
        Me.BscSAW2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor3 = New GUIComponents.DynMeas()
        Me.BscSAW3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor4 = New GUIComponents.DynMeas()
        Me.BscSAW4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor5 = New GUIComponents.DynMeas()
        Me.BscSAW5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor6 = New GUIComponents.DynMeas()
        Me.BscSAW6 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor7 = New GUIComponents.DynMeas()
        Me.BscSAW7 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor8 = New GUIComponents.DynMeas()
        Me.BscSAW8 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor9 = New GUIComponents.DynMeas()
        Me.BscSAW9 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor10 = New GUIComponents.DynMeas()
        Me.BscSAW10 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor11 = New GUIComponents.DynMeas()
        Me.BscSAW11 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor12 = New GUIComponents.DynMeas()
        Me.BscSAW12 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor13 = New GUIComponents.DynMeas()
        Me.BscSAW13 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor14 = New GUIComponents.DynMeas()
        Me.BscSAW14 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor15 = New GUIComponents.DynMeas()
        Me.BscSAW15 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor16 = New GUIComponents.DynMeas()
        Me.BscSAW16 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor17 = New GUIComponents.DynMeas()
        Me.BscSAW17 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DmtSensor18 = New GUIComponents.DynMeas()
        Me.BscSAW18 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChtKinetic = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.BscGraph = New System.Windows.Forms.BindingSource(Me.components)
        Me.VlbGroupA = New GUIComponents.VerLabel()
        Me.TlpColorSensors = New System.Windows.Forms.TableLayoutPanel()
        Me.LblColorSensor12 = New System.Windows.Forms.Label()
        Me.LblColorSensor13 = New System.Windows.Forms.Label()
        Me.LblColorSensor10 = New System.Windows.Forms.Label()
        Me.LblColorSensor11 = New System.Windows.Forms.Label()
        Me.LblColorSensor14 = New System.Windows.Forms.Label()
        Me.LblColorSensor17 = New System.Windows.Forms.Label()
        Me.LblColorSensor18 = New System.Windows.Forms.Label()
        Me.LblColorSensor15 = New System.Windows.Forms.Label()
        Me.LblColorSensor16 = New System.Windows.Forms.Label()
        Me.LblColorSensor3 = New System.Windows.Forms.Label()
        Me.LblColorSensor4 = New System.Windows.Forms.Label()
        Me.LblColorSensor1 = New System.Windows.Forms.Label()
        Me.LblColorSensor2 = New System.Windows.Forms.Label()
        Me.LblColorSensor5 = New System.Windows.Forms.Label()
        Me.LblColorSensor8 = New System.Windows.Forms.Label()
        Me.LblColorSensor9 = New System.Windows.Forms.Label()
        Me.LblColorSensor6 = New System.Windows.Forms.Label()
        Me.LblColorSensor7 = New System.Windows.Forms.Label()
        Me.ToolTipInfo = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscSAW18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChtKinetic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BscGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlpColorSensors.SuspendLayout()
        Me.SuspendLayout()
        '
        'DmtSensor1
        '
        Me.DmtSensor1.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor1.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW1, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor1.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW1, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor1.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW1, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor1.DecimalPlaces = 1
        Me.DmtSensor1.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor1.Location = New System.Drawing.Point(58, 33)
        Me.DmtSensor1.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor1.Maximum = 150.0R
        Me.DmtSensor1.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor1.Minimum = -30.0R
        Me.DmtSensor1.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor1.Name = "DmtSensor1"
        Me.DmtSensor1.ParameterName = "PARAMETER"
        Me.DmtSensor1.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor1.ParameterUnit = "°C"
        Me.DmtSensor1.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor1.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor1.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor1.TabIndex = 0
        Me.DmtSensor1.Thickness = 3
        Me.DmtSensor1.Value = Double.NaN
        '
        'BscSAW1
        '
        Me.BscSAW1.DataMember = "HTR_SAW"
        Me.BscSAW1.DataSource = Me.DtsGUI
        Me.BscSAW1.Filter = "ID = 0"
        '
        'DmtSensor2
        '
        Me.DmtSensor2.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor2.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW2, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor2.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW2, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor2.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW2, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor2.DecimalPlaces = 1
        Me.DmtSensor2.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor2.Location = New System.Drawing.Point(288, 33)
        Me.DmtSensor2.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor2.Maximum = 150.0R
        Me.DmtSensor2.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor2.Minimum = -30.0R
        Me.DmtSensor2.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor2.Name = "DmtSensor2"
        Me.DmtSensor2.ParameterName = "PARAMETER"
        Me.DmtSensor2.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor2.ParameterUnit = "°C"
        Me.DmtSensor2.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor2.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor2.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor2.TabIndex = 1
        Me.DmtSensor2.Thickness = 3
        Me.DmtSensor2.Value = Double.NaN
        '
        'BscSAW2
        '
        Me.BscSAW2.DataMember = "HTR_SAW"
        Me.BscSAW2.DataSource = Me.DtsGUI
        Me.BscSAW2.Filter = "ID = 0"
        '
        'DmtSensor3
        '
        Me.DmtSensor3.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor3.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW3, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor3.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW3, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor3.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW3, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor3.DecimalPlaces = 1
        Me.DmtSensor3.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor3.Location = New System.Drawing.Point(518, 33)
        Me.DmtSensor3.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor3.Maximum = 150.0R
        Me.DmtSensor3.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor3.Minimum = -30.0R
        Me.DmtSensor3.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor3.Name = "DmtSensor3"
        Me.DmtSensor3.ParameterName = "PARAMETER"
        Me.DmtSensor3.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor3.ParameterUnit = "°C"
        Me.DmtSensor3.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor3.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor3.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor3.TabIndex = 2
        Me.DmtSensor3.Thickness = 3
        Me.DmtSensor3.Value = Double.NaN
        '
        'BscSAW3
        '
        Me.BscSAW3.DataMember = "HTR_SAW"
        Me.BscSAW3.DataSource = Me.DtsGUI
        Me.BscSAW3.Filter = "ID = 0"
        '
        'DmtSensor4
        '
        Me.DmtSensor4.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor4.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW4, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor4.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW4, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor4.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW4, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor4.DecimalPlaces = 1
        Me.DmtSensor4.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor4.Location = New System.Drawing.Point(58, 125)
        Me.DmtSensor4.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor4.Maximum = 150.0R
        Me.DmtSensor4.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor4.Minimum = -30.0R
        Me.DmtSensor4.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor4.Name = "DmtSensor4"
        Me.DmtSensor4.ParameterName = "PARAMETER"
        Me.DmtSensor4.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor4.ParameterUnit = "°C"
        Me.DmtSensor4.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor4.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor4.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor4.TabIndex = 3
        Me.DmtSensor4.Thickness = 3
        Me.DmtSensor4.Value = Double.NaN
        '
        'BscSAW4
        '
        Me.BscSAW4.DataMember = "HTR_SAW"
        Me.BscSAW4.DataSource = Me.DtsGUI
        Me.BscSAW4.Filter = "ID = 0"
        '
        'DmtSensor5
        '
        Me.DmtSensor5.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor5.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW5, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor5.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW5, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor5.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW5, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor5.DecimalPlaces = 1
        Me.DmtSensor5.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor5.Location = New System.Drawing.Point(288, 125)
        Me.DmtSensor5.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor5.Maximum = 150.0R
        Me.DmtSensor5.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor5.Minimum = -30.0R
        Me.DmtSensor5.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor5.Name = "DmtSensor5"
        Me.DmtSensor5.ParameterName = "PARAMETER"
        Me.DmtSensor5.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor5.ParameterUnit = "°C"
        Me.DmtSensor5.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor5.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor5.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor5.TabIndex = 4
        Me.DmtSensor5.Thickness = 3
        Me.DmtSensor5.Value = Double.NaN
        '
        'BscSAW5
        '
        Me.BscSAW5.DataMember = "HTR_SAW"
        Me.BscSAW5.DataSource = Me.DtsGUI
        Me.BscSAW5.Filter = "ID = 0"
        '
        'DmtSensor6
        '
        Me.DmtSensor6.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor6.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW6, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor6.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW6, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor6.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW6, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor6.DecimalPlaces = 1
        Me.DmtSensor6.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor6.Location = New System.Drawing.Point(518, 125)
        Me.DmtSensor6.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor6.Maximum = 150.0R
        Me.DmtSensor6.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor6.Minimum = -30.0R
        Me.DmtSensor6.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor6.Name = "DmtSensor6"
        Me.DmtSensor6.ParameterName = "PARAMETER"
        Me.DmtSensor6.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor6.ParameterUnit = "°C"
        Me.DmtSensor6.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor6.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor6.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor6.TabIndex = 5
        Me.DmtSensor6.Thickness = 3
        Me.DmtSensor6.Value = Double.NaN
        '
        'BscSAW6
        '
        Me.BscSAW6.DataMember = "HTR_SAW"
        Me.BscSAW6.DataSource = Me.DtsGUI
        Me.BscSAW6.Filter = "ID = 0"
        '
        'DmtSensor7
        '
        Me.DmtSensor7.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor7.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW7, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor7.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW7, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor7.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW7, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor7.DecimalPlaces = 1
        Me.DmtSensor7.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor7.Location = New System.Drawing.Point(58, 217)
        Me.DmtSensor7.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor7.Maximum = 150.0R
        Me.DmtSensor7.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor7.Minimum = -30.0R
        Me.DmtSensor7.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor7.Name = "DmtSensor7"
        Me.DmtSensor7.ParameterName = "PARAMETER"
        Me.DmtSensor7.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor7.ParameterUnit = "°C"
        Me.DmtSensor7.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor7.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor7.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor7.TabIndex = 6
        Me.DmtSensor7.Thickness = 3
        Me.DmtSensor7.Value = Double.NaN
        '
        'BscSAW7
        '
        Me.BscSAW7.DataMember = "HTR_SAW"
        Me.BscSAW7.DataSource = Me.DtsGUI
        Me.BscSAW7.Filter = "ID = 0"
        '
        'DmtSensor8
        '
        Me.DmtSensor8.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor8.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW8, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor8.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW8, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor8.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW8, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor8.DecimalPlaces = 1
        Me.DmtSensor8.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor8.Location = New System.Drawing.Point(288, 217)
        Me.DmtSensor8.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor8.Maximum = 150.0R
        Me.DmtSensor8.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor8.Minimum = -30.0R
        Me.DmtSensor8.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor8.Name = "DmtSensor8"
        Me.DmtSensor8.ParameterName = "PARAMETER"
        Me.DmtSensor8.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor8.ParameterUnit = "°C"
        Me.DmtSensor8.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor8.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor8.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor8.TabIndex = 7
        Me.DmtSensor8.Thickness = 3
        Me.DmtSensor8.Value = Double.NaN
        '
        'BscSAW8
        '
        Me.BscSAW8.DataMember = "HTR_SAW"
        Me.BscSAW8.DataSource = Me.DtsGUI
        Me.BscSAW8.Filter = "ID = 0"
        '
        'DmtSensor9
        '
        Me.DmtSensor9.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor9.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW9, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor9.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW9, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor9.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW9, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor9.DecimalPlaces = 1
        Me.DmtSensor9.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor9.Location = New System.Drawing.Point(518, 217)
        Me.DmtSensor9.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor9.Maximum = 150.0R
        Me.DmtSensor9.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor9.Minimum = -30.0R
        Me.DmtSensor9.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor9.Name = "DmtSensor9"
        Me.DmtSensor9.ParameterName = "PARAMETER"
        Me.DmtSensor9.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor9.ParameterUnit = "°C"
        Me.DmtSensor9.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor9.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor9.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor9.TabIndex = 8
        Me.DmtSensor9.Thickness = 3
        Me.DmtSensor9.Value = Double.NaN
        '
        'BscSAW9
        '
        Me.BscSAW9.DataMember = "HTR_SAW"
        Me.BscSAW9.DataSource = Me.DtsGUI
        Me.BscSAW9.Filter = "ID = 0"
        '
        'DmtSensor10
        '
        Me.DmtSensor10.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor10.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW10, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor10.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW10, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor10.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW10, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor10.DecimalPlaces = 1
        Me.DmtSensor10.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor10.Location = New System.Drawing.Point(58, 309)
        Me.DmtSensor10.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor10.Maximum = 150.0R
        Me.DmtSensor10.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor10.Minimum = -30.0R
        Me.DmtSensor10.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor10.Name = "DmtSensor10"
        Me.DmtSensor10.ParameterName = "PARAMETER"
        Me.DmtSensor10.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor10.ParameterUnit = "°C"
        Me.DmtSensor10.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor10.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor10.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor10.TabIndex = 9
        Me.DmtSensor10.Thickness = 3
        Me.DmtSensor10.Value = Double.NaN
        '
        'BscSAW10
        '
        Me.BscSAW10.DataMember = "HTR_SAW"
        Me.BscSAW10.DataSource = Me.DtsGUI
        Me.BscSAW10.Filter = "ID = 0"
        '
        'DmtSensor11
        '
        Me.DmtSensor11.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor11.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW11, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor11.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW11, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor11.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW11, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor11.DecimalPlaces = 1
        Me.DmtSensor11.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor11.Location = New System.Drawing.Point(288, 309)
        Me.DmtSensor11.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor11.Maximum = 150.0R
        Me.DmtSensor11.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor11.Minimum = -30.0R
        Me.DmtSensor11.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor11.Name = "DmtSensor11"
        Me.DmtSensor11.ParameterName = "PARAMETER"
        Me.DmtSensor11.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor11.ParameterUnit = "°C"
        Me.DmtSensor11.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor11.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor11.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor11.TabIndex = 10
        Me.DmtSensor11.Thickness = 3
        Me.DmtSensor11.Value = Double.NaN
        '
        'BscSAW11
        '
        Me.BscSAW11.DataMember = "HTR_SAW"
        Me.BscSAW11.DataSource = Me.DtsGUI
        Me.BscSAW11.Filter = "ID = 0"
        '
        'DmtSensor12
        '
        Me.DmtSensor12.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor12.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW12, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor12.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW12, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor12.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW12, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor12.DecimalPlaces = 1
        Me.DmtSensor12.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor12.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor12.Location = New System.Drawing.Point(518, 309)
        Me.DmtSensor12.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor12.Maximum = 150.0R
        Me.DmtSensor12.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor12.Minimum = -30.0R
        Me.DmtSensor12.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor12.Name = "DmtSensor12"
        Me.DmtSensor12.ParameterName = "PARAMETER"
        Me.DmtSensor12.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor12.ParameterUnit = "°C"
        Me.DmtSensor12.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor12.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor12.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor12.TabIndex = 11
        Me.DmtSensor12.Thickness = 3
        Me.DmtSensor12.Value = Double.NaN
        '
        'BscSAW12
        '
        Me.BscSAW12.DataMember = "HTR_SAW"
        Me.BscSAW12.DataSource = Me.DtsGUI
        Me.BscSAW12.Filter = "ID = 0"
        '
        'DmtSensor13
        '
        Me.DmtSensor13.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor13.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW13, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor13.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW13, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor13.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW13, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor13.DecimalPlaces = 1
        Me.DmtSensor13.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor13.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor13.Location = New System.Drawing.Point(58, 401)
        Me.DmtSensor13.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor13.Maximum = 150.0R
        Me.DmtSensor13.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor13.Minimum = -30.0R
        Me.DmtSensor13.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor13.Name = "DmtSensor13"
        Me.DmtSensor13.ParameterName = "PARAMETER"
        Me.DmtSensor13.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor13.ParameterUnit = "°C"
        Me.DmtSensor13.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor13.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor13.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor13.TabIndex = 12
        Me.DmtSensor13.Thickness = 3
        Me.DmtSensor13.Value = Double.NaN
        '
        'BscSAW13
        '
        Me.BscSAW13.DataMember = "HTR_SAW"
        Me.BscSAW13.DataSource = Me.DtsGUI
        Me.BscSAW13.Filter = "ID = 0"
        '
        'DmtSensor14
        '
        Me.DmtSensor14.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor14.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW14, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor14.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW14, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor14.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW14, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor14.DecimalPlaces = 1
        Me.DmtSensor14.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor14.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor14.Location = New System.Drawing.Point(288, 401)
        Me.DmtSensor14.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor14.Maximum = 150.0R
        Me.DmtSensor14.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor14.Minimum = -30.0R
        Me.DmtSensor14.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor14.Name = "DmtSensor14"
        Me.DmtSensor14.ParameterName = "PARAMETER"
        Me.DmtSensor14.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor14.ParameterUnit = "°C"
        Me.DmtSensor14.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor14.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor14.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor14.TabIndex = 13
        Me.DmtSensor14.Thickness = 3
        Me.DmtSensor14.Value = Double.NaN
        '
        'BscSAW14
        '
        Me.BscSAW14.DataMember = "HTR_SAW"
        Me.BscSAW14.DataSource = Me.DtsGUI
        Me.BscSAW14.Filter = "ID = 0"
        '
        'DmtSensor15
        '
        Me.DmtSensor15.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor15.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW15, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor15.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW15, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor15.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW15, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor15.DecimalPlaces = 1
        Me.DmtSensor15.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor15.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor15.Location = New System.Drawing.Point(518, 401)
        Me.DmtSensor15.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor15.Maximum = 150.0R
        Me.DmtSensor15.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor15.Minimum = -30.0R
        Me.DmtSensor15.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor15.Name = "DmtSensor15"
        Me.DmtSensor15.ParameterName = "PARAMETER"
        Me.DmtSensor15.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor15.ParameterUnit = "°C"
        Me.DmtSensor15.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor15.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor15.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor15.TabIndex = 14
        Me.DmtSensor15.Thickness = 3
        Me.DmtSensor15.Value = Double.NaN
        '
        'BscSAW15
        '
        Me.BscSAW15.DataMember = "HTR_SAW"
        Me.BscSAW15.DataSource = Me.DtsGUI
        Me.BscSAW15.Filter = "ID = 0"
        '
        'DmtSensor16
        '
        Me.DmtSensor16.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor16.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW16, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor16.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW16, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor16.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW16, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor16.DecimalPlaces = 1
        Me.DmtSensor16.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor16.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor16.Location = New System.Drawing.Point(58, 493)
        Me.DmtSensor16.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor16.Maximum = 150.0R
        Me.DmtSensor16.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor16.Minimum = -30.0R
        Me.DmtSensor16.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor16.Name = "DmtSensor16"
        Me.DmtSensor16.ParameterName = "PARAMETER"
        Me.DmtSensor16.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor16.ParameterUnit = "°C"
        Me.DmtSensor16.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor16.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor16.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor16.TabIndex = 15
        Me.DmtSensor16.Thickness = 3
        Me.DmtSensor16.Value = Double.NaN
        '
        'BscSAW16
        '
        Me.BscSAW16.DataMember = "HTR_SAW"
        Me.BscSAW16.DataSource = Me.DtsGUI
        Me.BscSAW16.Filter = "ID = 0"
        '
        'DmtSensor17
        '
        Me.DmtSensor17.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor17.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW17, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor17.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW17, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor17.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW17, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor17.DecimalPlaces = 1
        Me.DmtSensor17.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor17.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor17.Location = New System.Drawing.Point(288, 493)
        Me.DmtSensor17.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor17.Maximum = 150.0R
        Me.DmtSensor17.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor17.Minimum = -30.0R
        Me.DmtSensor17.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor17.Name = "DmtSensor17"
        Me.DmtSensor17.ParameterName = "PARAMETER"
        Me.DmtSensor17.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor17.ParameterUnit = "°C"
        Me.DmtSensor17.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor17.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor17.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor17.TabIndex = 16
        Me.DmtSensor17.Thickness = 3
        Me.DmtSensor17.Value = Double.NaN
        '
        'BscSAW17
        '
        Me.BscSAW17.DataMember = "HTR_SAW"
        Me.BscSAW17.DataSource = Me.DtsGUI
        Me.BscSAW17.Filter = "ID = 0"
        '
        'DmtSensor18
        '
        Me.DmtSensor18.BackColor = System.Drawing.Color.Transparent
        Me.DmtSensor18.DataBindings.Add(New System.Windows.Forms.Binding("Enabled", Me.BscSAW18, "Configured", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor18.DataBindings.Add(New System.Windows.Forms.Binding("ParameterName", Me.BscSAW18, "SAWName", True, System.Windows.Forms.DataSourceUpdateMode.Never))
        Me.DmtSensor18.DataBindings.Add(New System.Windows.Forms.Binding("Value", Me.BscSAW18, "MeasTemp", True, System.Windows.Forms.DataSourceUpdateMode.Never, Double.NaN, "N1"))
        Me.DmtSensor18.DecimalPlaces = 1
        Me.DmtSensor18.FillColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor18.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DmtSensor18.Location = New System.Drawing.Point(518, 493)
        Me.DmtSensor18.Margin = New System.Windows.Forms.Padding(0)
        Me.DmtSensor18.Maximum = 150.0R
        Me.DmtSensor18.MaximumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor18.Minimum = -30.0R
        Me.DmtSensor18.MinimumSize = New System.Drawing.Size(192, 64)
        Me.DmtSensor18.Name = "DmtSensor18"
        Me.DmtSensor18.ParameterName = "PARAMETER"
        Me.DmtSensor18.ParameterNameForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DmtSensor18.ParameterUnit = "°C"
        Me.DmtSensor18.ProgressColor = System.Drawing.SystemColors.Highlight
        Me.DmtSensor18.Size = New System.Drawing.Size(192, 64)
        Me.DmtSensor18.StatusColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.DmtSensor18.TabIndex = 17
        Me.DmtSensor18.Thickness = 3
        Me.DmtSensor18.Value = Double.NaN
        '
        'BscSAW18
        '
        Me.BscSAW18.DataMember = "HTR_SAW"
        Me.BscSAW18.DataSource = Me.DtsGUI
        Me.BscSAW18.Filter = "ID = 0"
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
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea1.AxisX.ScrollBar.Size = 15.0R
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.IsMarginVisible = False
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LabelStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisY.LabelStyle.Format = "N2"
        ChartArea1.AxisY.LabelStyle.Interval = 0R
        ChartArea1.AxisY.LabelStyle.IntervalOffset = 0R
        ChartArea1.AxisY.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.Interval = 0R
        ChartArea1.AxisY.MajorGrid.IntervalOffset = 0R
        ChartArea1.AxisY.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        ChartArea1.AxisY.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.AxisY.MajorTickMark.Interval = 0R
        ChartArea1.AxisY.MajorTickMark.IntervalOffset = 0R
        ChartArea1.AxisY.MajorTickMark.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.MajorTickMark.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.MajorTickMark.LineColor = System.Drawing.Color.Transparent
        ChartArea1.AxisY.ScrollBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        ChartArea1.AxisY.ScrollBar.Size = 15.0R
        ChartArea1.AxisY.Title = "TEMPERATURE (°C)"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Century Gothic", 9.0!)
        ChartArea1.AxisY.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.CursorX.IsUserSelectionEnabled = True
        ChartArea1.CursorY.IsUserSelectionEnabled = True
        ChartArea1.IsSameFontSizeForAllAxes = True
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
        Series1.Name = "SAW1"
        Series1.XValueMember = "DateSAW01"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValueMembers = "ValueSAW01"
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChaSeries"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(12, Byte), Integer))
        Series2.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(12, Byte), Integer))
        Series2.MarkerSize = 6
        Series2.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series2.Name = "SAW2"
        Series2.XValueMember = "DateSAW02"
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YValueMembers = "ValueSAW02"
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChaSeries"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(0, Byte), Integer))
        Series3.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(0, Byte), Integer))
        Series3.MarkerSize = 6
        Series3.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series3.Name = "SAW3"
        Series3.XValueMember = "DateSAW03"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series3.YValueMembers = "ValueSAW03"
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series4.BorderWidth = 2
        Series4.ChartArea = "ChaSeries"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Color = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(10, Byte), Integer))
        Series4.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(10, Byte), Integer))
        Series4.MarkerSize = 6
        Series4.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series4.Name = "SAW4"
        Series4.XValueMember = "DateSAW04"
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series4.YValueMembers = "ValueSAW04"
        Series4.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series5.BorderWidth = 2
        Series5.ChartArea = "ChaSeries"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Color = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(12, Byte), Integer))
        Series5.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(12, Byte), Integer))
        Series5.MarkerSize = 6
        Series5.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series5.Name = "SAW5"
        Series5.XValueMember = "DateSAW05"
        Series5.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series5.YValueMembers = "ValueSAW05"
        Series5.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series6.BorderWidth = 2
        Series6.ChartArea = "ChaSeries"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series6.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(166, Byte), Integer))
        Series6.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(166, Byte), Integer))
        Series6.MarkerSize = 6
        Series6.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series6.Name = "SAW6"
        Series6.XValueMember = "DateSAW06"
        Series6.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series6.YValueMembers = "ValueSAW06"
        Series6.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series7.BorderWidth = 2
        Series7.ChartArea = "ChaSeries"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series7.Color = System.Drawing.SystemColors.Highlight
        Series7.MarkerColor = System.Drawing.Color.White
        Series7.MarkerSize = 6
        Series7.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series7.Name = "SAW7"
        Series7.XValueMember = "DateSAW07"
        Series7.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series7.YValueMembers = "ValueSAW07"
        Series7.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series8.BorderWidth = 2
        Series8.ChartArea = "ChaSeries"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series8.Color = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(228, Byte), Integer))
        Series8.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(228, Byte), Integer))
        Series8.MarkerSize = 6
        Series8.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series8.Name = "SAW8"
        Series8.XValueMember = "DateSAW08"
        Series8.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series8.YValueMembers = "ValueSAW08"
        Series8.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series9.BorderWidth = 2
        Series9.ChartArea = "ChaSeries"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series9.Color = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(152, Byte), Integer))
        Series9.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(152, Byte), Integer))
        Series9.MarkerSize = 6
        Series9.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series9.Name = "SAW9"
        Series9.XValueMember = "DateSAW09"
        Series9.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series9.YValueMembers = "ValueSAW09"
        Series9.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series10.BorderWidth = 2
        Series10.ChartArea = "ChaSeries"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series10.Color = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(140, Byte), Integer))
        Series10.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(140, Byte), Integer))
        Series10.MarkerSize = 6
        Series10.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series10.Name = "SAW10"
        Series10.XValueMember = "DateSAW10"
        Series10.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series10.YValueMembers = "ValueSAW10"
        Series10.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series11.BorderWidth = 2
        Series11.ChartArea = "ChaSeries"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series11.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Series11.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Series11.MarkerSize = 6
        Series11.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series11.Name = "SAW11"
        Series11.XValueMember = "DateSAW11"
        Series11.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series11.YValueMembers = "ValueSAW11"
        Series11.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series12.BorderWidth = 2
        Series12.ChartArea = "ChaSeries"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series12.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(76, Byte), Integer))
        Series12.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(76, Byte), Integer))
        Series12.MarkerSize = 6
        Series12.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series12.Name = "SAW12"
        Series12.XValueMember = "DateSAW12"
        Series12.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series12.YValueMembers = "ValueSAW12"
        Series12.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series13.BorderWidth = 2
        Series13.ChartArea = "ChaSeries"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series13.Color = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(115, Byte), Integer))
        Series13.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(115, Byte), Integer))
        Series13.MarkerSize = 6
        Series13.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series13.Name = "SAW13"
        Series13.XValueMember = "DateSAW13"
        Series13.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series13.YValueMembers = "ValueSAW13"
        Series13.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series14.BorderWidth = 2
        Series14.ChartArea = "ChaSeries"
        Series14.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series14.Color = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer))
        Series14.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer))
        Series14.MarkerSize = 6
        Series14.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series14.Name = "SAW14"
        Series14.XValueMember = "DateSAW14"
        Series14.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series14.YValueMembers = "ValueSAW14"
        Series14.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series15.BorderWidth = 2
        Series15.ChartArea = "ChaSeries"
        Series15.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series15.Color = System.Drawing.Color.DarkOrange
        Series15.MarkerColor = System.Drawing.Color.DarkOrange
        Series15.MarkerSize = 6
        Series15.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series15.Name = "SAW15"
        Series15.XValueMember = "DateSAW15"
        Series15.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series15.YValueMembers = "ValueSAW15"
        Series15.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series16.BorderWidth = 2
        Series16.ChartArea = "ChaSeries"
        Series16.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series16.Color = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Series16.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Series16.MarkerSize = 6
        Series16.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series16.Name = "SAW16"
        Series16.XValueMember = "DateSAW16"
        Series16.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series16.YValueMembers = "ValueSAW16"
        Series16.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series17.BorderWidth = 2
        Series17.ChartArea = "ChaSeries"
        Series17.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series17.Color = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(0, Byte), Integer))
        Series17.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(0, Byte), Integer))
        Series17.MarkerSize = 6
        Series17.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series17.Name = "SAW17"
        Series17.XValueMember = "DateSAW17"
        Series17.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series17.YValueMembers = "ValueSAW17"
        Series17.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series18.BorderWidth = 2
        Series18.ChartArea = "ChaSeries"
        Series18.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series18.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(195, Byte), Integer))
        Series18.MarkerColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(195, Byte), Integer))
        Series18.MarkerSize = 6
        Series18.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series18.Name = "SAW18"
        Series18.XValueMember = "DateSAW18"
        Series18.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series18.YValueMembers = "ValueSAW18"
        Series18.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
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
        Me.BscGraph.DataMember = "HTR_SAW_MEASURES"
        Me.BscGraph.DataSource = Me.DtsGUI
        Me.BscGraph.Filter = "SN_HTR = 0"
        '
        'VlbGroupA
        '
        Me.VlbGroupA.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VlbGroupA.ForeColor = System.Drawing.Color.White
        Me.VlbGroupA.Location = New System.Drawing.Point(33, 12)
        Me.VlbGroupA.Name = "VlbGroupA"
        Me.VlbGroupA.Size = New System.Drawing.Size(22, 545)
        Me.VlbGroupA.TabIndex = 18
        Me.VlbGroupA.Text = "GROUP F     GROUP E     GROUP D     GROUP C     GROUP B     GROUP A"
        '
        'TlpColorSensors
        '
        Me.TlpColorSensors.ColumnCount = 18
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.555555!))
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor12, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor13, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor10, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor11, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor14, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor17, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor18, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor15, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor16, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor3, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor4, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor1, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor2, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor5, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor8, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor9, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor6, 0, 0)
        Me.TlpColorSensors.Controls.Add(Me.LblColorSensor7, 0, 0)
        Me.TlpColorSensors.Location = New System.Drawing.Point(725, 528)
        Me.TlpColorSensors.Margin = New System.Windows.Forms.Padding(0)
        Me.TlpColorSensors.Name = "TlpColorSensors"
        Me.TlpColorSensors.RowCount = 1
        Me.TlpColorSensors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TlpColorSensors.Size = New System.Drawing.Size(544, 20)
        Me.TlpColorSensors.TabIndex = 148
        '
        'LblColorSensor12
        '
        Me.LblColorSensor12.AutoSize = True
        Me.LblColorSensor12.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.LblColorSensor12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor12.Location = New System.Drawing.Point(333, 0)
        Me.LblColorSensor12.Name = "LblColorSensor12"
        Me.LblColorSensor12.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor12.TabIndex = 175
        Me.LblColorSensor12.Tag = "11"
        Me.LblColorSensor12.Text = "D3"
        Me.LblColorSensor12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor12, "Group D - Sensor 3")
        '
        'LblColorSensor13
        '
        Me.LblColorSensor13.AutoSize = True
        Me.LblColorSensor13.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(115, Byte), Integer))
        Me.LblColorSensor13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor13.Location = New System.Drawing.Point(363, 0)
        Me.LblColorSensor13.Name = "LblColorSensor13"
        Me.LblColorSensor13.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor13.TabIndex = 174
        Me.LblColorSensor13.Tag = "12"
        Me.LblColorSensor13.Text = "E1"
        Me.LblColorSensor13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor13, "Group E - Sensor 1")
        '
        'LblColorSensor10
        '
        Me.LblColorSensor10.AutoSize = True
        Me.LblColorSensor10.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(140, Byte), Integer))
        Me.LblColorSensor10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor10.Location = New System.Drawing.Point(273, 0)
        Me.LblColorSensor10.Name = "LblColorSensor10"
        Me.LblColorSensor10.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor10.TabIndex = 173
        Me.LblColorSensor10.Tag = "9"
        Me.LblColorSensor10.Text = "D1"
        Me.LblColorSensor10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor10, "Group D - Sensor 1")
        '
        'LblColorSensor11
        '
        Me.LblColorSensor11.AutoSize = True
        Me.LblColorSensor11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.LblColorSensor11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor11.Location = New System.Drawing.Point(303, 0)
        Me.LblColorSensor11.Name = "LblColorSensor11"
        Me.LblColorSensor11.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor11.TabIndex = 172
        Me.LblColorSensor11.Tag = "10"
        Me.LblColorSensor11.Text = "D2"
        Me.LblColorSensor11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor11, "Group D - Sensor 2")
        '
        'LblColorSensor14
        '
        Me.LblColorSensor14.AutoSize = True
        Me.LblColorSensor14.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.LblColorSensor14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor14.Location = New System.Drawing.Point(393, 0)
        Me.LblColorSensor14.Name = "LblColorSensor14"
        Me.LblColorSensor14.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor14.TabIndex = 171
        Me.LblColorSensor14.Tag = "13"
        Me.LblColorSensor14.Text = "E2"
        Me.LblColorSensor14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor14, "Group E - Sensor 2")
        '
        'LblColorSensor17
        '
        Me.LblColorSensor17.AutoSize = True
        Me.LblColorSensor17.BackColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblColorSensor17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor17.Location = New System.Drawing.Point(483, 0)
        Me.LblColorSensor17.Name = "LblColorSensor17"
        Me.LblColorSensor17.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor17.TabIndex = 170
        Me.LblColorSensor17.Tag = "16"
        Me.LblColorSensor17.Text = "F2"
        Me.LblColorSensor17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor17, "Group F - Sensor 2")
        '
        'LblColorSensor18
        '
        Me.LblColorSensor18.AutoSize = True
        Me.LblColorSensor18.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.LblColorSensor18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor18.Location = New System.Drawing.Point(513, 0)
        Me.LblColorSensor18.Name = "LblColorSensor18"
        Me.LblColorSensor18.Size = New System.Drawing.Size(28, 20)
        Me.LblColorSensor18.TabIndex = 169
        Me.LblColorSensor18.Tag = "17"
        Me.LblColorSensor18.Text = "F3"
        Me.LblColorSensor18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor18, "Group F - Sensor 3")
        '
        'LblColorSensor15
        '
        Me.LblColorSensor15.AutoSize = True
        Me.LblColorSensor15.BackColor = System.Drawing.Color.DarkOrange
        Me.LblColorSensor15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor15.Location = New System.Drawing.Point(423, 0)
        Me.LblColorSensor15.Name = "LblColorSensor15"
        Me.LblColorSensor15.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor15.TabIndex = 168
        Me.LblColorSensor15.Tag = "14"
        Me.LblColorSensor15.Text = "E3"
        Me.LblColorSensor15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor15, "Group E - Sensor 3")
        '
        'LblColorSensor16
        '
        Me.LblColorSensor16.AutoSize = True
        Me.LblColorSensor16.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblColorSensor16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor16.Location = New System.Drawing.Point(453, 0)
        Me.LblColorSensor16.Name = "LblColorSensor16"
        Me.LblColorSensor16.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor16.TabIndex = 167
        Me.LblColorSensor16.Tag = "15"
        Me.LblColorSensor16.Text = "F1"
        Me.LblColorSensor16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor16, "Group F - Sensor 1")
        '
        'LblColorSensor3
        '
        Me.LblColorSensor3.AutoSize = True
        Me.LblColorSensor3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblColorSensor3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor3.Location = New System.Drawing.Point(63, 0)
        Me.LblColorSensor3.Name = "LblColorSensor3"
        Me.LblColorSensor3.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor3.TabIndex = 166
        Me.LblColorSensor3.Tag = "2"
        Me.LblColorSensor3.Text = "A3"
        Me.LblColorSensor3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor3, "Group A - Sensor 3")
        '
        'LblColorSensor4
        '
        Me.LblColorSensor4.AutoSize = True
        Me.LblColorSensor4.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.LblColorSensor4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor4.Location = New System.Drawing.Point(93, 0)
        Me.LblColorSensor4.Name = "LblColorSensor4"
        Me.LblColorSensor4.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor4.TabIndex = 165
        Me.LblColorSensor4.Tag = "3"
        Me.LblColorSensor4.Text = "B1"
        Me.LblColorSensor4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor4, "Group B - Sensor 1")
        '
        'LblColorSensor1
        '
        Me.LblColorSensor1.AutoSize = True
        Me.LblColorSensor1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.LblColorSensor1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor1.Location = New System.Drawing.Point(3, 0)
        Me.LblColorSensor1.Name = "LblColorSensor1"
        Me.LblColorSensor1.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor1.TabIndex = 164
        Me.LblColorSensor1.Tag = "0"
        Me.LblColorSensor1.Text = "A1"
        Me.LblColorSensor1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor1, "Group A - Sensor 1")
        '
        'LblColorSensor2
        '
        Me.LblColorSensor2.AutoSize = True
        Me.LblColorSensor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.LblColorSensor2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor2.Location = New System.Drawing.Point(33, 0)
        Me.LblColorSensor2.Name = "LblColorSensor2"
        Me.LblColorSensor2.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor2.TabIndex = 163
        Me.LblColorSensor2.Tag = "1"
        Me.LblColorSensor2.Text = "A2"
        Me.LblColorSensor2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor2, "Group A - Sensor 2")
        '
        'LblColorSensor5
        '
        Me.LblColorSensor5.AutoSize = True
        Me.LblColorSensor5.BackColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.LblColorSensor5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor5.Location = New System.Drawing.Point(123, 0)
        Me.LblColorSensor5.Name = "LblColorSensor5"
        Me.LblColorSensor5.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor5.TabIndex = 162
        Me.LblColorSensor5.Tag = "4"
        Me.LblColorSensor5.Text = "B2"
        Me.LblColorSensor5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor5, "Group B - Sensor 2")
        '
        'LblColorSensor8
        '
        Me.LblColorSensor8.AutoSize = True
        Me.LblColorSensor8.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.LblColorSensor8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor8.Location = New System.Drawing.Point(213, 0)
        Me.LblColorSensor8.Name = "LblColorSensor8"
        Me.LblColorSensor8.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor8.TabIndex = 161
        Me.LblColorSensor8.Tag = "7"
        Me.LblColorSensor8.Text = "C2"
        Me.LblColorSensor8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor8, "Group C - Sensor 2")
        '
        'LblColorSensor9
        '
        Me.LblColorSensor9.AutoSize = True
        Me.LblColorSensor9.BackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(23, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.LblColorSensor9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor9.Location = New System.Drawing.Point(243, 0)
        Me.LblColorSensor9.Name = "LblColorSensor9"
        Me.LblColorSensor9.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor9.TabIndex = 160
        Me.LblColorSensor9.Tag = "8"
        Me.LblColorSensor9.Text = "C3"
        Me.LblColorSensor9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor9, "Group C - Sensor 3")
        '
        'LblColorSensor6
        '
        Me.LblColorSensor6.AutoSize = True
        Me.LblColorSensor6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(166, Byte), Integer))
        Me.LblColorSensor6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor6.Location = New System.Drawing.Point(153, 0)
        Me.LblColorSensor6.Name = "LblColorSensor6"
        Me.LblColorSensor6.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor6.TabIndex = 159
        Me.LblColorSensor6.Tag = "5"
        Me.LblColorSensor6.Text = "B3"
        Me.LblColorSensor6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor6, "Group B - Sensor 3")
        '
        'LblColorSensor7
        '
        Me.LblColorSensor7.AutoSize = True
        Me.LblColorSensor7.BackColor = System.Drawing.SystemColors.Highlight
        Me.LblColorSensor7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblColorSensor7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblColorSensor7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.LblColorSensor7.Location = New System.Drawing.Point(183, 0)
        Me.LblColorSensor7.Name = "LblColorSensor7"
        Me.LblColorSensor7.Size = New System.Drawing.Size(24, 20)
        Me.LblColorSensor7.TabIndex = 158
        Me.LblColorSensor7.Tag = "6"
        Me.LblColorSensor7.Text = "C1"
        Me.LblColorSensor7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTipInfo.SetToolTip(Me.LblColorSensor7, "Group C - Sensor 1")
        '
        'HTRQuickViewSAW
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.TlpColorSensors)
        Me.Controls.Add(Me.VlbGroupA)
        Me.Controls.Add(Me.ChtKinetic)
        Me.Controls.Add(Me.DmtSensor18)
        Me.Controls.Add(Me.DmtSensor15)
        Me.Controls.Add(Me.DmtSensor12)
        Me.Controls.Add(Me.DmtSensor9)
        Me.Controls.Add(Me.DmtSensor6)
        Me.Controls.Add(Me.DmtSensor3)
        Me.Controls.Add(Me.DmtSensor17)
        Me.Controls.Add(Me.DmtSensor14)
        Me.Controls.Add(Me.DmtSensor11)
        Me.Controls.Add(Me.DmtSensor8)
        Me.Controls.Add(Me.DmtSensor5)
        Me.Controls.Add(Me.DmtSensor2)
        Me.Controls.Add(Me.DmtSensor16)
        Me.Controls.Add(Me.DmtSensor13)
        Me.Controls.Add(Me.DmtSensor10)
        Me.Controls.Add(Me.DmtSensor7)
        Me.Controls.Add(Me.DmtSensor4)
        Me.Controls.Add(Me.DmtSensor1)
        Me.Name = "HTRQuickViewSAW"
        CType(Me.DtsGUI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscSAW18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChtKinetic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BscGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlpColorSensors.ResumeLayout(False)
        Me.TlpColorSensors.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DmtSensor1 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor2 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor3 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor4 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor5 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor6 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor7 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor8 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor9 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor10 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor11 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor12 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor13 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor14 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor15 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor16 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor17 As GUIComponents.DynMeas
    Friend WithEvents DmtSensor18 As GUIComponents.DynMeas
    Friend WithEvents BscSAW1 As BindingSource
    Friend WithEvents BscSAW2 As BindingSource
    Friend WithEvents BscSAW3 As BindingSource
    Friend WithEvents BscSAW4 As BindingSource
    Friend WithEvents BscSAW5 As BindingSource
    Friend WithEvents BscSAW6 As BindingSource
    Friend WithEvents BscSAW7 As BindingSource
    Friend WithEvents BscSAW8 As BindingSource
    Friend WithEvents BscSAW9 As BindingSource
    Friend WithEvents BscSAW10 As BindingSource
    Friend WithEvents BscSAW11 As BindingSource
    Friend WithEvents BscSAW12 As BindingSource
    Friend WithEvents BscSAW13 As BindingSource
    Friend WithEvents BscSAW14 As BindingSource
    Friend WithEvents BscSAW15 As BindingSource
    Friend WithEvents BscSAW16 As BindingSource
    Friend WithEvents BscSAW17 As BindingSource
    Friend WithEvents BscSAW18 As BindingSource
    Friend WithEvents ChtKinetic As Chart
    Friend WithEvents VlbGroupA As VerLabel
    Friend WithEvents BscGraph As BindingSource
    Protected Friend WithEvents TlpColorSensors As TableLayoutPanel
    Protected Friend WithEvents LblColorSensor12 As Label
    Protected Friend WithEvents LblColorSensor13 As Label
    Protected Friend WithEvents LblColorSensor10 As Label
    Protected Friend WithEvents LblColorSensor11 As Label
    Protected Friend WithEvents LblColorSensor14 As Label
    Protected Friend WithEvents LblColorSensor17 As Label
    Protected Friend WithEvents LblColorSensor18 As Label
    Protected Friend WithEvents LblColorSensor15 As Label
    Protected Friend WithEvents LblColorSensor16 As Label
    Protected Friend WithEvents LblColorSensor3 As Label
    Protected Friend WithEvents LblColorSensor4 As Label
    Protected Friend WithEvents LblColorSensor1 As Label
    Protected Friend WithEvents LblColorSensor2 As Label
    Protected Friend WithEvents LblColorSensor5 As Label
    Protected Friend WithEvents LblColorSensor8 As Label
    Protected Friend WithEvents LblColorSensor9 As Label
    Protected Friend WithEvents LblColorSensor6 As Label
    Protected Friend WithEvents LblColorSensor7 As Label
    Friend WithEvents ToolTipInfo As ToolTip
End Class
