Namespace My
    ' The window size and scale limits of this gauge; GaugeSettings.vb holds the settings all gauges share.
    Partial Friend NotInheritable Class MySettings

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("438")>
        Public Property Width As Integer
            Get
                Return CType(Me("Width"), Integer)
            End Get
            Set(value As Integer)
                Me("Width") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSetting(), Global.System.Configuration.DefaultSettingValue("409")>
        Public Property Height As Integer
            Get
                Return CType(Me("Height"), Integer)
            End Get
            Set(value As Integer)
                Me("Height") = value
            End Set
        End Property
    End Class
End Namespace
