''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameMapDetails.ascx (ASP.interface_gamehosting_usercontrols_gamemapdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameMapDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabMapInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripMapDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelMapPackName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxMapPackName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorMapPackName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelComments As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxComments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelMapPackType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelCompressedFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCompressedFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRCompressedFile As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFileExtensions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFileExtensions As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRFileExtensions As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelExtractPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExtractPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRExtractPath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCopyPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCopyPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRCopyPath As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxExtractFiles As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRExtractFiles As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewMapInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageMapDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
