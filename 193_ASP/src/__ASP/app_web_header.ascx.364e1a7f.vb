' Creates the header user control through one shared method that returns a new instance typed as
' Object.
Namespace __ASP
Friend Class FastObjectFactory_app_web_header_ascx_364e1a7f

    ''' <summary>
    ''' Private, so the class cannot be instantiated from outside and serves only as a holder for
    ''' the shared factory.
    ''' </summary>
    Private Sub New()
        MyBase.New
    End Sub

    ''' <summary>
    ''' Fast object creator for type ASP.interface_base_usercontrols_dynamicforms_formviewer_header_ascx.
    ''' </summary>
    Public Shared Function Create_ASP_interface_base_usercontrols_dynamicforms_formviewer_header_ascx() As Object
        Return New Global.ASP.interface_base_usercontrols_dynamicforms_formviewer_header_ascx()
    End Function

End Class
End Namespace
