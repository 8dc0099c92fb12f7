' A humidity gauge window that connects to a weather server over TCP, turns each incoming message
' into a weather reading, and shows its RH value on the gauge and in the title. On load, the
' window reads network settings before connecting and restores its placement; on closing, it
' disconnects and saves placement, top-most state and the scale range. Data arrives through the
' TCP component's event and reaches the UI thread through the shared weatherData field.
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Gauge
Imports ChartFX.WinForms.Gauge.Needle

Public Class RelativeHumidity
    Private _MouseOffset As Point
    Private Delegate Sub MyDelegate()
    Dim weatherData As Weather = New Weather()

    ''' <summary>
    ''' Registry settings must be loaded first, since ConnectToServer reads the host and port they
    ''' fill in.
    ''' </summary>
    Private Sub RelativeHumidity_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        REM Get Network Settings from Registry 
        LoadNetworkSettings()

        REM Connect to the Weather Server
        ConnectToServer()

        REM Set Gauge Location and Size
        Me.Width = My.Settings.Width
        Me.Height = My.Settings.Height
        Me.Left = My.Settings.Left
        Me.Top = My.Settings.Top

        REM Always keep the gauge on top
        Me.TopMost = My.Settings.TopMost
        mnuKeepOnTop.Checked = Me.TopMost

    End Sub

    ''' <summary>
    ''' Placement saved here is restored by the Load handler on the next start.
    ''' </summary>
    Private Sub RelativeHumidity_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        DisconnectFromServer()
        My.Settings.Width = Me.Width
        My.Settings.Height = Me.Height
        My.Settings.Left = Me.Left
        My.Settings.Top = Me.Top
        My.Settings.TopMost = Me.TopMost
        My.Settings.Max = Me.RHGauge.MainScale.Max
        My.Settings.Min = Me.RHGauge.MainScale.Min
        My.Settings.Save()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuConnect_Click(sender As Object, e As EventArgs) Handles mnuConnect.Click
        ConnectToServer()
    End Sub

    Private Sub mnuKeepOnTop_Click(sender As Object, e As EventArgs) Handles mnuKeepOnTop.Click
        If (mnuKeepOnTop.Checked) Then
            mnuKeepOnTop.Checked = False
            Me.TopMost = False
        Else
            mnuKeepOnTop.Checked = True
            Me.TopMost = True
        End If
    End Sub

    ''' <summary>
    ''' The press point is kept in gauge coordinates, so MouseMove can shift the form by how far the
    ''' pointer has moved from it.
    ''' </summary>
    Private Sub Gauge_MouseDown(sender As Object, e As MouseEventArgs) Handles RHGauge.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            _MouseOffset = e.Location
        End If
    End Sub

    Private Sub Gauge_MouseMove(sender As Object, e As MouseEventArgs) Handles RHGauge.MouseMove
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Example: pressed at (10,10) and now at (15,12), the form moves 5 right and 2 down,
            ' keeping the same spot under the pointer.
            Me.Location = New Point(Me.Location.X + e.X - _MouseOffset.X, Me.Location.Y + e.Y - _MouseOffset.Y)
        End If
    End Sub

    Private Sub Gauge_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles RHGauge.MouseDoubleClick
        ' Double-click switches between a bare gauge and a resizable window frame.
        If (Me.FormBorderStyle = FormBorderStyle.None) Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        Else
            Me.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub

    Private Sub ConnectToServer()
        ' Dropping any existing connection first keeps repeated Connect clicks from stacking
        ' sessions. Errors are swallowed, so a failed connect leaves the menu as the disconnect
        ' left it.
        DisconnectFromServer()
        Try
            TCPClient.ConnectTo(My.Settings.RemoteHost, My.Settings.RemotePort)

            If (TCPClient.Connected) Then
                Me.mnuConnect.Enabled = False
            Else
                Me.mnuConnect.Enabled = True
            End If
        Catch
            'Do Nothing
        End Try
    End Sub

    Private Sub DisconnectFromServer()
        Try
            TCPClient.Disconnect()
            ' Pending component events are processed so that Connected reflects the disconnect
            ' before the menu is updated.
            TCPClient.DoEvents()
            If (TCPClient.Connected) Then
                Me.mnuConnect.Enabled = False
            Else
                Me.mnuConnect.Enabled = True
            End If
        Catch
            'Do Nothing
        End Try
    End Sub

    Private Sub TCPClient_OnDataIn(sender As Object, e As nsoftware.IPWorks.TCPClientDataInEventArgs) Handles TCPClient.OnDataIn

        REM Convert the IPWorks message to a weather object
        weatherData = Communications.ProcessMessage(e.Text)

        REM Update the guage on the main thread if there was a valid weather measurement in the message
        If Not weatherData Is Nothing Then
            ' Invoke runs UpdateGauge on the thread that owns the gauge and waits for it to
            ' finish, since the data event may be raised off the UI thread.
            RHGauge.Invoke(New MyDelegate(AddressOf Me.UpdateGauge))
        End If

    End Sub

    Private Sub UpdateGauge()
        If (Not weatherData Is Nothing) Then

            REM Update the gauge
            Me.RHGauge.MainValue = weatherData.RH

            REM Change the window title to reflect the gauge value
            Me.Text = String.Format("RH: {0}", weatherData.RH)
        End If
    End Sub

End Class
