<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Temperature
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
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
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim LinearScale1 As ChartFX.WinForms.Gauge.LinearScale = New ChartFX.WinForms.Gauge.LinearScale()
    Dim Filler1 As ChartFX.WinForms.Gauge.Filler = New ChartFX.WinForms.Gauge.Filler()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Temperature))
    Me.TempGauge = New ChartFX.WinForms.Gauge.VerticalGauge()
    Me.Options = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.mnuConnect = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuKeepOnTop = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.txtMin = New System.Windows.Forms.ToolStripTextBox()
    Me.txtMax = New System.Windows.Forms.ToolStripTextBox()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
    Me.TCPClient = New nsoftware.IPWorks.TCPClient(Me.components)
    CType(Me.TempGauge, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Options.SuspendLayout()
    Me.SuspendLayout()
    '
    'TempGauge
    '
    Me.TempGauge.BackColor = System.Drawing.Color.Transparent
    Me.TempGauge.Border.Style = New ChartFX.WinForms.Gauge.LinearBorderStyle("Thermometer01")
    Me.TempGauge.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TempGauge.Location = New System.Drawing.Point(0, 0)
    Me.TempGauge.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TempGauge.Name = "TempGauge"
    Me.TempGauge.Palette = New ChartFX.WinForms.Gauge.Palette("BlackForest")
    LinearScale1.AutoScaleInterval = Nothing
    LinearScale1.Bar.Color = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(243, Byte), Integer))
    LinearScale1.Color = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(243, Byte), Integer))
    Filler1.SerializableAnimationSpan = 1000
    Filler1.Style = New ChartFX.WinForms.Gauge.FillerStyle("Filler07")
    Filler1.Value = 0
    LinearScale1.Indicators.AddRange(New ChartFX.WinForms.Gauge.Indicator() {Filler1})
    LinearScale1.Max = 120.0R
    LinearScale1.Min = 32.0R
    LinearScale1.Size = 0.9!
    LinearScale1.Tickmarks.Medium.Color = System.Drawing.Color.Black
    LinearScale1.Tickmarks.Medium.Size = 0.5!
    LinearScale1.Tickmarks.Minor.Size = 0.2!
    LinearScale1.Tickmarks.Minor.Visible = False
    Me.TempGauge.Scales.AddRange(New ChartFX.WinForms.Gauge.LinearScale() {LinearScale1})
    Me.TempGauge.Size = New System.Drawing.Size(172, 817)
    Me.TempGauge.TabIndex = 0
    Me.TempGauge.Text = "VerticalGauge1"
    '
    'Options
    '
    Me.Options.ImageScalingSize = New System.Drawing.Size(24, 24)
    Me.Options.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnect, Me.mnuKeepOnTop, Me.ToolStripSeparator2, Me.txtMin, Me.txtMax, Me.ToolStripSeparator1, Me.mnuExit})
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
    'ToolStripSeparator2
    '
    Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
    Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
    '
    'txtMin
    '
    Me.txtMin.Font = New System.Drawing.Font("Segoe UI", 9.0!)
    Me.txtMin.MaxLength = 3
    Me.txtMin.Name = "txtMin"
    Me.txtMin.Size = New System.Drawing.Size(100, 31)
    Me.txtMin.Text = "0"
    Me.txtMin.ToolTipText = "Scale: Minimum"
    '
    'txtMax
    '
    Me.txtMax.Font = New System.Drawing.Font("Segoe UI", 9.0!)
    Me.txtMax.MaxLength = 3
    Me.txtMax.Name = "txtMax"
    Me.txtMax.Size = New System.Drawing.Size(100, 31)
    Me.txtMax.Text = "120"
    Me.txtMax.ToolTipText = "Scale: Maximum"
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
    Me.mnuExit.Text = "E&xit"
    Me.mnuExit.ToolTipText = "Exit Gauge"
    '
    'TCPClient
    '
    Me.TCPClient.About = "IPWorks 2020 [Build 7721]"
    '
    'Temperature
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(172, 817)
    Me.ContextMenuStrip = Me.Options
    Me.Controls.Add(Me.TempGauge)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Temperature"
    Me.Text = "Temperature"
    Me.TopMost = True
    Me.TransparencyKey = System.Drawing.SystemColors.ButtonFace
    CType(Me.TempGauge, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Options.ResumeLayout(False)
    Me.Options.PerformLayout()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents TempGauge As ChartFX.WinForms.Gauge.VerticalGauge
  Friend WithEvents Options As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents txtMin As System.Windows.Forms.ToolStripTextBox
  Friend WithEvents txtMax As System.Windows.Forms.ToolStripTextBox
  Friend WithEvents mnuConnect As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuKeepOnTop As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents TCPClient As nsoftware.IPWorks.TCPClient
End Class
