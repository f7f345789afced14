Imports System.Net
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports SolneZa.SDK.Net

Namespace Remote.WebServices
    ''' <summary>
    ''' Reuses the FirewallSoap binding of the inherited generated proxy.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="FirewallSoap", [Namespace]:="http://www.solneza.com/Monitor/Standard/Firewall")>
    Public Class Firewall
        Inherits SolneZa.SDK.Web.References.Firewall.Firewall

        ''' <summary>
        ''' Each outgoing call gets keep-alive from the app setting or from the cached server that
        ''' matches the host. It also gets a one-hour overall timeout and a one-minute read/write
        ''' timeout.
        ''' </summary>
        Protected Overrides Function GetWebRequest(ByVal Uri As System.Uri) As System.Net.WebRequest
            Dim request As HttpWebRequest = CType(MyBase.GetWebRequest(Uri), HttpWebRequest)
            WebServiceManager.ConfigureWebRequest(request)
            Return request
        End Function
    End Class
End Namespace
