' Copies the server host and port from a current-user registry key into My.Settings before the
' form connects.
Imports Microsoft.Win32

Module RegistrySettings
    Public REG_PROPERTIES As String = "SOFTWARE\NorlaVik\SerialPort\"
    Public REG_HOST As String = "6"
    Public REG_PORT As String = "7"

    Public Sub LoadNetworkSettings()
        Dim objRegKey As RegistryKey

        objRegKey = Registry.CurrentUser.OpenSubKey(REG_PROPERTIES, False)
        If objRegKey IsNot Nothing Then
            ' If the key is missing, the stored settings stay unchanged. If the key exists but the
            ' value is absent, the defaults are localhost and port 5555.
            My.Settings.RemoteHost = objRegKey.GetValue(REG_HOST, "localhost")
            objRegKey.Close()
        End If

        objRegKey = Registry.CurrentUser.OpenSubKey(REG_PROPERTIES, False)
        If objRegKey IsNot Nothing Then
            My.Settings.RemotePort = objRegKey.GetValue(REG_PORT, 5555)
        End If

        If objRegKey IsNot Nothing Then
            objRegKey.Close()
        End If
    End Sub
End Module
