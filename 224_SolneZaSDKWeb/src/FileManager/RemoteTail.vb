Imports SolneZa.SDK.Database
Imports SolneZa.SDK.VirtualFileSystem

Namespace FileManager

    ''' <summary>
    ''' A live view of a file on a server: its details are stored on the server's monitor as a
    ''' page parameter, and the URL of the monitor's StreamFile page reads them back by its key.
    ''' </summary>
    Public Class RemoteTail

        Private ReadOnly _server As SolneZa.SDK.Objects.Server
        Private ReadOnly _parameters As New XmlField()

        Public Sub New(ByVal server As SolneZa.SDK.Objects.Server, ByVal directorySecurity As VirtualDirectorySecurity, ByVal filePath As String, ByVal fileName As String, ByVal description As String, ByVal fullPath As String, ByVal serviceId As Integer)
            _server = server
            _parameters.SetValue("FilePath", filePath)
            _parameters.SetValue("FileName", fileName)
            _parameters.SetValue("Description", description)
            _parameters.SetValue("FullPath", fullPath)
            _parameters.SetValue("ServiceId", serviceId)
            _parameters.SetObject("DirectorySecurity", directorySecurity)
        End Sub

        ''' <summary>Lines holding one of these are left out of the view.</summary>
        Public Property OutputFilters As String()

        Public Function GetUrl() As String
            If OutputFilters IsNot Nothing Then _parameters.SetObject("OutputFilters", OutputFilters)
            Dim key As String = Guid.NewGuid().ToString()
            _server.ServerUtilitiesService.StorePageParameter(key, _parameters.ToString())
            Dim isSecure As Boolean = _server.StandardPort > 0 AndAlso HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Request.IsSecureConnection
            Return String.Format("{0}://{1}:{2}{3}/StreamFile.aspx?key={4}", If(isSecure, "https", "http"), SolneZa.SDK.Misc.Server.GetIpHostname(_server.ServerId, _server.PrimaryIp), If(isSecure, _server.SecurePort, _server.StandardPort), _server.MonitorVirtualDirectory, key)
        End Function

    End Class

End Namespace
