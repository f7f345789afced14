' Resource class written for the missing generated one: its texts are in the .resx beside it,
' embedded as SolneZa.GameHosting.SDK.Resources.Gaming.ServerQuery.resources.
Option Strict On
Option Explicit On

Namespace Resources.Gaming
    Public Class ServerQuery

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    _resourceManager = New Global.System.Resources.ResourceManager("SolneZa.GameHosting.SDK.Resources.Gaming.ServerQuery", GetType(ServerQuery).Assembly)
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

        Public Shared ReadOnly Property Message_Results_NoData() As String
            Get
                Return ResourceManager.GetString("Message_Results_NoData", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Message_CorruptData() As String
            Get
                Return ResourceManager.GetString("Message_CorruptData", Culture)
            End Get
        End Property

        Public Shared ReadOnly Property Message_CorruptData1() As String
            Get
                Return ResourceManager.GetString("Message_CorruptData1", Culture)
            End Get
        End Property
    End Class
End Namespace
