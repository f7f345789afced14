Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserInformation.ascx (ASP.interface_base_usercontrols_userinformation_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class UserInformation
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabUserInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabUserSummary As Telerik.Web.UI.RadTab
        Protected WithEvents TabUserActions As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripUserHome As Telerik.Web.UI.RadTabStrip
        Protected WithEvents LabelOwnerId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelUserEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkUserEmailDisplay As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelLastLogin As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastLoginDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserStatusDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelNotes As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLabelNotes As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TRNotes As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
        Protected WithEvents PageViewUserInfo As Telerik.Web.UI.RadPageView
        Protected WithEvents PlaceHolderSummary As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PageViewUserSummary As Telerik.Web.UI.RadPageView
        Protected WithEvents PlaceHolderActions As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PanelActions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewUserActions As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageUserHome As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
