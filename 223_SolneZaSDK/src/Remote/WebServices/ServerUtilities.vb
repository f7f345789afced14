Imports System.Net
Imports System.Threading
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports SolneZa.SDK.Net

Namespace Remote.WebServices
    ''' <summary>
    ''' Online counterpart of OfflineServerUtilities, using the same ServerUtilitiesSoap binding.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="ServerUtilitiesSoap", [Namespace]:="http://www.solneza.com/Monitor/Standard/ServerUtilities")>
    Public Class ServerUtilities
        Inherits SolneZa.SDK.Web.References.ServerUtilities.ServerUtilities

        ''' <summary>
        ''' Uses the online overload, so the request host is resolved to a server id and that
        ''' server's KeepAlive choice can override the global one.
        ''' </summary>
        Protected Overrides Function GetWebRequest(ByVal Uri As System.Uri) As System.Net.WebRequest
            Dim request As HttpWebRequest = CType(MyBase.GetWebRequest(Uri), HttpWebRequest)
            WebServiceManager.ConfigureWebRequest(request)

            Return request
        End Function
    End Class
End Namespace
