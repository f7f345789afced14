''' <summary>
''' Module ids of the core module's pages, as stored in the site map.
''' </summary>
Public NotInheritable Class SecurityId
    ''' <summary>
    ''' The server pages (20, 21, 61–63, 67) belong to the core module.
    ''' </summary>
    Public Const Server As String = "Core"
End Class
