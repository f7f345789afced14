''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/GeneralSettings.ascx (ASP.interface_base_usercontrols_generalsettings_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GeneralSettings1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadSiteMap1 As Telerik.Web.UI.RadSiteMap
    Protected WithEvents DivDetail As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
