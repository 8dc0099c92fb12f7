' Shows one ABP reading on a gauge, fed by messages that arrive over a TCP connection. On load,
' the registry host and port are copied into the settings before connecting, and the saved window
' geometry is restored. On close, the connection is dropped and the geometry and gauge scale
' limits are saved. Incoming text is parsed into the shared weatherData field, and UpdateGauge is
' run through Invoke to display it.
Imports nsoftware.IPWorks

Public Class ABP
    Private _MouseOffset As Point
    ''' <summary>
    ''' Written by the data handler and read by UpdateGauge; it becomes Nothing when a message does
    ''' not parse, and the gauge then keeps its last value.
    ''' </summary>
    Private weatherData As New Weather()

    Private Sub ABP_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Must run before ConnectToServer, which reads the RemoteHost and RemotePort settings this
        ' call fills.
        LoadNetworkSettings()
        ConnectToServer()

        Me.Width = My.Settings.Width
        Me.Height = My.Settings.Height
        Me.Left = My.Settings.Left
        Me.Top = My.Settings.Top
        Me.TopMost = My.Settings.TopMost
        mnuKeepOnTop.Checked = Me.TopMost
    End Sub
    Private Sub ABP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        DisconnectFromServer()

        My.Settings.Width = Me.Width
        My.Settings.Height = Me.Height
        My.Settings.Left = Me.Left
        My.Settings.Top = Me.Top
        My.Settings.TopMost = Me.TopMost
        My.Settings.Max = ABPGauge.MainScale.Max
        My.Settings.Min = ABPGauge.MainScale.Min
        My.Settings.Save()

    End Sub
    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    Private Sub mnuConnect_Click(sender As Object, e As EventArgs) Handles mnuConnect.Click
        ConnectToServer()
    End Sub
    Private Sub mnuKeepOnTop_Click(sender As Object, e As EventArgs) Handles mnuKeepOnTop.Click
        If mnuKeepOnTop.Checked Then
            mnuKeepOnTop.Checked = False
            Me.TopMost = False
        Else
            mnuKeepOnTop.Checked = True
            Me.TopMost = True
        End If
    End Sub
    Private Sub Gauge_MouseDown(sender As Object, e As MouseEventArgs) Handles ABPGauge.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            _MouseOffset = e.Location
        End If
    End Sub
    Private Sub Gauge_MouseMove(sender As Object, e As MouseEventArgs) Handles ABPGauge.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The offset is relative to the gauge, which moves with the form, so the form shifts
            ' by the pointer's travel: pressed at (10,10) and now at (15,12) moves the window 5
            ' right and 2 down.
            Me.Location = New Point(Me.Location.X + e.X - _MouseOffset.X, Me.Location.Y + e.Y - _MouseOffset.Y)
        End If
    End Sub
    Private Sub Gauge_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ABPGauge.MouseDoubleClick
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub
    Private Sub ConnectToServer()
        ' Dropping any existing link first also re-enables the Connect menu, so if ConnectTo
        ' throws, the menu stays available for a retry.
        DisconnectFromServer()

        Try
            TCPClient.ConnectTo(My.Settings.RemoteHost, My.Settings.RemotePort)

            If TCPClient.Connected Then
                mnuConnect.Enabled = False
            Else
                mnuConnect.Enabled = True
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub DisconnectFromServer()

        Try
            TCPClient.Disconnect()
            ' Lets the component process pending events before Connected is checked.
            TCPClient.DoEvents()

            If TCPClient.Connected Then
                mnuConnect.Enabled = False
            Else
                mnuConnect.Enabled = True
            End If

        Catch ex As Exception

        End Try

    End Sub
    Private Sub TCPClient_OnDataIn(ByVal sender As Object, ByVal e As nsoftware.IPWorks.TCPClientDataInEventArgs) Handles TCPClient.OnDataIn

        weatherData = Communications.ProcessMessage(e.Text)
        If weatherData IsNot Nothing Then
            ' Invoke waits until UpdateGauge has run on the thread that owns the gauge.
            ABPGauge.Invoke(New MyDelegate(AddressOf UpdateGauge))
        End If

    End Sub
    Private Sub UpdateGauge()

        If (weatherData IsNot Nothing) Then
            ABPGauge.MainValue = weatherData.ABP
            Me.Text = String.Format("ABP: {0}", weatherData.ABP)
        End If

    End Sub
    Private Delegate Sub MyDelegate()
End Class

Module RegistrySettings
    Public REG_PROPERTIES As String = "SOFTWARE\NorlaVik\SerialPort\"
    Public REG_HOST As String = "6"
    Public REG_PORT As String = "7"
    Public Sub LoadNetworkSettings()

        Dim rkProperties As Microsoft.Win32.RegistryKey

        rkProperties = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(REG_PROPERTIES, False)
        ' The defaults apply only when the key exists but the value is missing; without the key,
        ' the stored setting is left unchanged.
        If Not rkProperties Is Nothing Then My.Settings.RemoteHost = CType(rkProperties.GetValue(REG_HOST, "localhost"), String)
        If Not rkProperties Is Nothing Then rkProperties.Close()

        ' The key is reopened because it was closed after reading the host.
        rkProperties = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(REG_PROPERTIES, False)
        If Not rkProperties Is Nothing Then My.Settings.RemotePort = CType(rkProperties.GetValue(REG_PORT, 5555), Integer)

        If Not rkProperties Is Nothing Then rkProperties.Close()

    End Sub
End Module
