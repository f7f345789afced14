Namespace Properties
    ''' <summary>
    ''' Application settings of the game hosting SDK; each can be set in the host's .config file.
    ''' </summary>
    Public NotInheritable Class Settings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As Settings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings()), Settings)

        Public Shared ReadOnly Property [Default]() As Settings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Semicolon-separated names of the server archives of a Minecraft service.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("minecraft_server.jar;server.jar;")>
        Public ReadOnly Property MinecraftJarArchives() As String
            Get
                Return CType(Me("MinecraftJarArchives"), String)
            End Get
        End Property
    End Class
End Namespace
