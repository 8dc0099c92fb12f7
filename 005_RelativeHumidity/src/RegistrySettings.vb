' Copies the remote host and port from a current-user registry key into application settings,
' defaulting to localhost and 5555 for absent values; a missing key leaves the existing settings
' untouched.
Imports Microsoft.Win32

Module RegistrySettings

    Public REG_PROPERTIES As String = "SOFTWARE\NorlaVik\SerialPort\"
    Public REG_HOST As String = "6"
    Public REG_PORT As String = "7"

    Public Sub LoadNetworkSettings()

        'Get Definition 
        Dim reg As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_PROPERTIES, False)
        If Not reg Is Nothing Then

            My.Settings.RemoteHost = reg.GetValue(REG_HOST, "localhost")
            reg.Close()

        End If


        'Get Definition 
        reg = Registry.CurrentUser.OpenSubKey(REG_PROPERTIES, False)
        ' The key is reopened read-only, and is closed below.
        If Not reg Is Nothing Then

            My.Settings.RemotePort = reg.GetValue(REG_PORT, 5555)

        End If

        If Not reg Is Nothing Then
            reg.Close()
        End If

    End Sub

End Module
