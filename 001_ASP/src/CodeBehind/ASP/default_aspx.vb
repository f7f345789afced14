Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Default.aspx (absent from the source): the Login master page with the
    ''' Login control in its main placeholder.
    ''' </summary>
    Public Class default_aspx
        Inherits Global.Web.Base.Login
        Implements System.Web.SessionState.IRequiresSessionState

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Default.aspx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.RequiresAuthentication = False
            Me.MasterPageFile = "~/App_Themes_Code/Default/Login.master"
            ' As the compiled pages do: the session's language becomes the request's culture.
            Me.InitializeCulture()
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(AddressOf BuildContent))
        End Sub

        Private Sub BuildContent(ByVal container As Control)
            Dim control As New interface_base_usercontrols_login_ascx()
            Me.Login1 = control
            control.TemplateControl = Me
            control.InitializeAsUserControl(Me.Page)
            control.ID = "Login1"
            CType(container, IParserAccessor).AddParsedSubObject(control)
        End Sub

    End Class
End Namespace
