' Resource class written for the missing generated one: its texts are in the .resx beside it,
' embedded as SolneZa.GameHosting.SDK.Web.Resources.PageSearchProvider.resources.
Option Strict On
Option Explicit On

Namespace Resources
    Public Class PageSearchProvider

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    _resourceManager = New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Web.Resources.PageSearchProvider", GetType(PageSearchProvider).Assembly)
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

        Public Shared ReadOnly Property PageGameSearch_EmptyMessage() As String
            Get
                Return ResourceManager.GetString("PageGameSearch_EmptyMessage", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property PageServiceSearch_EmptyMessage() As String
            Get
                Return ResourceManager.GetString("PageServiceSearch_EmptyMessage", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property PageTeamSpeakServerSearch_EmptyMessage() As String
            Get
                Return ResourceManager.GetString("PageTeamSpeakServerSearch_EmptyMessage", Culture)
            End Get
        End Property
    End Class
End Namespace
