' Resource class written for the missing generated one: its texts are in the .resx beside it,
' embedded as SolneZa.GameHosting.SDK.Resources.TeamSpeak.resources.
Option Strict On
Option Explicit On

Namespace Resources
    Public Class TeamSpeak

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    _resourceManager = New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.TeamSpeak", GetType(TeamSpeak).Assembly)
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

        Public Shared ReadOnly Property Message_AutomaticallyGeneratedToken() As String
            Get
                Return ResourceManager.GetString("Message_AutomaticallyGeneratedToken", Culture)
            End Get
        End Property

        Public Shared Function Message_CouldNotFindServerGroupFormat(ByVal arg0 As Object) As String
            Return String.Format(Global.System.Globalization.CultureInfo.CurrentCulture, ResourceManager.GetString("Message_CouldNotFindServerGroupFormat", Culture), arg0)
        End Function

        Public Shared Function Message_NotTeamspeakServerFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
            Return String.Format(Global.System.Globalization.CultureInfo.CurrentCulture, ResourceManager.GetString("Message_NotTeamspeakServerFormat", Culture), arg0, arg1, arg2)
        End Function

        Public Shared Function Message_PortInUseFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Return String.Format(Global.System.Globalization.CultureInfo.CurrentCulture, ResourceManager.GetString("Message_PortInUseFormat", Culture), arg0, arg1)
        End Function

        Public Shared Function Message_TeamspeakVersionxNotImplemented(ByVal arg0 As Object) As String
            Return String.Format(Global.System.Globalization.CultureInfo.CurrentCulture, ResourceManager.GetString("Message_TeamspeakVersionxNotImplemented", Culture), arg0)
        End Function
    End Class
End Namespace
