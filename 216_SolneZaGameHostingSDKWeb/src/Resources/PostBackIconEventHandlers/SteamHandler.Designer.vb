' Resource class written for the missing generated one: its texts are in the .resx beside it,
' embedded as SolneZa.GameHosting.SDK.Web.Resources.PostBackIconEventHandlers.SteamHandler.resources.
Option Strict On
Option Explicit On

Namespace Resources.PostBackIconEventHandlers
    Public Class SteamHandler

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    _resourceManager = New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Web.Resources.PostBackIconEventHandlers.SteamHandler", GetType(SteamHandler).Assembly)
                End If
                Return _resourceManager
            End Get
        End Property

        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property Command_WindowsServiceStoppedSteamCmd() As String
            Get
                Return ResourceManager.GetString("Command_WindowsServiceStoppedSteamCmd", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Command_WindowsServiceStoppedSteamCmd_Debug() As String
            Get
                Return ResourceManager.GetString("Command_WindowsServiceStoppedSteamCmd_Debug", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Command_WindowsServiceStopped() As String
            Get
                Return ResourceManager.GetString("Command_WindowsServiceStopped", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Command_WindowsServiceStopped_Debug() As String
            Get
                Return ResourceManager.GetString("Command_WindowsServiceStopped_Debug", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Command_LinuxServiceStoppedSteamCmd() As String
            Get
                Return ResourceManager.GetString("Command_LinuxServiceStoppedSteamCmd", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Command_LinuxServiceStoppedSteamCmd_Debug() As String
            Get
                Return ResourceManager.GetString("Command_LinuxServiceStoppedSteamCmd_Debug", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Command_LinuxServiceStopped() As String
            Get
                Return ResourceManager.GetString("Command_LinuxServiceStopped", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Command_LinuxServiceStopped_Debug() As String
            Get
                Return ResourceManager.GetString("Command_LinuxServiceStopped_Debug", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Message_Confirm() As String
            Get
                Return ResourceManager.GetString("Message_Confirm", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Message_NotAvailable() As String
            Get
                Return ResourceManager.GetString("Message_NotAvailable", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Message_SteamAccountRequired() As String
            Get
                Return ResourceManager.GetString("Message_SteamAccountRequired", Culture)
            End Get
        End Property
    End Class
End Namespace
