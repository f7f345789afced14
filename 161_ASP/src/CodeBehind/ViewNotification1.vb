Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ViewNotification.ascx (ASP.interface_base_usercontrols_viewnotification_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ViewNotification1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents PlaceHolderMessage As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
