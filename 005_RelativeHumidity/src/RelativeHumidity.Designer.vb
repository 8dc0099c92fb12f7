<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RelativeHumidity
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim RadialScale1 As ChartFX.WinForms.Gauge.RadialScale = New ChartFX.WinForms.Gauge.RadialScale()
        Dim Needle3 As ChartFX.WinForms.Gauge.Needle = New ChartFX.WinForms.Gauge.Needle()
        Dim RadialStrip2 As ChartFX.WinForms.Gauge.RadialStrip = New ChartFX.WinForms.Gauge.RadialStrip()
        Dim Title1 As ChartFX.WinForms.Gauge.Title = New ChartFX.WinForms.Gauge.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RelativeHumidity))
        Me.RHGauge = New ChartFX.WinForms.Gauge.RadialGauge()
        Me.Options = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKeepOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCPClient = New nsoftware.IPWorks.TCPClient(Me.components)
        CType(Me.RHGauge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Options.SuspendLayout()
        Me.SuspendLayout()
        '
        'RHGauge
        '
        Me.RHGauge.BackColor = System.Drawing.Color.Transparent
        Me.RHGauge.Border.Style = New ChartFX.WinForms.Gauge.RadialBorderStyle("CircularBorder10")
        Me.RHGauge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RHGauge.Location = New System.Drawing.Point(0, 0)
        Me.RHGauge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RHGauge.Name = "RHGauge"
        Me.RHGauge.Palette = New ChartFX.WinForms.Gauge.Palette("BlackForest")
        RadialScale1.AutoScaleInterval = Nothing
        RadialScale1.Bar.Border.Visible = False
        RadialScale1.Bar.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        RadialScale1.Cap.Color = System.Drawing.Color.Black
        RadialScale1.Cap.Size = 0.04!
        RadialScale1.Cap.Style = New ChartFX.WinForms.Gauge.RadialCapStyle("Cap10")
        RadialScale1.Cap.Visible = False
        RadialScale1.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Needle3.Color = System.Drawing.Color.DodgerBlue
        Needle3.SerializableAnimationSpan = 1000
        Needle3.Size = 0.9!
        Needle3.Style = New ChartFX.WinForms.Gauge.NeedleStyle("Needle09")
        Needle3.Value = 0
        RadialScale1.Indicators.AddRange(New ChartFX.WinForms.Gauge.Indicator() {Needle3})
        RadialScale1.Max = 100.0R
        RadialScale1.Min = 0.0R
        RadialScale1.MinAlwaysDisplayed = True
        RadialScale1.StartAngle = 270.0!
        RadialStrip2.AlternateColor = System.Drawing.Color.DarkBlue
        RadialStrip2.Color = System.Drawing.Color.Blue
        RadialStrip2.FillType = ChartFX.WinForms.Gauge.StripFillType.MaxValue
        RadialStrip2.Min = 80.0R
        RadialStrip2.Radius = 0.9!
        RadialStrip2.Thickness = 0.1!
        RadialScale1.Stripes.AddRange(New ChartFX.WinForms.Gauge.RadialStrip() {RadialStrip2})
        RadialScale1.SweepAngle = -360.0!
        RadialScale1.Tickmarks.Color = System.Drawing.Color.White
        RadialScale1.Tickmarks.Format.Decimals = 0
        RadialScale1.Tickmarks.Major.Color = System.Drawing.Color.White
        RadialScale1.Tickmarks.Medium.Step = 1.0R
        RadialScale1.Tickmarks.Minor.Color = System.Drawing.Color.LightGray
        RadialScale1.Tickmarks.Minor.Size = 0.5!
        RadialScale1.Tickmarks.Minor.Step = 0.5R
        RadialScale1.Tickmarks.Minor.Style = New ChartFX.WinForms.Gauge.TickmarkStyle("Tickmark01_1")
        RadialScale1.Tickmarks.Minor.Visible = False
        Me.RHGauge.Scales.AddRange(New ChartFX.WinForms.Gauge.RadialScale() {RadialScale1})
        Me.RHGauge.Shadow = ChartFX.WinForms.Gauge.ShadowEffect.DownRight
        Me.RHGauge.Size = New System.Drawing.Size(1102, 883)
        Me.RHGauge.TabIndex = 0
        Me.RHGauge.Text = "RadialGauge1"
        Title1.Color = System.Drawing.Color.Silver
        Title1.Layout.Alignment = System.Drawing.ContentAlignment.BottomCenter
        Title1.Layout.Target = ChartFX.WinForms.Gauge.LayoutTarget.Gauge
        Title1.Text = "Relative Humidity"
        Me.RHGauge.Titles.AddRange(New ChartFX.WinForms.Gauge.Title() {Title1})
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
        'RelativeHumidity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1102, 883)
        Me.ContextMenuStrip = Me.Options
        Me.Controls.Add(Me.RHGauge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "RelativeHumidity"
        Me.Text = "Relative Humidity"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.SystemColors.ButtonFace
        CType(Me.RHGauge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Options.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RHGauge As ChartFX.WinForms.Gauge.RadialGauge
    Friend WithEvents Options As ContextMenuStrip
    Friend WithEvents mnuConnect As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents mnuKeepOnTop As ToolStripMenuItem
    Friend WithEvents TCPClient As nsoftware.IPWorks.TCPClient
End Class
