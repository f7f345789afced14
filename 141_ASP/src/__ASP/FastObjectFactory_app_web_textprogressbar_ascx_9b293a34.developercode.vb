' Creates the text progress bar control with a direct constructor call; the private constructor
' means the class is never instantiated.
Option Strict On
Option Explicit On

Namespace __ASP

  Friend Class FastObjectFactory_app_web_textprogressbar_ascx_9b293a34

      Private Sub New()
      End Sub

      Public Shared Function Create_ASP_interface_base_usercontrols_progress_textprogressbar_ascx() As Object
          Return New ASP.interface_base_usercontrols_progress_textprogressbar_ascx()
      End Function
  End Class

End Namespace
