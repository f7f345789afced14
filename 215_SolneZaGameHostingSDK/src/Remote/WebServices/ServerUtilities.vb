Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Net

Namespace Remote.WebServices
    ''' <summary>
    ''' SOAP client proxy for the ServerUtilities service, wired the same way as the GameAdmin
    ''' proxy.
    ''' </summary>
    <WebServiceBinding(Name:="ServerUtilitiesSoap", [Namespace]:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities")> _
    Public Class ServerUtilities
        Inherits SolneZa.GameHosting.SDK.Web.References.ServerUtilities.ServerUtilities

        ''' <summary>
        ''' Casts the base request to HttpWebRequest and passes it to ConfigureWebRequest, so every
        ''' call from this proxy gets that shared setup before sending.
        ''' </summary>
        Protected Overrides Function GetWebRequest(ByVal uri As Uri) As System.Net.WebRequest
            Dim request = CType(MyBase.GetWebRequest(uri), HttpWebRequest)
            SolneZa.SDK.Remote.WebServices.WebServiceManager.ConfigureWebRequest(request)
            Return request
        End Function
    End Class
End Namespace
