Imports System.ComponentModel
Imports System.Web
Imports System.Web.Services
Imports SolneZa.Helper.GameServerInfo
Imports SolneZa.GameHosting.SDK
Imports SolneZa.SDK
Imports SolneZa.SDK.Remote

Namespace QueryProtocols
    ''' <summary>
    ''' Only supplies credentials and attribute keys to the Epic base class. The class has no query
    ''' logic of its own.
    ''' </summary>
    Public Class ArkSurvivalAscended
        Inherits Epic
        ''' <summary>
        ''' The base class reads each credential and key from these overrides, so all values here
        ''' are fixed literals and every instance reports the same ones.
        ''' </summary>
        Public Overrides ReadOnly Property ClientId As String
            Get
                ' The text is returned exactly as written, and nothing in this class checks or
                ' changes it.
                Return "YOUR_CLIENT_ID"
            End Get
        End Property
        Public Overrides ReadOnly Property ClientSecret As String
            Get
                Return "YOUR_CLIENT_SECRET"
            End Get
        End Property
        Public Overrides ReadOnly Property DeploymentId As String
            Get
                ' The deployment value is fixed at build time like the other credentials, so
                ' changing it means rebuilding the class.
                Return "YOUR_DEPLOYMENT_ID"
            End Get
        End Property
        Public Overrides ReadOnly Property ExternalAuthType As String
            Get
                ' The auth type is a lowercase literal that the Epic base class receives
                ' unchanged.
                Return "epicgames"
            End Get
        End Property
        Public Overrides ReadOnly Property GrantType As String
            Get
                ' The grant type is returned unchanged, just as the auth type is.
                Return "external_auth"
            End Get
        End Property
        ''' <summary>
        ''' These keys are dotted paths under "attributes." or "settings.", except the player count,
        ''' which is read from the top-level "totalPlayers".
        ''' </summary>
        Public Overrides ReadOnly Property NameKey As String
            Get
                Return "attributes.ATTRIBUTE_1_STRING"
            End Get
        End Property
        Public Overrides ReadOnly Property GameTypeKey As String
            Get
                ' The game type is read from a different attribute than the server name, even
                ' though both are string attributes under "attributes.".
                Return "attributes.CUSTOMSERVERSETTINGS_1_STRING"
            End Get
        End Property
        Public Overrides ReadOnly Property MapKey As String
            Get
                ' The map key ends in "_s", unlike the other attribute keys, which end in
                ' "_STRING".
                Return "attributes.MAPNAME_s"
            End Get
        End Property
        Public Overrides ReadOnly Property NumPlayersKey As String
            Get
                Return "totalPlayers"
            End Get
        End Property

        Public Overrides ReadOnly Property MaxPlayersKey As String
            Get
                ' The maximum comes from the "settings." branch, while the current count comes
                ' from a top-level field, so the two numbers are read from separate parts of the
                ' same result.
                Return "settings.maxPublicPlayers"
            End Get
        End Property

        Public Overrides ReadOnly Property GameName As String
            Get
                ' The display name is a plain label and does not match the class name.
                Return "Ark Survival"
            End Get
        End Property
    End Class
End Namespace
