''' <summary>
''' Shows wind readings on a draggable gauge form fed by a TCP connection. Load restores network
''' settings and connects, then restores window size, position and keep-on-top from My.Settings, and
''' closing disconnects and saves them back. Each incoming text message is parsed into a Weather
''' object, and when parsing yields one, UpdateGauge is run through Gauge.Invoke to show direction,
''' speed and gust.
''' </summary>
Public Class Wind

	''' <summary>
	''' Cursor position inside Gauge at left-button press; dragging moves the form by the cursor's
	''' shift from it, e.g. pressed at (10,5) and now at (15,8) moves the form by (5,3).
	''' </summary>
	Dim _MouseOffset As Point
	Dim weatherData As New Weather

	Private Sub Wind_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
		' Runs before ConnectToServer, which reads the remote host and port from My.Settings.
		RegistrySettings.LoadNetworkSettings()
		ConnectToServer()
		Me.Width = My.Settings.Width
		Me.Height = My.Settings.Height
		Me.Left = My.Settings.Left
		Me.Top = My.Settings.Top
		Me.TopMost = My.Settings.TopMost
		mnuKeepOnTop.Checked = Me.TopMost
	End Sub

	Private Sub Wind_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		DisconnectFromServer()
		My.Settings.Width = Me.Width
		My.Settings.Height = Me.Height
		My.Settings.Left = Me.Left
		My.Settings.Top = Me.Top
		My.Settings.TopMost = Me.TopMost
		My.Settings.Save()
	End Sub

	Private Sub mnuExit_Click(sender As System.Object, e As System.EventArgs) Handles mnuExit.Click
		Me.Close()
	End Sub

	Private Sub mnuConnect_Click(sender As System.Object, e As System.EventArgs) Handles mnuConnect.Click
		ConnectToServer()
	End Sub

	Private Sub mnuKeepOnTop_Click(sender As System.Object, e As System.EventArgs) Handles mnuKeepOnTop.Click
		If mnuKeepOnTop.Checked Then
			mnuKeepOnTop.Checked = False
			Me.TopMost = False
		Else
			Me.TopMost = True
			mnuKeepOnTop.Checked = True
		End If
	End Sub

	Private Sub Gauge_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Gauge.MouseDown
		If e.Button = Windows.Forms.MouseButtons.Left Then
			_MouseOffset = e.Location
		End If
	End Sub

	Private Sub Gauge_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Gauge.MouseMove
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Me.Location = New Point(Me.Location.X + e.X - _MouseOffset.X, Me.Location.Y + e.Y - _MouseOffset.Y)
		End If
	End Sub

	Private Sub Gauge_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Gauge.MouseDoubleClick
		Select Case Me.FormBorderStyle
			Case FormBorderStyle.None
				Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
			Case Else
				Me.FormBorderStyle = FormBorderStyle.None
		End Select
	End Sub

	Private Sub ConnectToServer()
		' Dropping any current connection first lets the Connect menu item start a fresh one.
		DisconnectFromServer()
		Try
			TCPClient.ConnectTo(My.Settings.RemoteHost, My.Settings.RemotePort)
            ' The Connect item stays enabled only while unconnected; any exception is swallowed
            ' and leaves the item as it was.
            If TCPClient.Connected Then mnuConnect.Enabled = False Else mnuConnect.Enabled = True
        Catch
        End Try
    End Sub

	Private Sub DisconnectFromServer()
        Try
            TCPClient.Disconnect()
            TCPClient.DoEvents()
            If TCPClient.Connected Then mnuConnect.Enabled = False Else mnuConnect.Enabled = True
        Catch
        End Try
    End Sub

	Private Sub TCPClient_OnDataIn(sender As System.Object, e As nsoftware.IPWorks.TCPClientDataInEventArgs) Handles TCPClient.OnDataIn
		' A message that parses to Nothing also sets weatherData to Nothing, so no gauge update is
		' posted.
		weatherData = Communications.ProcessMessage(e.Text)
		If weatherData IsNot Nothing Then Me.Gauge.Invoke(New MyDelegate(AddressOf UpdateGauge))
	End Sub

	Private Delegate Sub MyDelegate()
	Public Sub UpdateGauge()
		If weatherData IsNot Nothing Then
			With Me.Gauge
				.MainValue = Math.Round(weatherData.WD, 2)
                ' Speed is whole on the panel but has two decimals in the title.
                WindSpeed.DigitalPanel.Value = Math.Round(weatherData.WS, 0)
                Me.Text = String.Format("WS: {0} Gust: {1}", Math.Round(weatherData.WS, 2), Math.Round(weatherData.WG, 2))
			End With
		End If
	End Sub


End Class
