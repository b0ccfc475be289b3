Namespace My
    ''' <summary>
    ''' The link to the controller, from the applicationSettings of app.config. LinkType is
    ''' Define_APC615.ComType: 0 USB and 1 Com open PortName at BaudRate, 2 TCP_IP connects to
    ''' Host at TcpPort. ModAddr is the controller's slave address.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")> _
        Public ReadOnly Property LinkType() As Integer
            Get
                Return CType(Me("LinkType"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("COM1")> _
        Public ReadOnly Property PortName() As String
            Get
                Return CType(Me("PortName"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("9600")> _
        Public ReadOnly Property BaudRate() As Integer
            Get
                Return CType(Me("BaudRate"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public ReadOnly Property Host() As String
            Get
                Return CType(Me("Host"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("5020")> _
        Public ReadOnly Property TcpPort() As Integer
            Get
                Return CType(Me("TcpPort"), Integer)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public ReadOnly Property ModAddr() As Byte
            Get
                Return CType(Me("ModAddr"), Byte)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.APC615.My.MySettings
            Get
                Return Global.APC615.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
