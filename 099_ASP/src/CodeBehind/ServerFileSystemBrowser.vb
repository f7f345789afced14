Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/ServerFileSystemBrowser.ascx (ASP.interface_base_usercontrols_objectselection_serverfilesystembrowser_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ServerFileSystemBrowser
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents HiddenFieldSelectedValue As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxShowHidden As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents t As Telerik.Web.UI.RadTreeView
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Public Property DisableHiddenFiles As Boolean

    End Class
End Namespace
