Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/CompanyInfo.ascx (ASP.interface_base_usercontrols_companyinfo_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class CompanyInfo1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabCompanyInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripCompanyInfo As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelCompanyName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCompanyEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyEmail As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorCompanyEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelCompanyUrl As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorCompanyUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelCompanyLogo As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyLogo As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorCompanyLogo As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelControlPanelUrl As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxControlPanelUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorControlPanelUrl As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents RegularExpressionValidatorControlPanelUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelSignature As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelEmailHeader As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadPanelBarSignature As Telerik.Web.UI.RadPanelBar
        Protected WithEvents RadPanelBarEmailHeader As Telerik.Web.UI.RadPanelBar
        Protected WithEvents PageViewCompanyInfo As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageCompanyInfo As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
