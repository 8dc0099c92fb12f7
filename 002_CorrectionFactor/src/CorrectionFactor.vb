' Receives weather readings over TCP, turns each into a correction factor and shows it on a gauge
' and in the window title. Load reads the registry network settings before connecting, then
' restores size, position, top-most state and gauge range; closing disconnects and saves them
' back. Each incoming message is parsed into the shared weatherData field, and UpdateGauge is then
' run on the gauge's thread through Invoke. Dragging the gauge moves the window, and
' double-clicking it toggles the border.
Imports ChartFX.WinForms
Imports nsoftware.IPWorks

Public Class CorrectionFactor
    Private Delegate Sub MyDelegate()
    Private _MouseOffset As Point
    Private weatherData As New Weather()

    Private Sub CorrectionFactor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The registry values must be copied into My.Settings first, because ConnectToServer reads
        ' the host and port from there.
        Call LoadNetworkSettings()
        ConnectToServer()

        Me.Width = My.Settings.Width
        Me.Height = My.Settings.Height
        Me.Left = My.Settings.Left
        Me.Top = My.Settings.Top
        Me.TopMost = My.Settings.TopMost
        mnuKeepOnTop.Checked = Me.TopMost
        CorrectionGauge.MainScale.Max = My.Settings.Max
        CorrectionGauge.MainScale.Min = My.Settings.Min
    End Sub

    Private Sub CorrectionFactor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        DisconnectFromServer()
        My.Settings.Width = Me.Width
        My.Settings.Height = Me.Height
        My.Settings.Left = Me.Left
        My.Settings.Top = Me.Top
        My.Settings.TopMost = Me.TopMost
        My.Settings.Max = CorrectionGauge.MainScale.Max
        My.Settings.Min = CorrectionGauge.MainScale.Min
        My.Settings.Save()
    End Sub

    Private Sub Options_Opened(sender As Object, e As EventArgs) Handles Options.Opened
        txtMin.Text = CorrectionGauge.MainScale.Min.ToString
        txtMax.Text = CorrectionGauge.MainScale.Max.ToString
    End Sub


    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuConnect_Click(sender As Object, e As EventArgs) Handles mnuConnect.Click
        ConnectToServer()
    End Sub

    Private Sub txtMin_LostFocus(sender As Object, e As EventArgs) Handles txtMin.LostFocus
        If IsNumeric(txtMin.Text) Then
            CorrectionGauge.MainScale.Min = CDbl(txtMin.Text)
        End If
    End Sub

    Private Sub txtMax_LostFocus(sender As Object, e As EventArgs) Handles txtMax.LostFocus
        If IsNumeric(txtMax.Text) Then
            CorrectionGauge.MainScale.Max = CDbl(txtMax.Text)
        End If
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

    Private Sub CorrectionGauge_MouseDown(sender As Object, e As MouseEventArgs) Handles CorrectionGauge.MouseDown
        If e.Button = MouseButtons.Left Then
            ' This is the press point relative to the gauge, kept so that later moves can be
            ' measured against it.
            _MouseOffset = e.Location
        End If
    End Sub

    Private Sub CorrectionGauge_MouseMove(sender As Object, e As MouseEventArgs) Handles CorrectionGauge.MouseMove
        If e.Button = MouseButtons.Left Then
            ' This shifts the form by how far the pointer has moved from the press point. For
            ' example, pressing at (10,5) and then moving to (30,5) moves the form 20 pixels
            ' right, which puts the pointer back at (10,5) relative to the gauge.
            Me.Location = New Point(Me.Location.X + e.X - _MouseOffset.X, Me.Location.Y + e.Y - _MouseOffset.Y)
        End If
    End Sub

    Private Sub CorrectionGauge_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles CorrectionGauge.MouseDoubleClick
        If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub

    Private Sub ConnectToServer()
        ' Any existing link is dropped first, so the menu's Connect always starts a fresh
        ' connection. Both methods leave mnuConnect enabled only while disconnected.
        DisconnectFromServer()

        Try
            TCPClient.ConnectTo(My.Settings.RemoteHost, My.Settings.RemotePort)
            If TCPClient.Connected Then
                mnuConnect.Enabled = False
            Else
                mnuConnect.Enabled = True
            End If
        Catch
        End Try
    End Sub

    Private Sub DisconnectFromServer()
        Try
            TCPClient.Disconnect()
            ' This lets the component handle pending events before Connected is read.
            TCPClient.DoEvents()
            If TCPClient.Connected Then
                mnuConnect.Enabled = False
            Else
                mnuConnect.Enabled = True
            End If
        Catch
        End Try
    End Sub

    Private Sub TCPClient_OnDataIn(ByVal sender As Object, ByVal e As TCPClientDataInEventArgs) Handles TCPClient.OnDataIn
        ' weatherData is overwritten even when ProcessMessage returns Nothing, which is why
        ' UpdateGauge checks it again when it runs later.
        weatherData = ProcessMessage(e.Text)
        If weatherData IsNot Nothing Then
            CorrectionGauge.Invoke(New MyDelegate(AddressOf UpdateGauge))
        End If
    End Sub

    Private Sub UpdateGauge()
        If weatherData IsNot Nothing Then
            ' 459.7 + TEMP turns Fahrenheit into Rankine, and 519.7 is 60°F. At TEMP 60, ABP 29.92
            ' and VP 0, the terms a, b and c all equal 1, giving CF 1.00.
            Dim a As Single = Math.Sqrt((459.7 + weatherData.TEMP) / 519.7)
            Dim b As Single = (29.92 / weatherData.ABP)
            Dim c As Single = weatherData.ABP / (weatherData.ABP - weatherData.VP)

            ' The factor is rounded to two decimals for both the gauge and the title.
            CorrectionGauge.MainValue = Math.Round(a * b * c, 2)
            Me.Text = $"CF: {Math.Round(a * b * c, 2)}"
        End If
    End Sub
End Class
