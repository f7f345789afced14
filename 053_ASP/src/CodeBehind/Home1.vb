Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Home.ascx (ASP.interface_base_usercontrols_home_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Home1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents WidgetContainerHome As ASP.interface_base_usercontrols_widgetcontainer_ascx
        Protected WithEvents DivDetail As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
