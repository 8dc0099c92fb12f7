Imports Temp.Communications
Imports Temp.RegistrySettings

Public Class Temperature

  ''' <summary>
  ''' The point that the start of the drag opperation starts on
  ''' </summary>
  Private _MouseOffset As Point

  ''' <summary>
  ''' The latest Temperature reading
  ''' </summary>
  Dim weatherData As New Weather

  ''' <summary>
  ''' Load all app settings
  ''' </summary>
  Private Sub Temperature_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    'Load the settings
    LoadNetworkSettings()

    'Connect to the server
    ConnectToServer()

    Me.Width = My.Settings.Width
    Me.Height = My.Settings.Height
    Me.Left = My.Settings.Left
    Me.Top = My.Settings.Top
    Me.TopMost = My.Settings.TopMost
    Me.mnuKeepOnTop.Checked = Me.TopMost
    Me.TempGauge.MainScale.Max = My.Settings.Max
    Me.TempGauge.MainScale.Min = My.Settings.Min

  End Sub

  ''' <summary>
  ''' Save all app settings
  ''' </summary>
  Private Sub Temperature_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

    'Disconnect from the server
    DisconnectFromServer()

    'Save the settings
    My.Settings.Width = Me.Width
    My.Settings.Height = Me.Height
    My.Settings.Left = Me.Left
    My.Settings.Top = Me.Top
    My.Settings.TopMost = Me.TopMost
    My.Settings.Max = Me.TempGauge.MainScale.Max
    My.Settings.Min = Me.TempGauge.MainScale.Min
    My.Settings.Save()

  End Sub

  ''' <summary>
  ''' Show the current scale range in the menu boxes
  ''' </summary>
  Private Sub Options_Opened(sender As Object, e As EventArgs) Handles Options.Opened
    ' The boxes are filled from the live scale, so edits start from the current limits.
    Me.txtMin.Text = Me.TempGauge.MainScale.Min.ToString
    Me.txtMax.Text = Me.TempGauge.MainScale.Max.ToString
  End Sub

  ''' <summary>
  ''' Exit the app
  ''' </summary>
  Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Force connection to the server
  ''' </summary>
  Private Sub mnuConnect_Click(sender As Object, e As EventArgs) Handles mnuConnect.Click
    'Connect to the server
    ConnectToServer()
  End Sub

  ''' <summary>
  ''' Set the gauges minimum range after the
  ''' value in the box has been changed
  ''' </summary>
  Private Sub txtMin_LostFocus(sender As Object, e As EventArgs) Handles txtMin.LostFocus
    If IsNumeric(txtMin.Text) Then
      ' Text that is not numeric is ignored and the scale stays as it was. CInt rounds fractions,
      ' so "12.5" becomes 12.
      Me.TempGauge.MainScale.Min = CInt(txtMin.Text)
    End If
  End Sub

  ''' <summary>
  ''' Set the gauges maximum range after the
  ''' value in the box has been changed
  ''' </summary>
  Private Sub txtMax_LostFocus(sender As Object, e As EventArgs) Handles txtMax.LostFocus
    If IsNumeric(txtMax.Text) Then
      ' Text that is not numeric is ignored and the scale stays as it was. CInt rounds fractions
      ' the same way as for the minimum.
      Me.TempGauge.MainScale.Max = CInt(txtMax.Text)
    End If
  End Sub

  ''' <summary>
  ''' Toggle the TopMost flag
  ''' </summary>
  Private Sub mnuKeepOnTop_Click(sender As Object, e As EventArgs) Handles mnuKeepOnTop.Click
    ' The menu check and TopMost are always changed together so they stay in step.
    If Me.mnuKeepOnTop.Checked Then
      Me.mnuKeepOnTop.Checked = False
      Me.TopMost = False
    Else
      Me.TopMost = True
      Me.mnuKeepOnTop.Checked = True
    End If
  End Sub

  ''' <summary>
  ''' Set the initial drag mouse offset values
  ''' </summary>
  Private Sub TempGauge_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TempGauge.MouseDown
    If e.Button = System.Windows.Forms.MouseButtons.Left Then
      ' Only a left press records the offset, to match the check in MouseMove. A right click is
      ' left free for the context menu.
      Me._MouseOffset = e.Location
    End If
  End Sub

  ''' <summary>
  ''' Drag the gauge around if the left mouse button is down
  ''' </summary>
  Private Sub TempGauge_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TempGauge.MouseMove
    If e.Button = System.Windows.Forms.MouseButtons.Left Then
      Dim location As Point = Me.Location
      ' This moves the form by how far the pointer has moved since MouseDown. For example, with an
      ' offset of (10, 20) and the pointer now at (15, 18), the form shifts by +5, -2. The gauge
      ' fills the form from (0, 0), so the gauge and form coordinates match.
      location.X += e.X - Me._MouseOffset.X
      location.Y += e.Y - Me._MouseOffset.Y
      Me.Location = location
    End If
  End Sub

  ''' <summary>
  ''' On a double click, toggle the Border display
  ''' </summary>
  Private Sub TempGauge_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TempGauge.MouseDoubleClick
    If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None Then
      Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
    Else
      Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
    End If
  End Sub

  ''' <summary>
  ''' Connect to the remote server
  ''' </summary>
  Private Sub ConnectToServer()

    'Disconnect from the server if we are already connected
    DisconnectFromServer()

    ' Any connect failure is swallowed, so mnuConnect keeps the state DisconnectFromServer gave
    ' it.
    Try

      'Connect to the server
      TCPClient.ConnectTo(My.Settings.RemoteHost, My.Settings.RemotePort)

      ' Connect stays enabled only while no connection exists, so the user can retry.
      If Me.TCPClient.Connected Then
        Me.mnuConnect.Enabled = False
      Else
        Me.mnuConnect.Enabled = True
      End If

    Catch

    End Try

  End Sub

  ''' <summary>
  ''' Disconnect to the remote server
  ''' </summary>
  Private Sub DisconnectFromServer()

    Try

      'Disconnect from the server
      TCPClient.Disconnect()

      'Let any pending events finish
      TCPClient.DoEvents()

      If Me.TCPClient.Connected Then
        Me.mnuConnect.Enabled = False
      Else
        Me.mnuConnect.Enabled = True
      End If

    Catch

    End Try

  End Sub

  ''' <summary>
  ''' Data has come in from the Server
  ''' </summary>
  Private Sub TCPClient_OnDataIn(sender As Object, e As nsoftware.IPWorks.TCPClientDataInEventArgs) Handles TCPClient.OnDataIn

    'Process the incomming message
    weatherData = ProcessMessage(e.Text)

    'Update the gauge
    If weatherData IsNot Nothing Then
      'Use a delegate to update the UI
      Dim del As New MyDelegate(AddressOf UpdateGauge)
      ' Invoke runs UpdateGauge on the thread that owns the gauge, whichever thread raises
      ' OnDataIn. It blocks until the update finishes.
      Me.TempGauge.Invoke(del)
    End If

  End Sub

  ''' <summary>
  ''' Set delegate for UI update
  ''' </summary>
  Private Delegate Sub MyDelegate()

  ''' <summary>
  ''' Update the Tempurature Gauge
  ''' </summary>
  Public Sub UpdateGauge()
    If weatherData IsNot Nothing Then
      ' The value is rounded to two places, so 71.456 shows as 71.46.
      Me.TempGauge.MainValue = Math.Round(weatherData.TEMP, 2)
      Me.Text = String.Format("Temp: {0}", Math.Round(weatherData.TEMP, 2))
    End If
  End Sub

End Class
