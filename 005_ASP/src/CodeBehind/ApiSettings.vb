Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ApiSettings.ascx (ASP.interface_base_usercontrols_apisettings_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ApiSettings
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabApiSettings As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripApiSettings As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxEnableBillingApi As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelDefaultRole As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListRole As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewApiSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageApiSettings As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
