Imports SolneZa.SDK.VirtualFileSystem

Namespace FileManager

    ''' <summary>
    ''' The download of one file from a server: the server's monitor hands out the URL the browser
    ''' fetches the file from. With a directory security that names a root, only a file the
    ''' security lets the user read is handed out.
    ''' </summary>
    Public Class RemoteDownload

        Private ReadOnly _server As SolneZa.SDK.Objects.Server

        Public Sub New(ByVal server As SolneZa.SDK.Objects.Server)
            _server = server
        End Sub

        Public Property DirectorySecurity As VirtualDirectorySecurity

        Public Property FileName As String

        Public Function GetDownloadUrl() As String
            If DirectorySecurity IsNot Nothing AndAlso Not String.IsNullOrEmpty(DirectorySecurity.RootPhysicalPath) AndAlso
                Not New VirtualDirectory(_server.OperatingSystem, DirectorySecurity).CanReadFile(FileName) Then
                Throw New Security.SecurityException(FileName)
            End If
            Return _server.ServerUtilitiesService.GetDownloadUrl(FileName, HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.Request.IsSecureConnection)
        End Function

    End Class

End Namespace
