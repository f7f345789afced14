' Returns new dialog master page instances from a shared method; the private constructor blocks
' instantiating the factory itself.
Namespace __ASP
    Friend Class FastObjectFactory_app_web_dialog_master_58039534
        Private Sub New()
        End Sub
        Public Shared Function Create_ASP_app_themes_code_default_dialog_master() As Object
            Return New ASP.app_themes_code_default_dialog_master()
        End Function
    End Class
End Namespace
