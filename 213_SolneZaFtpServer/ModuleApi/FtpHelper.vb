''' <summary>
''' Helpers of the FTP server module.
''' </summary>
Public NotInheritable Class FtpHelper

    ''' <summary>
    ''' The key of the SFTP library's licence, which ServiceSftp hands to the library. The key is not
    ''' in the source, and none is made up: it is empty.
    ''' </summary>
    Public Shared ReadOnly Property RebexLicense As String
        Get
            Return String.Empty
        End Get
    End Property

    Private Sub New()
    End Sub

End Class
