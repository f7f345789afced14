''' <summary>
''' Names the FTP service uses: the service id its users' activity is logged under (the same id as
''' its configuration key and its permission module, FTPServerV2).
''' </summary>
Public NotInheritable Class Constants

    Public NotInheritable Class ServiceInfo
        Public Const ServiceId As String = "FTPServerV2"
    End Class

End Class
