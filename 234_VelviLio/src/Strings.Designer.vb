''' <summary>
''' Strongly typed access to the Strings resource (Strings.resx): the game server's executable
''' and the command line ProcessLauncher starts it with.
''' </summary>
Friend Module Strings

    Private resourceMan As Global.System.Resources.ResourceManager

    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                resourceMan = New Global.System.Resources.ResourceManager("VelviLio.Strings", GetType(Strings).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    Friend ReadOnly Property GameServerExe() As String
        Get
            Return ResourceManager.GetString("GameServerExe")
        End Get
    End Property

    Friend ReadOnly Property GameServerCmd() As String
        Get
            Return ResourceManager.GetString("GameServerCmd")
        End Get
    End Property

    Friend ReadOnly Property GameServerCmdCPU() As String
        Get
            Return ResourceManager.GetString("GameServerCmdCPU")
        End Get
    End Property

    Friend ReadOnly Property GameServerCmdPriority() As String
        Get
            Return ResourceManager.GetString("GameServerCmdPriority")
        End Get
    End Property
End Module
