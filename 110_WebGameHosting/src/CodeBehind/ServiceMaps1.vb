''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceMaps.ascx (ASP.interface_gamehosting_usercontrols_servicemaps_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceMaps1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabMapPacks As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMapPacks As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelMapPack As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListMapPack As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelComments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelCommentsDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRComments As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelMapList As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxMapList As Telerik.Web.UI.RadListBox
    Protected WithEvents TRMapList As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxOverwriteFiles As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PanelMapPacks As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewMapPacks As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageMapPacks As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
