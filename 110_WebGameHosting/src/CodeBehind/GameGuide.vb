''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameGuide.ascx (ASP.interface_gamehosting_usercontrols_gameguide_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameGuide
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelStepInfo As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolder1 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelGameFolder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelGameFilesPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGameFolder As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PlaceHolder2 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelExecutable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListExecutable As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelCommandLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCommandLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolder3 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelConfigFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListConfigFile As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelConfigFileContents As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxConfigFileContents As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolder4 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelGamePort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxGamePort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelQueryPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxQueryPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelRconPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxRConPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelQueryProtocol As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListQueryProtocol As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PlaceHolder5 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents ButtonBack As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonNext As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonFinish As SolneZa.SDK.Web.UI.Button
    Protected WithEvents HyperLinkAdvanced As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PanelButtons As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelConfiguration As SolneZa.SDK.Web.UI.Panel

End Class
