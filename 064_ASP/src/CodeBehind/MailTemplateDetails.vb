Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MailTemplateDetails.ascx (ASP.interface_base_usercontrols_mailtemplatedetails_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class MailTemplateDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadSpell1 As Telerik.Web.UI.RadSpell
        Protected WithEvents TabTemplate As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripMailTemplate As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelTemplateName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTemplateName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorTemplateName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxForceViewNotification As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents MailTemplate As ASP.interface_base_usercontrols_mailtemplate_ascx
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewTemplate As Telerik.Web.UI.RadPageView
        Protected WithEvents PageViewTemplate2 As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageTemplate As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
