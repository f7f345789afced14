''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/TeamSpeakServiceInformation.ascx (ASP.interface_gamehosting_usercontrols_teamspeakserviceinformation_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class TeamSpeakServiceInformation
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabServiceInfo As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceActions As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripTeamSpeakServiceHome As Telerik.Web.UI.RadTabStrip
    Protected WithEvents LabelOwnerId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderOwnerInfo As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelUniqueId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelUniqueIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderUniqueId As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelTSDNS As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLabelTSDNS As SolneZa.SDK.Web.UI.TextBoxLabel
    Protected WithEvents LabelTSDNSDot As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTSDNSDomain As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LinkButtonChangeTSDNS As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LinkButtonApplyTSDNS As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LinkButtonCancelTSDNS As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents RequiredFieldValidatorTSDNS As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents RegularExpressionValidatorTSDNS As SolneZa.SDK.Web.UI.RegularExpressionValidator
    Protected WithEvents PanelTSDNS As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents TRTSDNS As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelConnectionInfo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelConnectionInfoDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkConnectionInfoDisplay As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelWebAdmin As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkWebAdmin As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderWebAdmin As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelServiceStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelServiceStatusDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ImageStart As SolneZa.SDK.Web.UI.Image
    Protected WithEvents LabelStart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonStart As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents Image1 As SolneZa.SDK.Web.UI.Image
    Protected WithEvents LabelRestart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonRestart As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents Image2 As SolneZa.SDK.Web.UI.Image
    Protected WithEvents LabelStop As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonStop As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCommands As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonSaveService As SolneZa.SDK.Web.UI.Button
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents PanelServiceInfo As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewServiceInfo As Telerik.Web.UI.RadPageView
    Protected WithEvents PlaceHolderActions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelActions As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewServiceActions As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageServiceHome As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
