Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/About.aspx (ASP.interface_base_about_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class About
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabLicenseInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripAbout As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents LabelKey As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelKeyDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxKey As SolneZa.SDK.Web.UI.MaskedTextBox
        Protected WithEvents LabelLicensedTo As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLabelLicensedTo As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents RequiredFieldValidatorLicensedTo As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TextBoxLabelLicensedToCompany As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents RequiredFieldValidatorLicensedToCompany As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents ButtonSaveLicense As SolneZa.SDK.Web.UI.Button
        Protected WithEvents PlaceHolderSave As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelLicenseType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicenseTypeDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedRemotes As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedRemotesDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRLicensedRemoteServers As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLicensedUserRemotes As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedUserRemotesDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDedicatedServers As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDedicatedServersDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DivDedicatedServers As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents TRLicensedUserRemotes As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLicensedPackages As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedPackagesDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRLicensePackages As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelApiKey As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelApiKeyDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRApiKey As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLastUpdate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastUpdateDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PageViewLicenseInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageAbout As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
