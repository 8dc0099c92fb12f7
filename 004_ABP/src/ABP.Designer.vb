<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ABP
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
        Me.components = New System.ComponentModel.Container()
        Dim RadialScale2 As ChartFX.WinForms.Gauge.RadialScale = New ChartFX.WinForms.Gauge.RadialScale()
        Dim Needle1 As ChartFX.WinForms.Gauge.Needle = New ChartFX.WinForms.Gauge.Needle()
        Dim RadialScale1 As ChartFX.WinForms.Gauge.RadialScale = New ChartFX.WinForms.Gauge.RadialScale()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ABP))
        Me.ABPGauge = New ChartFX.WinForms.Gauge.RadialGauge()
        Me.Options = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKeepOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCPClient = New nsoftware.IPWorks.TCPClient(Me.components)
        CType(Me.ABPGauge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Options.SuspendLayout()
        Me.SuspendLayout()
        '
        'ABPGauge
        '
        Me.ABPGauge.BackColor = System.Drawing.Color.Transparent
        Me.ABPGauge.Border.Style = New ChartFX.WinForms.Gauge.RadialBorderStyle("CircularBorder10")
        Me.ABPGauge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ABPGauge.Location = New System.Drawing.Point(0, 0)
        Me.ABPGauge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ABPGauge.Name = "ABPGauge"
        Me.ABPGauge.Palette = New ChartFX.WinForms.Gauge.Palette("BlackForest")
        RadialScale2.AutoScaleInterval = Nothing
        RadialScale2.Bar.Border.Visible = False
        RadialScale2.Bar.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        RadialScale2.Cap.Color = System.Drawing.Color.Black
        RadialScale2.Cap.Size = 0.13!
        RadialScale2.Cap.Style = New ChartFX.WinForms.Gauge.RadialCapStyle("Cap14")
        RadialScale2.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Needle1.SerializableAnimationSpan = 1000
        Needle1.Size = 0.9!
        Needle1.Value = 0
        RadialScale2.Indicators.AddRange(New ChartFX.WinForms.Gauge.Indicator() {Needle1})
        RadialScale2.Max = 32.0R
        RadialScale2.MaxAlwaysDisplayed = True
        RadialScale2.Min = 24.0R
        RadialScale2.StartAngle = 270.0!
        RadialScale2.SweepAngle = -360.0!
        RadialScale2.Tickmarks.Color = System.Drawing.Color.White
        RadialScale2.Tickmarks.Format.Decimals = 0
        RadialScale2.Tickmarks.Major.Color = System.Drawing.Color.White
        RadialScale2.Tickmarks.Medium.Step = 0.5R
        RadialScale2.Tickmarks.Minor.Size = 0.5!
        RadialScale2.Tickmarks.Minor.Step = 0.1R
        RadialScale2.Tickmarks.Minor.Style = New ChartFX.WinForms.Gauge.TickmarkStyle("Tickmark01_1")
        RadialScale1.AutoScaleInterval = Nothing
        RadialScale1.Bar.Border.Visible = False
        RadialScale1.Bar.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        RadialScale1.Bar.Visible = False
        RadialScale1.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        RadialScale1.Main = False
        RadialScale1.Max = 5000.0R
        RadialScale1.MaxAlwaysDisplayed = True
        RadialScale1.MinAlwaysDisplayed = True
        RadialScale1.Radius = 0.65!
        RadialScale1.StartAngle = 4.0!
        RadialScale1.SweepAngle = 225.0!
        RadialScale1.Thickness = 0.06!
        RadialScale1.Tickmarks.Major.Label.Orientation = ChartFX.WinForms.Gauge.LabelOrientation.PerpendicularToScale
        RadialScale1.Tickmarks.Major.Label.Position = ChartFX.WinForms.Gauge.Position.InsideEndScale
        RadialScale1.Tickmarks.Major.Size = 2.3!
        RadialScale1.Tickmarks.Major.Step = 1000.0R
        RadialScale1.Tickmarks.Medium.Step = 200.0R
        RadialScale1.Tickmarks.Minor.Size = 1.0!
        RadialScale1.Tickmarks.Minor.Visible = False
        Me.ABPGauge.Scales.AddRange(New ChartFX.WinForms.Gauge.RadialScale() {RadialScale2, RadialScale1})
        Me.ABPGauge.Shadow = ChartFX.WinForms.Gauge.ShadowEffect.Medium
        Me.ABPGauge.Size = New System.Drawing.Size(1102, 883)
        Me.ABPGauge.TabIndex = 0
        Me.ABPGauge.Text = "RadialGauge1"
        '
        'Options
        '
        Me.Options.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Options.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnect, Me.mnuKeepOnTop, Me.ToolStripSeparator1, Me.mnuExit})
        Me.Options.Name = "Options"
        Me.Options.Size = New System.Drawing.Size(192, 106)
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
        'ABP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1102, 883)
        Me.ContextMenuStrip = Me.Options
        Me.Controls.Add(Me.ABPGauge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ABP"
        Me.Text = "Correction Factor"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.SystemColors.ButtonFace
        CType(Me.ABPGauge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Options.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ABPGauge As ChartFX.WinForms.Gauge.RadialGauge
    Friend WithEvents Options As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKeepOnTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCPClient As nsoftware.IPWorks.TCPClient

End Class
