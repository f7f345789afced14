Imports System.IO

''' <summary>
''' Folders of the running application.
''' </summary>
Public NotInheritable Class Area

    ''' <summary>
    ''' Root folder of the web application (or of the program outside a web host), ending with a
    ''' directory separator.
    ''' </summary>
    Public Shared ReadOnly Property WebRoot As String
        Get
            Dim root As String = If(System.Web.Hosting.HostingEnvironment.IsHosted, System.Web.HttpRuntime.AppDomainAppPath, AppDomain.CurrentDomain.BaseDirectory)
            If Not root.EndsWith(Path.DirectorySeparatorChar.ToString()) Then root &= Path.DirectorySeparatorChar
            Return root
        End Get
    End Property

End Class
