<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wind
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
        Dim RadialScale1 As ChartFX.WinForms.Gauge.RadialScale = New ChartFX.WinForms.Gauge.RadialScale()
        Dim Marker1 As ChartFX.WinForms.Gauge.Marker = New ChartFX.WinForms.Gauge.Marker()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wind))
        Me.Gauge = New ChartFX.WinForms.Gauge.RadialGauge()
        Me.WindSpeed = New ChartFX.WinForms.Gauge.InnerDigitalPanel()
        Me.Options = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuKeepOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCPClient = New nsoftware.IPWorks.TCPClient(Me.components)
        CType(Me.Gauge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WindSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WindSpeed.DigitalPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Options.SuspendLayout()
        Me.SuspendLayout()
        '
        'Gauge
        '
        Me.Gauge.BackColor = System.Drawing.Color.Transparent
        Me.Gauge.Border.Style = New ChartFX.WinForms.Gauge.RadialBorderStyle("CircularBorder08")
        Me.Gauge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Gauge.InnerGauges.AddRange(New ChartFX.WinForms.Gauge.InnerBaseGauge() {Me.WindSpeed})
        Me.Gauge.Location = New System.Drawing.Point(0, 0)
        Me.Gauge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Gauge.Name = "Gauge"
        Me.Gauge.Palette = New ChartFX.WinForms.Gauge.Palette("BlackForest")
        RadialScale1.AutoScaleInterval = Nothing
        RadialScale1.Bar.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        RadialScale1.Bar.Visible = False
        RadialScale1.Cap.Visible = False
        RadialScale1.Color = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        RadialScale1.CustomLabels.SerializedValue = "key='0', value='Head Wind', key='45', value='HR', key='90', value='R', key='135', v" &
    "alue='TR', key='180', value='Tail Wind', key='225', value='TL', key='270', value=" &
    "'L', key='315', value='HL'"
        Marker1.Size = 2.6!
        Marker1.Style = New ChartFX.WinForms.Gauge.MarkerStyle("Marker04")
        Marker1.UseRangeColor = ChartFX.WinForms.Gauge.RangeType.Bars
        Marker1.Value = 0
        RadialScale1.Indicators.AddRange(New ChartFX.WinForms.Gauge.Indicator() {Marker1})
        RadialScale1.Max = 360.0R
        RadialScale1.MinAlwaysDisplayed = True
        RadialScale1.StartAngle = 90.0!
        RadialScale1.SweepAngle = -360.0!
        RadialScale1.Tickmarks.Major.Step = 45.0R
        RadialScale1.Tickmarks.Major.Style = New ChartFX.WinForms.Gauge.TickmarkStyle("Tickmark11_3")
        Me.Gauge.Scales.AddRange(New ChartFX.WinForms.Gauge.RadialScale() {RadialScale1})
        Me.Gauge.Shadow = ChartFX.WinForms.Gauge.ShadowEffect.Glass
        Me.Gauge.Size = New System.Drawing.Size(438, 409)
        Me.Gauge.TabIndex = 0
        Me.Gauge.Text = "RadialGauge1"
        '
        'WindSpeed
        '
        Me.WindSpeed.DigitalPanel.Appearance.Color = System.Drawing.Color.DodgerBlue
        Me.WindSpeed.DigitalPanel.Border.Style = New ChartFX.WinForms.Gauge.LinearBorderStyle("LinearBorder14")
        Me.WindSpeed.DigitalPanel.Border.Visible = False
        Me.WindSpeed.DigitalPanel.Location = New System.Drawing.Point(0, 0)
        Me.WindSpeed.DigitalPanel.Name = ""
        Me.WindSpeed.DigitalPanel.TabIndex = 0
        Me.WindSpeed.Layout.SerializableAnchorPoint = New ChartFX.WinForms.Gauge.Internal.GfxPointF(-1.19!, 0.63!)
        Me.WindSpeed.SerializedSize = New ChartFX.WinForms.Gauge.Internal.GfxSizeF(1.0!, 1.0!)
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
        '
        'mnuKeepOnTop
        '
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
        '
        'TCPClient
        '
        Me.TCPClient.About = "IPWorks 2020 [Build 7721]"
        '
        'Wind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 409)
        Me.ContextMenuStrip = Me.Options
        Me.Controls.Add(Me.Gauge)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Wind"
        Me.Text = "Wind"
        Me.TransparencyKey = System.Drawing.SystemColors.ButtonFace
        CType(Me.Gauge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WindSpeed.DigitalPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WindSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Options.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Gauge As ChartFX.WinForms.Gauge.RadialGauge
    Friend WithEvents WindSpeed As ChartFX.WinForms.Gauge.InnerDigitalPanel
    Friend WithEvents Options As ContextMenuStrip
    Friend WithEvents mnuConnect As ToolStripMenuItem
    Friend WithEvents mnuKeepOnTop As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents TCPClient As nsoftware.IPWorks.TCPClient
End Class
