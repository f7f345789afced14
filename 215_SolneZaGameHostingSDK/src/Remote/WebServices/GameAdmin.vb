Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Net

Namespace Remote.WebServices
    ''' <summary>
    ''' SOAP client proxy for the GameAdmin service that adjusts each outgoing request.
    ''' </summary>
    <WebServiceBinding(Name:="GameAdminSoap", [Namespace]:="http://www.solneza.com/Monitor/GameHosting/GameAdmin")> _
    Public Class GameAdmin
        Inherits SolneZa.GameHosting.SDK.Web.References.GameAdmin.GameAdmin

        ''' <summary>
        ''' Every request the proxy creates passes through ConfigureWebRequest before it is sent;
        ''' CType throws InvalidCastException if the base call returns a non-HTTP request.
        ''' </summary>
        Protected Overrides Function GetWebRequest(ByVal uri As Uri) As System.Net.WebRequest
            Dim request = CType(MyBase.GetWebRequest(uri), HttpWebRequest)
            SolneZa.SDK.Remote.WebServices.WebServiceManager.ConfigureWebRequest(request)
            Return request
        End Function
    End Class
End Namespace
