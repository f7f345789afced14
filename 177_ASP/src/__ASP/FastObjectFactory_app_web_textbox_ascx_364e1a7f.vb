' Builds the dynamic-forms text box user control through one shared method and returns it typed as
' Object.
Option Strict On
Option Explicit On


Namespace __ASP
Friend Class FastObjectFactory_app_web_textbox_ascx_364e1a7f

    ''' <summary>
    ''' The private constructor blocks instances, so callers can only use the shared method.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Shared Function Create_ASP_interface_base_usercontrols_dynamicforms_formviewer_textbox_ascx() As Object
        Return New Global.ASP.interface_base_usercontrols_dynamicforms_formviewer_textbox_ascx()
    End Function
End Class
End Namespace
