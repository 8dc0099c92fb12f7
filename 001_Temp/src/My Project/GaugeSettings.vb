Namespace My
    ' The settings every gauge shares: window position, TopMost and the weather server's address.
    ' Each gauge adds its own window size (and scale limits) in its Settings.Designer.vb.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Shared instance wrapped by Synchronized, so reads and writes from several threads are
        ''' serialized; Station.Settings finds this property by the name "Default" through
        ''' reflection, so renaming it breaks the tests.
        ''' </summary>
        Public Shared ReadOnly Property [Default] As MySettings = CType(Synchronized(New MySettings()), MySettings)

        ''' <summary>
        ''' User-scoped settings are read from and saved to the user's own configuration; when
        ''' nothing is saved, the DefaultSettingValue text is converted to the property type, here
        ''' 0.
        ''' </summary>
        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property Left As Integer
            Get
                ' The indexer key must equal the property name, because the tests set and read
                ' these settings through the indexer by that name.
                Return CType(Me("Left"), Integer)
            End Get
            Set(value As Integer)
                Me("Left") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("0")>
        Public Property Top As Integer
            Get
                Return CType(Me("Top"), Integer)
            End Get
            Set(value As Integer)
                Me("Top") = value
            End Set
        End Property

        ''' <summary>
        ''' A gauge starts on top of other windows until the user's choice is saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("True")>
        Public Property TopMost As Boolean
            Get
                Return CType(Me("TopMost"), Boolean)
            End Get
            Set(value As Boolean)
                Me("TopMost") = value
            End Set
        End Property

        ''' <summary>
        ''' With no saved value the gauge's fallback server is localhost:5555 (see RemotePort); a
        ''' test checks that both values survive an exit and a reload.
        ''' </summary>
        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("localhost")>
        Public Property RemoteHost As String
            Get
                Return CType(Me("RemoteHost"), String)
            End Get
            Set(value As String)
                Me("RemoteHost") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("5555")>
        Public Property RemotePort As Integer
            Get
                Return CType(Me("RemotePort"), Integer)
            End Get
            Set(value As Integer)
                Me("RemotePort") = value
            End Set
        End Property

        ' Mono saves a setting still at its default as empty, so the server's address is assigned before each save.
        Private Sub MySettings_SettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            ' SettingsSaving is raised before anything is written, so assigning each value to
            ' itself here, read through the indexer and set back, happens before every save, one
            ' line per setting.
            RemoteHost = RemoteHost
            RemotePort = RemotePort
        End Sub
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module MySettingsProperty
        ''' <summary>
        ''' HideModuleName lets gauge code write My.Settings instead of naming this module.
        ''' </summary>
        Friend ReadOnly Property Settings As MySettings
            Get
                Return MySettings.Default
            End Get
        End Property
    End Module
End Namespace
