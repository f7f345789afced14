' Points an FTP provider at a stored file server. Setting FileSource with an Integer constructs a
' FileServer from it, a FileServer object is used directly, and any other value throws. The setter
' rebuilds the inherited server URI as an ftp URI from the server's address, port and credentials.
' It also chooses ordinal or ordinal-ignore-case comparison from the server's CaseSensitive flag.
Namespace FileProviders
    Public Class ExternalFtpServer
        Inherits FtpServer

        Public Overrides Property FileSource As Object
            Get
                Return MyBase.FileSource
            End Get
            Set(value As Object)
                Dim fileServer As Objects.FileServer = Nothing

                If TypeOf value Is Integer Then
                    fileServer = New Objects.FileServer(CInt(value))
                ElseIf TypeOf value Is Objects.FileServer Then
                    fileServer = CType(value, Objects.FileServer)
                End If

                If fileServer Is Nothing Then Throw New Exception(String.Format("The value of type {0} is not supported", If(value Is Nothing, "Nothing", value.GetType.ToString)))

                ' Starts from the existing URI so its path is kept; only scheme, host, port and
                ' credentials change.
                Dim builder As New UriBuilder(_ftpServerUri)
                builder.Scheme = Uri.UriSchemeFtp
                builder.Host = fileServer.FtpIpAddress
                builder.Port = fileServer.FtpPort
                ' User and password are URL-encoded so characters such as @ or : cannot end the
                ' user-info part of the URI.
                builder.UserName = System.Web.HttpUtility.UrlEncode(fileServer.FtpUser)
                builder.Password = System.Web.HttpUtility.UrlEncode(fileServer.FtpPassword)

                _ftpServerUri = builder.Uri

                If fileServer.CaseSensitive Then
                    _fileSystemCompare = StringComparison.Ordinal
                Else
                    _fileSystemCompare = StringComparison.OrdinalIgnoreCase
                End If
            End Set
        End Property
    End Class
End Namespace
