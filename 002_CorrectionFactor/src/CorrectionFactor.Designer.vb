<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CorrectionFactor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                ' Mono's ContextMenuStrip leaves its text boxes to finalizers, which crash once drawing is gone.
                txtMin.Dispose()
                txtMax.Dispose()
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim RadialScale As ChartFX.WinForms.Gauge.RadialScale = New ChartFX.WinForms.Gauge.RadialScale()
        Dim Needle As ChartFX.WinForms.Gauge.Needle = New ChartFX.WinForms.Gauge.Needle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CorrectionFactor))
        Me.CorrectionGauge = New ChartFX.WinForms.Gauge.RadialGauge()
        Me.Options = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKeepOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtMin = New System.Windows.Forms.ToolStripTextBox()
        Me.txtMax = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCPClient = New nsoftware.IPWorks.TCPClient(Me.components)
        CType(Me.CorrectionGauge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Options.SuspendLayout()
        Me.SuspendLayout()
        '
        'CorrectionGauge
        '
        Me.CorrectionGauge.BackColor = System.Drawing.Color.Transparent
        Me.CorrectionGauge.Border.Style = New ChartFX.WinForms.Gauge.RadialBorderStyle("SemiCircularBorder07")
        Me.CorrectionGauge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CorrectionGauge.Location = New System.Drawing.Point(0, 0)
        Me.CorrectionGauge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CorrectionGauge.Name = "CorrectionGauge"
        Me.CorrectionGauge.Palette = New ChartFX.WinForms.Gauge.Palette("BlackForest")
        RadialScale.AutoScaleInterval = Nothing
        RadialScale.Bar.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        RadialScale.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Needle.SerializableAnimationSpan = 1000
        Needle.Value = 0
        RadialScale.Indicators.AddRange(New ChartFX.WinForms.Gauge.Indicator() {Needle})
        RadialScale.Max = 1.1R
        RadialScale.Min = 1R
        Me.CorrectionGauge.Scales.AddRange(New ChartFX.WinForms.Gauge.RadialScale() {RadialScale})
        Me.CorrectionGauge.Shadow = ChartFX.WinForms.Gauge.ShadowEffect.Outset
        Me.CorrectionGauge.Size = New System.Drawing.Size(526, 417)
        Me.CorrectionGauge.TabIndex = 0
        Me.CorrectionGauge.Text = "RadialGauge1"
        '
        'Options
        '
        Me.Options.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Options.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnect, Me.mnuKeepOnTop, Me.ToolStripSeparator1, Me.txtMin, Me.txtMax, Me.ToolStripSeparator2, Me.mnuExit})
        Me.Options.Name = "Options"
        Me.Options.Size = New System.Drawing.Size(192, 182)
        '
        'mnuConnect
        '
        Me.mnuConnect.Image = CType(resources.GetObject("mnuConnect.Image"), System.Drawing.Image)
        Me.mnuConnect.Name = "mnuConnect"
        Me.mnuConnect.Size = New System.Drawing.Size(191, 32)
        Me.mnuConnect.Text = "Connect"
        Me.mnuConnect.ToolTipText = "Connect to Weather Server"
        '
        'mnuKeepOnTop
        '
        Me.mnuKeepOnTop.Checked = True
        Me.mnuKeepOnTop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuKeepOnTop.Name = "mnuKeepOnTop"
        Me.mnuKeepOnTop.Size = New System.Drawing.Size(191, 32)
        Me.mnuKeepOnTop.Text = "Keep on Top"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'txtMin
        '
        Me.txtMin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(100, 31)
        Me.txtMin.ToolTipText = "Scale: Minimum"
        '
        'txtMax
        '
        Me.txtMax.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(100, 31)
        Me.txtMax.ToolTipText = "Scale Maximum"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(191, 32)
        Me.mnuExit.Text = "Exit"
        Me.mnuExit.ToolTipText = "Exit Correction Factor Gauge"
        '
        'TCPClient
        '
        Me.TCPClient.About = "IPWorks 2020 [Build 7721]"
        '
        'CorrectionFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 417)
        Me.ContextMenuStrip = Me.Options
        Me.Controls.Add(Me.CorrectionGauge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "CorrectionFactor"
        Me.Text = "Correction Factor"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.SystemColors.ButtonFace
        CType(Me.CorrectionGauge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Options.ResumeLayout(False)
        Me.Options.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CorrectionGauge As ChartFX.WinForms.Gauge.RadialGauge
    Friend WithEvents Options As ContextMenuStrip
    Friend WithEvents mnuConnect As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents txtMin As ToolStripTextBox
    Friend WithEvents txtMax As ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents mnuKeepOnTop As ToolStripMenuItem
    Friend WithEvents TCPClient As nsoftware.IPWorks.TCPClient
End Class
