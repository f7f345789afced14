' Resource class written for the missing generated one: its texts are in the .resx beside it,
' embedded as SolneZa.GameHosting.SDK.Resources.SteamCmd.resources.
Option Strict On
Option Explicit On

Namespace Resources
    Public Class SteamCmd

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    _resourceManager = New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.SteamCmd", GetType(SteamCmd).Assembly)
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

        Public Shared Function Command_HldsUpdateToolArgsFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
            Return String.Format(Global.System.Globalization.CultureInfo.CurrentCulture, ResourceManager.GetString("Command_HldsUpdateToolArgsFormat", Culture), arg0, arg1, arg2)
        End Function

        Public Shared Function Command_SteamCmdDownloadScriptAnonymousFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object) As String
            Return String.Format(Global.System.Globalization.CultureInfo.CurrentCulture, ResourceManager.GetString("Command_SteamCmdDownloadScriptAnonymousFormat", Culture), arg0, arg1, arg2, arg3, arg4)
        End Function

        Public Shared Function Command_SteamCmdDownloadScriptFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object, ByVal arg5 As Object, ByVal arg6 As Object) As String
            Return String.Format(Global.System.Globalization.CultureInfo.CurrentCulture, ResourceManager.GetString("Command_SteamCmdDownloadScriptFormat", Culture), arg0, arg1, arg2, arg3, arg4, arg5, arg6)
        End Function
    End Class
End Namespace
