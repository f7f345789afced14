''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/DatacenterLicenseDetails.ascx (ASP.interface_base_usercontrols_datacenterlicensedetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class DatacenterLicenseDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabLicenseInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripLicenseDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
    Protected WithEvents LabelLicense As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelLicenseDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListStatus As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelNotes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxNotes As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCSyncUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCSyncUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCDownloadServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCDownloadServer As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCDownloadUser As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCDownloadUser As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCDownloadPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCDownloadPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelInformation As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PageViewLicenseInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageLicenseDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
