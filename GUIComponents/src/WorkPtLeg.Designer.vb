<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkPtLeg
    Inherits System.Windows.Forms.UserControl

    'Control overrides dispose to clean up the component list.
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
        Me.TlpPhaseTemp = New System.Windows.Forms.TableLayoutPanel()
        Me.LblPhase = New System.Windows.Forms.Label()
        Me.LblTemp = New System.Windows.Forms.Label()
        Me.TlpPhaseTemp.SuspendLayout()
        Me.SuspendLayout()
        '
        'TLPphaseTemp
        '
        Me.TlpPhaseTemp.ColumnCount = 2
        Me.TlpPhaseTemp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpPhaseTemp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpPhaseTemp.Controls.Add(Me.LblPhase, 0, 0)
        Me.TlpPhaseTemp.Controls.Add(Me.LblTemp, 1, 0)
        Me.TlpPhaseTemp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpPhaseTemp.Location = New System.Drawing.Point(0, 0)
        Me.TlpPhaseTemp.Name = "TlpPhaseTemp"
        Me.TlpPhaseTemp.RowCount = 1
        Me.TlpPhaseTemp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TlpPhaseTemp.Size = New System.Drawing.Size(118, 23)
        Me.TlpPhaseTemp.TabIndex = 0
        '
        'LblPhase
        '
        Me.LblPhase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblPhase.Location = New System.Drawing.Point(3, 0)
        Me.LblPhase.Name = "LblPhase"
        Me.LblPhase.Size = New System.Drawing.Size(53, 23)
        Me.LblPhase.TabIndex = 0
        '
        'LblTemp
        '
        Me.LblTemp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTemp.Location = New System.Drawing.Point(62, 0)
        Me.LblTemp.Name = "LblTemp"
        Me.LblTemp.Size = New System.Drawing.Size(53, 23)
        Me.LblTemp.TabIndex = 1
        Me.LblTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SAWPhaseTemp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TlpPhaseTemp)
        Me.Name = "SAWPhaseTemp"
        Me.Size = New System.Drawing.Size(118, 23)
        Me.TlpPhaseTemp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents LblPhase As Label
    Protected Friend WithEvents LblTemp As Label
    Protected Friend WithEvents TlpPhaseTemp As TableLayoutPanel
End Class
