''' <summary>
''' The rest of GameDetails: the controls that ASP.interface_gamehosting_usercontrols_gamedetails_ascx assigns and that the
''' other parts of this class do not declare.
''' </summary>
Partial Public Class GameDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TextBoxOverrideCommandLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonPreviewCommandLine As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents CheckBoxEnableGameSwitching As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelGameSwitchingAllowedGames As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxGameSwitchingAllowedGames As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents PlaceHolderGameSwitchingAllowedGames As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PlaceHolderTemp As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelBillingId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxBillingId As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelBillingStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListBillingStatus As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents RecordInformation2 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TextBoxMapServerVariable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSlotsServerVariable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSlotsServerVariable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderConfigFileParser As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelPrivateServerVariable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPrivateServerVariable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelPrivateServerVariableValue As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPrivateServerVariableValue As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelExcludeRules As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExcludeRules As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelRConProtocol As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListRconProtocol As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelRConCommands As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DialogLinkButtonConfigureRConCommands As SolneZa.SDK.Web.UI.DialogLinkButton
    Protected WithEvents HiddenFieldRConCommands As SolneZa.SDK.Web.UI.HiddenField
    Protected WithEvents CheckBoxServiceNameFromQuery As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCustomHomeView As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PlaceHolderDCOptions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelGameContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewGameInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelRelativeExecutable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRelativeExecutable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRRelativeExecutable As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort12 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort12 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort12 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort12 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort13 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort13 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort13 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort13 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort14 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort14 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort14 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelCustomPort17 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort17 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort17Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort17 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort17 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort18 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort18 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort18Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort18 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort18 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort19 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort19 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents GamePermissions1 As Web.GameHosting.GamePermissions
    Protected WithEvents PageViewFeaturePermissions As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelRunAs As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListRunAs As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelSpecificUser As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSpecificUser As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSpecificUserPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSpecificUserPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderRunAsSpecificUser As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelIdentity As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewIdentity As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxControlConsoleInput As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxControlConsoleOutput As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelStopCommands As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelCustomPort27 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort27 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort27Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort27 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort27 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort28 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort28 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort28Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort28 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort28 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort29 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort29 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort29Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents NumericTextBoxCustomPort32 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort32Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort32 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort32 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort33 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort33 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort33Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort33 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort33 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort34 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort34 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort34Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort34 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort34 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort35 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort35 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort35Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort35 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort35 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort36 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort36 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort36Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort36 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort36 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort37 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort42 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort42Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort42 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort42 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort43 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort43 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort43Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort43 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort43 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort44 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort44 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort44Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort44 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TextBoxPrivateCmdLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDefaultCustomCmdLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDefaultCustomCmdLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelPrivateCustomCmdLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPrivateCustomCmdLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxDisableCustomCmdLineParameterSelection As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPredefCmdLines As SolneZa.SDK.Web.UI.Label
    Protected WithEvents GridCmdLines As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewCmdLines As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelSteamUpdateEnabled As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonSteamUpdateDisabled As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonSteamUpdateHldsUpdateTool As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonSteamUpdateSteamCmd As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelSteamGameType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelReinstallUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListReinstallUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelReinstallAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListReinstallAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PageViewMailTemplates As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableFastDownload As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFastDownloadRequiresHttps As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelFastDownloadRoot As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadRoot As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelFastDownloadUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelFastDownloadFiles As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadFiles As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelFastDownloadExcludeFiles As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFastDownloadExcludeFiles As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelServiceCustomPort29 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort29 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort29 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort29 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort30 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort30 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort30 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort30 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort31 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort31 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort31 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort31 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelFastDownload As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewFastDownload As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelFilesAndDirectoriesTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListFileAndDirectoriesTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelGamePortsTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGamePortsTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRGamePortsTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGeneralSettingsTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGeneralSettingsTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelCommandLinesTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListCommandLinesTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PanelServiceContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents NumericTextBoxServiceCustomPort46 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort46 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort46 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort47 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort47 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort47 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort47 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort48 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort48 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort48 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort48 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PageViewServiceInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelGameId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelGameIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelV1GameId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxV1GameId As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelGameName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelShortName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxShortName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorShortName As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelOperatingSystem As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownOperatingSystem As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelMinSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxMinSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelMaxSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxMaxSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelDefaultSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxDefaultSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxShowInCreateList As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxIsVoiceServer As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxIsGameTemplate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCreateSymlink As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRCreateSymlink As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxExcludeFromLoadBalancing As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelQueryAndRcon As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelQueryProtocol As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListQueryProtocol As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxEnableCommunityImages As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelHostNameServerVariable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxHostNameServerVariable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelMapServerVariable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRFilesFolderName As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxEnableFileIntegrity As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelFileIntegrityVerifyMethod As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonIntegrityCrc32 As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonIntegrityFileSize As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents CheckBoxIntegrityVerifyAfterCreate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxIntegrityVerifyAfterReinstall As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxIntegrityVerifyAfterModMapUpdate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PlaceHolderFileIntegrityOptions As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents CheckBoxSkipExeError As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxEnableExternalDownload As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelExternalDownloadUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExternalDownloadUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelExternalDownloadSaveName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort1 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort1Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort2 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort2 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort2Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort3 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort3 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort3Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort4 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort4 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort4Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort5 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort5 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort5Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort6 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort6 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort6Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort7 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomHomeView As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomStatusView As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomStatusView As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomBackground As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomBackground As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelJoinUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxJoinUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderMVC As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelDatacenterLicenseConfiguration As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxSyncWithFileServerUsers As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSyncSteamAccount As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxAllowGameExport As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxAllowGameEdit As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelAllowedFileServerRoles As SolneZa.SDK.Web.UI.Label
    Protected WithEvents ListBoxFileServerRoles As SolneZa.SDK.Web.UI.ListBox
    Protected WithEvents TextBoxCustomPort19Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort19 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort19 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort20 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort20 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort20Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort20 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort20 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort21 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort21 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort21Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort21 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort21 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LinkButtonAddAnotherPort24 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort24 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort25 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort25 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort25Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort25 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort25 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort26 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort26 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort26Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort26 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort26 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents NumericTextBoxCustomPort37 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort37Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort37 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort37 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort38 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort38 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort38Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort38 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort38 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort39 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort39 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort39Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort39 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TextBoxExternalDownloadSaveName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelExternalDownloadExtractOption As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListExternalDownloadExtractOption As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelExternalDownloadScriptEngine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListExternalDownloadScriptEngine As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelExternalDownloadScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExternalDownloadScript As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelExternalDownloadLicense As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExternalDownloadLicense As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PlaceHolderExternalDownload As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelFilesAndDirectories As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewFilesAndDirectories As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxOnlyUsePrimaryIP As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents NumericTextBoxCustomPort47 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort47Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort47 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort47 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort48 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort48 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort48Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort48 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort48 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort49 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort49 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort49Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort49 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents NumericTextBoxCustomPort7 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort7Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort8 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort8 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort8Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort9 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort9 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort9Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort10 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort10 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort10Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort10 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelCustomPort11 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort11 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort11Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort11 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelCustomPort1Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort1Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort2Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort2Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort3Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort3Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort4Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort4Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort5Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort5Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort6Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort6Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort7Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort7Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort8Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort8Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort9Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRCustomPort11 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort12 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort12 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort12Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort12 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort12 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort13 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort13 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort13Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort13 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort13 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort14 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort14 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PageViewGamePorts As Telerik.Web.UI.RadPageView
    Protected WithEvents TextBoxCustomPort14Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort14 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort14 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort15 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort15 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort15Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort15 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort15 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort16 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort16 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort16Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort16 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort16 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents CheckBoxAlwaysStartCPU0 As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxEnableInteractDesktop As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxEnableConfigFilesIcon As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxEnableLogViewer As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelLogExtensions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxLogExtensions As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelBrandedText As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxBrandedText As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxSpaceBrandedText As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxBrandedTextAtEnd As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelBrandedTextRegularExpression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxBrandedTextRegularExpression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxBrandedTextRegularExpressionCaseInsensitive As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelStopDelay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxStopDelay As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelScheduledTasksLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelCustomPort22 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort22 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort22Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort22 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort22 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort23 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort23 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort23Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort23 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort23 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort24 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort24 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort24Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RadioButtonConsoleInputRCon As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonConsoleInputConsole As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonConsoleInputNone As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelOutputFilters As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxOutputFilters As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxPrintRConResponse As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRWebConsolePrintRConResponse As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelWebConsoleContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewWebConsole As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelInstallUserTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListInstallUserTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelInstallAdminTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListInstallAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents DropDownListQueryMonitoring As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRQueryMonitoring As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomVariablesConfigFilesTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListCustomVariablesConfigFilesTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRCustomVariablesConfigFilesTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelScriptsTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListScriptsTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRScriptsTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelModsTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListModsTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRModsTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelMapPacksTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LinkButtonAddAnotherPort29 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort29 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort30 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort30 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort30Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort30 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort30 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort31 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort31 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort31Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort31 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort31 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort32 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelBukGet As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListBukGet As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRBukGet As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGameTrackerDotCom As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGameTrackerDotCom As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRGameTrackerDotCom As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelLinksTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListLinksTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRLinksTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRCustomPort39 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort40 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort40 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort40Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort40 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort40 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort41 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort41 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort41Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort41 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort41 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort42 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRCustomPort44 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort45 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort45 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort45Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort45 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort45 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort46 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort46 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort46Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort46 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort46 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort47 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort6 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort6 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort6 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort7 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort7 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort7 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort7 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort8 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort8 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort8 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort8 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRServiceCustomPort17 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort18 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort18 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort18 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort18 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort19 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort19 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort19 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort19 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort20 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort20 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TRCustomPort49 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCustomPort50 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCustomPort50 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents TextBoxCustomPort50Comments As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LinkButtonAddAnotherPort50 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRCustomPort50 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelPortIncrement As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxGamePortIncrement As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelPortExpressionVariables As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PortExpressionVariables As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HyperLinkInsertPortExpressions As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelQueryPortExpression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxQueryPortExpression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelRConPortExpression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRConPortExpression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TextBoxCustomPort9Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCustomPort10Expression As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCustomPort10Expression As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents NumericTextBoxScheduledTasksLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelScheduledTasksIntervalLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxScheduledTasksIntervalLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxForceConfigEditorCreation As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCollapseModGroups As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReuseKeySameIp As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PageViewGeneralSettings As Telerik.Web.UI.RadPageView
    Protected WithEvents LabelCmdLineVariables As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CmdLineVariables As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HyperLinkInsertCommandLines As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelDefaultCmdLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDefaultCmdLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelPrivateCmdLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSteamGameType As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSteamStoreId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSteamStoreId As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelSteamExtraOptions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSteamExtraOptions As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSteamAccount As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSteamAccount As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSteamPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxSteamPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelSteamDownloadRetries As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSteamDownloadRetries As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxSteamValidate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSteamUpdateAfterCreate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSteamUpdateAsServiceUser As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopEnable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopCollectionsEnable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopInstalledIcon As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopUpdatableIcon As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopStopService As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDeleteSteamAppsOnError As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopSkipDownload As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxAllowUnlistedSearch As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelWorkshopFileIdFormat As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWorkshopFileIdFormat As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWorkshopFileIdSeparator As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWorkshopFileIdSeparator As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWorkshopAccount As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWorkshopAccount As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWorkshopPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWorkshopPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxUseStoreBackgrounds As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRUseStoreBackgrounds As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PageViewSteamSettings As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxPunkbusterUpdateEnabled As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelRelativePBPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRelativePBPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelPBDownloadUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPBDownloadUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxPBUpdateAfterCreate As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PageViewPunkbusterSettings As Telerik.Web.UI.RadPageView
    Protected WithEvents FileManagerSettings1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewFileManager As Telerik.Web.UI.RadPageView
    Protected WithEvents TextBoxStopCommands As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelStopCommandsWaitSeconds As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxStopCommandsWaitSeconds As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PageViewTextConsole As Telerik.Web.UI.RadPageView
    Protected WithEvents CheckBoxEnableWebConsole As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelConsoleOutputSource As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonConsoleOutputLogFile As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonConsoleOutputConsole As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonConsoleOutputWrapper As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelConsoleOutputLogFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxConsoleOutputLogFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRWebConsoleOutputLogfile As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelConsoleInputSource As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelServiceCustomPort9 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort9 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort9 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort9 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort10 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort10 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort10 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort10 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort11 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort11 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort11 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort11 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LinkButtonCheckCustomPort20 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort20 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort21 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort21 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort21 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort21 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort22 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort22 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort22 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort22 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort23 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TRGameCommandLineTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelSteamTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSteamTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelPunkbusterTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListPunkbusterTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelFileManager As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListFileManagerTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelTextConsole As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTextConsoleTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRTextConsoleTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelWebConsole As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListWebConsoleTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRWebConsoleTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFeaturePermissionsTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListFeaturePermissionsTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelIdentityTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListIdentityTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRIdentityTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFastDownloadTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListFastDownloadTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRFastDownloadTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelFileSystemPermissionsTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListFileSystemPermissionsTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRFileSystemPermissionsTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelQueryMonitoring As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListMapPacksTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRMapPacksTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelUpdatesTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListUpdatesTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRUpdatesTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelKeysTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListKeysTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRKeysTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelMailTemplate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListMailTemplate As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRMailTemplate As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelTemplates As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewTemplates As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageGameDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock2 As Telerik.Web.UI.RadScriptBlock
    Protected WithEvents TRServiceCustomPort14 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort15 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort15 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort15 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort15 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort16 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort16 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort16 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort16 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort17 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort17 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort17 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents NumericTextBoxServiceCustomPort23 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort23 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort23 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort24 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort24 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort24 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort24 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort25 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort25 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort25 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort25 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort26 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort26 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort26 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort26 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort27 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort27 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort27 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort27 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort28 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort28 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort28 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort28 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TRServiceCustomPort34 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort35 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort35 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort35 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort35 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort36 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort36 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort36 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort36 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort37 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort37 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort37 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelServiceCustomPort32 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort32 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort32 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort32 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort33 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort33 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort33 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort33 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort34 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort34 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort34 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort37 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort38 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort38 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort38 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort38 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort39 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort39 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort39 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort39 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort40 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort40 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort40 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort40 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort41 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort41 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort41 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort41 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort42 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort42 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort42 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort42 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort43 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelServiceCustomPort49 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort49 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort49 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort49 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort50 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort50 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort50 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort50 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGameKey As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGameKey As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents HyperLinkGameKey As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LinkButtonChangeGameKey As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents CheckBoxOverrideCommandLine As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelOverrideCommandLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort43 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort43 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort43 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort44 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort44 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort44 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort44 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort45 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort45 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort45 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort45 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort46 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelOwner As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Users1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRServiceOwner As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelGame As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListGame As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelExecutable As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxExecutable As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelWorkingDir As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxWorkingDir As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelRootDir As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxRootDir As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelStartup As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListStartup As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelPriority As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort3 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort3 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelServiceCustomPort4 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort4 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort4 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort4 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort5 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceCustomPort5 As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckCustomPort5 As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents TRServiceCustomPort5 As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelServiceCustomPort6 As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListPriority As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TRServicePriority As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelAffinity As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Affinity As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRServiceAffinity As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelCpuLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxCpuLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelMemoryLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxMemoryLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LabelVirtualMemoryLimit As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxVirtualMemoryLimit As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents PlaceHolderMemoryLimit As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelSlots As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxSlots As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxDisableSlotMonitoring As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelMinSlotsReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelMaxSlotsReminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonPublic As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonPrivate As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents CheckBoxDisablePrivateMonitoring As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxBranded As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxDisableBrandedMonitoring As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelServiceIP As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerIps As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelServiceGamePort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceGamePort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckGamePort As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents LabelServiceQueryPort As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxServiceQueryPort As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents LinkButtonCheckQueryPort As SolneZa.SDK.Web.UI.LinkButton
    Protected WithEvents CheckBoxDisableQueryMonitoring As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelServiceRconPort As SolneZa.SDK.Web.UI.Label

    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
    Protected WithEvents RadTabStripGameDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As Global.Web.Base.TabToolBar


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        FillLists()
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveGame() Else If command = "delete" Then DeleteGame())
        If Not IsPostBack AndAlso SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame() IsNot Nothing Then
            ShowGame(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame())
        End If
    End Sub

    ''' <summary>The operating systems, the query protocols of the QueryProtocols table and the RCon protocols.</summary>
    Private Sub FillLists()
        If DropDownOperatingSystem.Items.Count = 0 Then
            For Each os As SolneZa.SDK.Objects.OperatingSystem In New SolneZa.SDK.Objects.OperatingSystem() {SolneZa.SDK.Objects.OperatingSystem.Windows, SolneZa.SDK.Objects.OperatingSystem.Linux}
                DropDownOperatingSystem.Items.Add(New System.Web.UI.WebControls.ListItem(os.ToString(), CStr(CInt(os))))
            Next
        End If
        If DropDownListQueryProtocol.Items.Count = 0 Then
            DropDownListQueryProtocol.Items.Add(New System.Web.UI.WebControls.ListItem(String.Empty, String.Empty))
            Dim protocols As DataTable = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().TableSelect(New SolneZa.Interfaces.Database.TableList("QueryProtocols"), New SolneZa.Interfaces.Database.WhereList())
            For Each row As DataRow In protocols.Select(String.Empty, "Name")
                DropDownListQueryProtocol.Items.Add(New System.Web.UI.WebControls.ListItem(CStr(row("Name")), CStr(row("Name"))))
            Next
        End If
        If DropDownListRconProtocol.Items.Count = 0 Then
            For Each protocol As SolneZa.GameHosting.SDK.RCONGameType In [Enum].GetValues(GetType(SolneZa.GameHosting.SDK.RCONGameType))
                DropDownListRconProtocol.Items.Add(New System.Web.UI.WebControls.ListItem(protocol.ToString(), CStr(CInt(protocol))))
            Next
        End If
        FillEnum(DropDownListRunAs, GetType(SolneZa.GameHosting.SDK.Objects.RunAs))
        FillEnum(DropDownListUniquePorts, GetType(SolneZa.GameHosting.SDK.Objects.UniquePorts))
        FillEnum(DropDownListExternalDownloadExtractOption, GetType(SolneZa.GameHosting.SDK.Objects.ExternalDownloadExtractOptions))
        If DropDownListExternalDownloadScriptEngine.Items.Count = 0 Then
            For Each engine As SolneZa.SDK.Objects.ScriptEngine In SolneZa.SDK.Objects.ScriptEngine.GetScriptEngines()
                DropDownListExternalDownloadScriptEngine.Items.Add(New System.Web.UI.WebControls.ListItem(engine.Name, CStr(engine.ScriptEngineId)))
            Next
        End If
        ' The template games a section can be read from (0: the game's own), and the custom mail templates.
        For Each list As System.Web.UI.WebControls.DropDownList In TemplateLists().Values.Distinct()
            If list.Items.Count = 0 Then
                list.Items.Add(New System.Web.UI.WebControls.ListItem(String.Empty, "0"))
                For Each template As SolneZa.GameHosting.SDK.Objects.Game In SolneZa.GameHosting.SDK.Objects.Game.GetGameTemplates()
                    list.Items.Add(New System.Web.UI.WebControls.ListItem(template.NameWithOperatingSystem, CStr(template.GameId)))
                Next
            End If
        Next
        For Each list As System.Web.UI.WebControls.DropDownList In {DropDownListInstallUserTemplate, DropDownListInstallAdminTemplate, DropDownListReinstallUserTemplate, DropDownListReinstallAdminTemplate}
            If list.Items.Count = 0 Then AddMailTemplates(list)
        Next
        ' The user roles whose datacenter users may sync the game (DCSyncRoles holds their ids).
        If ListBoxFileServerRoles.Items.Count = 0 Then
            Dim ownerId As Integer = If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Security.SecurityManager.GetCurrentUserObjectOwner(), 1)
            For Each role As SolneZa.SDK.Objects.Role In SolneZa.SDK.Objects.Role.GetRoles(ownerId)
                If Not role.IsSubAdminRole Then ListBoxFileServerRoles.Items.Add(New System.Web.UI.WebControls.ListItem(role.Name, CStr(role.RoleId)))
            Next
        End If
    End Sub

    Private Shared Sub FillEnum(ByVal list As System.Web.UI.WebControls.ListControl, ByVal enumType As Type)
        If list.Items.Count > 0 Then Return
        For Each value As Object In [Enum].GetValues(enumType)
            list.Items.Add(New System.Web.UI.WebControls.ListItem(value.ToString(), CStr(CInt(value))))
        Next
    End Sub

    ''' <summary>The template drop-downs by the GameTemplates key (the section of the Game's …Template property) each sets.</summary>
    Private Function TemplateLists() As Dictionary(Of String, System.Web.UI.WebControls.DropDownList)
        Return New Dictionary(Of String, System.Web.UI.WebControls.DropDownList) From {
            {"Paths", DropDownListFileAndDirectoriesTemplate}, {"GeneralConfig", DropDownListGeneralSettingsTemplate},
            {"Ports", DropDownListGamePortsTemplate}, {"CommandLines", DropDownListCommandLinesTemplate},
            {"Steam", DropDownListSteamTemplate}, {"BukGet", DropDownListBukGet}, {"Punkbuster", DropDownListPunkbusterTemplate},
            {"QueryMonitoring", DropDownListQueryMonitoring}, {"FileSystemPermissions", DropDownListFileSystemPermissionsTemplate},
            {"MailTemplates", DropDownListMailTemplate}, {"FeaturePermissions", DropDownListFeaturePermissionsTemplate},
            {"FileManager", DropDownListFileManagerTemplate}, {"Identity", DropDownListIdentityTemplate},
            {"TextConsole", DropDownListTextConsoleTemplate}, {"WebConsole", DropDownListWebConsoleTemplate},
            {"FastDownload", DropDownListFastDownloadTemplate}, {"CustomVariables", DropDownListCustomVariablesConfigFilesTemplate},
            {"ConfigFiles", DropDownListCustomVariablesConfigFilesTemplate}, {"Scripts", DropDownListScriptsTemplate},
            {"Mods", DropDownListModsTemplate}, {"MapPacks", DropDownListMapPacksTemplate}, {"Updates", DropDownListUpdatesTemplate},
            {"Keys", DropDownListKeysTemplate}, {"Links", DropDownListLinksTemplate}, {"GameTrackerDotCom", DropDownListGameTrackerDotCom}}
    End Function

    ''' <summary>The boxes of custom ports 1–50 (GamePorts.CustomPortN), walked by number.</summary>
    Private Function CustomPortBoxes() As SolneZa.SDK.Web.UI.NumericTextBox()
        Return {NumericTextBoxCustomPort1, NumericTextBoxCustomPort2, NumericTextBoxCustomPort3, NumericTextBoxCustomPort4, NumericTextBoxCustomPort5,
                NumericTextBoxCustomPort6, NumericTextBoxCustomPort7, NumericTextBoxCustomPort8, NumericTextBoxCustomPort9, NumericTextBoxCustomPort10,
                NumericTextBoxCustomPort11, NumericTextBoxCustomPort12, NumericTextBoxCustomPort13, NumericTextBoxCustomPort14, NumericTextBoxCustomPort15,
                NumericTextBoxCustomPort16, NumericTextBoxCustomPort17, NumericTextBoxCustomPort18, NumericTextBoxCustomPort19, NumericTextBoxCustomPort20,
                NumericTextBoxCustomPort21, NumericTextBoxCustomPort22, NumericTextBoxCustomPort23, NumericTextBoxCustomPort24, NumericTextBoxCustomPort25,
                NumericTextBoxCustomPort26, NumericTextBoxCustomPort27, NumericTextBoxCustomPort28, NumericTextBoxCustomPort29, NumericTextBoxCustomPort30,
                NumericTextBoxCustomPort31, NumericTextBoxCustomPort32, NumericTextBoxCustomPort33, NumericTextBoxCustomPort34, NumericTextBoxCustomPort35,
                NumericTextBoxCustomPort36, NumericTextBoxCustomPort37, NumericTextBoxCustomPort38, NumericTextBoxCustomPort39, NumericTextBoxCustomPort40,
                NumericTextBoxCustomPort41, NumericTextBoxCustomPort42, NumericTextBoxCustomPort43, NumericTextBoxCustomPort44, NumericTextBoxCustomPort45,
                NumericTextBoxCustomPort46, NumericTextBoxCustomPort47, NumericTextBoxCustomPort48, NumericTextBoxCustomPort49, NumericTextBoxCustomPort50}
    End Function

    ''' <summary>The expression boxes of custom ports 1–10 (GamePorts.CustomPortNExpression; the later ports have none).</summary>
    Private Function CustomPortExpressionBoxes() As SolneZa.SDK.Web.UI.TextBox()
        Return {TextBoxCustomPort1Expression, TextBoxCustomPort2Expression, TextBoxCustomPort3Expression, TextBoxCustomPort4Expression, TextBoxCustomPort5Expression,
                TextBoxCustomPort6Expression, TextBoxCustomPort7Expression, TextBoxCustomPort8Expression, TextBoxCustomPort9Expression, TextBoxCustomPort10Expression}
    End Function

    Private Shared Sub SelectValue(ByVal list As System.Web.UI.WebControls.ListControl, ByVal value As String)
        If list.Items.FindByValue(value) IsNot Nothing Then list.SelectedValue = value
    End Sub

    ''' <summary>Fills the game's settings, each section from its own object on the game, and the section templates.</summary>
    Private Sub ShowGame(ByVal game As SolneZa.GameHosting.SDK.Objects.Game)
        TextBoxName.Text = game.Name
        TextBoxShortName.Text = game.ShortName
        SelectValue(DropDownOperatingSystem, CStr(CInt(game.OperatingSystem)))
        NumericTextBoxMinSlots.Value = game.MinSlots
        NumericTextBoxMaxSlots.Value = game.MaxSlots
        NumericTextBoxDefaultSlots.Value = game.DefaultSlots
        CheckBoxShowInCreateList.Checked = game.ShowInCreateList
        CheckBoxIsVoiceServer.Checked = game.IsVoiceServer
        CheckBoxIsGameTemplate.Checked = game.IsTemplate
        CheckBoxCreateSymlink.Checked = game.CreateSymlink
        CheckBoxExcludeFromLoadBalancing.Checked = game.ExcludeFromLoadBalancing
        SelectValue(DropDownListQueryProtocol, game.QueryProtocol)
        CheckBoxEnableCommunityImages.Checked = game.EnableCommunityImages
        CheckBoxServiceNameFromQuery.Checked = game.ServiceNameFromQuery
        TextBoxHostNameServerVariable.Text = game.HostNameRule
        TextBoxMapServerVariable.Text = game.MapRule
        TextBoxSlotsServerVariable.Text = game.SlotsRule
        TextBoxPrivateServerVariable.Text = game.PrivateRuleName
        TextBoxPrivateServerVariableValue.Text = game.PrivateRuleValue
        TextBoxExcludeRules.Text = String.Join(",", game.ExcludeRules)
        SelectValue(DropDownListRconProtocol, CStr(CInt(game.RConProtocol)))
        TextBoxCustomHomeView.Text = game.CustomHomeView
        TextBoxCustomStatusView.Text = game.CustomStatusView
        TextBoxCustomBackground.Text = game.BackgroundImage
        TextBoxJoinUrl.Text = game.JoinUrl
        TextBoxRelativeExecutable.Text = game.Paths.RelativeExecutable
        CheckBoxSkipExeError.Checked = game.Paths.SkipExeError
        CheckBoxOnlyUsePrimaryIP.Checked = game.Ports.OnlyUsePrimaryIP
        CheckBoxOnlyUseDefaultPorts.Checked = game.Ports.OnlyUseDefaultPorts
        CheckBoxSupportsIpv6.Checked = game.Ports.SupportsIpv6
        NumericTextBoxGamePort.Value = game.Ports.GamePort
        NumericTextBoxQueryPort.Value = game.Ports.QueryPort
        NumericTextBoxRConPort.Value = game.Ports.RConPort
        NumericTextBoxGamePortIncrement.Value = game.Ports.PortIncrement
        TextBoxQueryPortExpression.Text = game.Ports.QueryPortExpression
        TextBoxRConPortExpression.Text = game.Ports.RConPortExpression
        TextBoxDefaultCmdLine.Text = game.CommandLines.DefaultCmdLine
        TextBoxPrivateCmdLine.Text = game.CommandLines.PrivateCmdLine
        TextBoxDefaultCustomCmdLine.Text = game.CommandLines.DefaultCustomCmdLine
        TextBoxPrivateCustomCmdLine.Text = game.CommandLines.PrivateCustomCmdLine
        CheckBoxDisableCustomCmdLineParameterSelection.Checked = game.CommandLines.DisableCustomCmdLineParameterSelection
        TextBoxV1GameId.Text = game.V1GameId
        CheckBoxSyncWithFileServerUsers.Checked = game.DCSync
        CheckBoxSyncSteamAccount.Checked = game.DCIncludeSteamAccount
        CheckBoxAllowGameExport.Checked = game.DCAllowGameExport
        CheckBoxAllowGameEdit.Checked = game.DCAllowGameEdit
        For Each item As System.Web.UI.WebControls.ListItem In ListBoxFileServerRoles.Items
            item.Selected = game.DCSyncRoles.Contains(item.Value)
        Next
        With game.Paths
            CheckBoxEnableExternalDownload.Checked = .EnableExternalDownload
            TextBoxExternalDownloadUrl.Text = .ExternalDownloadUrl
            TextBoxExternalDownloadSaveName.Text = .ExternalDownloadSaveName
            SelectValue(DropDownListExternalDownloadExtractOption, CStr(CInt(.ExternalDownloadExtractOption)))
            SelectValue(DropDownListExternalDownloadScriptEngine, CStr(.ExternalDownloadScriptEngineId))
            TextBoxExternalDownloadScript.Text = .ExternalDownloadScript
            TextBoxExternalDownloadLicense.Text = .ExternalDownloadLicense
        End With
        SelectValue(DropDownListUniquePorts, CStr(CInt(game.Ports.UniquePorts)))
        RadioButtonForceBindIPDisabled.Checked = game.Ports.EnableForceBindIp = SolneZa.GameHosting.SDK.Objects.ForceBindIp.Disabled
        RadioButtonForceBindIPEnabled32.Checked = game.Ports.EnableForceBindIp = SolneZa.GameHosting.SDK.Objects.ForceBindIp.ForceBindIp32
        RadioButtonForceBindIPEnabled64.Checked = game.Ports.EnableForceBindIp = SolneZa.GameHosting.SDK.Objects.ForceBindIp.ForceBindIp64
        Dim ports As SolneZa.SDK.Web.UI.NumericTextBox() = CustomPortBoxes()
        For n As Integer = 1 To ports.Length
            ports(n - 1).Value = CInt(CallByName(game.Ports, "CustomPort" & n, CallType.Get))
        Next
        Dim expressions As SolneZa.SDK.Web.UI.TextBox() = CustomPortExpressionBoxes()
        For n As Integer = 1 To expressions.Length
            expressions(n - 1).Text = CStr(CallByName(game.Ports, "CustomPort" & n & "Expression", CallType.Get))
        Next
        With game.GeneralConfig
            CheckBoxAlwaysStartCPU0.Checked = .StartOnCPU0
            CheckBoxEnableInteractDesktop.Checked = .InteractWithDesktop
            CheckBoxEnableConfigFilesIcon.Checked = .EnableDefaultConfigIcon
            CheckBoxEnableLogViewer.Checked = .EnableLogViewer
            TextBoxLogExtensions.Text = .LogExtensions
            TextBoxBrandedText.Text = .BrandedText
            CheckBoxSpaceBrandedText.Checked = .AddSpaceToBrandedText
            CheckBoxBrandedTextAtEnd.Checked = .BrandedTextAtEnd
            TextBoxBrandedTextRegularExpression.Text = .BrandedTextRegularExpression
            CheckBoxBrandedTextRegularExpressionCaseInsensitive.Checked = .BrandedTextRegExCaseInsensitive
            NumericTextBoxStopDelay.Value = .StopDelay
            NumericTextBoxScheduledTasksLimit.Value = .ScheduledTasksLimit
            NumericTextBoxScheduledTasksIntervalLimit.Value = .ScheduledTasksIntervalLimit
            CheckBoxForceConfigEditorCreation.Checked = .ForceConfigEditor
            CheckBoxCollapseModGroups.Checked = .CollapseModGroups
            CheckBoxReuseKeySameIp.Checked = .ReuseKeysOnIp
        End With
        With game.Steam
            RadioButtonSteamUpdateHldsUpdateTool.Checked = .EnableSteamUpdateTool
            RadioButtonSteamUpdateSteamCmd.Checked = .EnableSteamCmd
            RadioButtonSteamUpdateDisabled.Checked = Not .EnableSteamUpdateTool AndAlso Not .EnableSteamCmd
            TextBoxSteamGameType.Text = .SteamGameType
            NumericTextBoxSteamStoreId.Value = .SteamStoreGameId
            TextBoxSteamExtraOptions.Text = .ExtraCommandLineOptions
            TextBoxSteamAccount.Text = .SteamAccount
            NumericTextBoxSteamDownloadRetries.Value = .SteamDownloadRetries
            CheckBoxSteamValidate.Checked = .Validate
            CheckBoxSteamUpdateAfterCreate.Checked = .ExecuteAfterCreate
            CheckBoxSteamUpdateAsServiceUser.Checked = .RunAsServiceUser
            CheckBoxWorkshopEnable.Checked = .WorkshopEnabled
            CheckBoxWorkshopCollectionsEnable.Checked = .WorkshopCollectionsEnabled
            CheckBoxWorkshopInstalledIcon.Checked = .WorkshopInstalledIcon
            CheckBoxWorkshopUpdatableIcon.Checked = .WorkshopUpdatableIcon
            CheckBoxWorkshopStopService.Checked = .WorkshopStopService
            CheckBoxDeleteSteamAppsOnError.Checked = .DeleteSteamAppsOnFirstWorkshopError
            CheckBoxWorkshopSkipDownload.Checked = .WorkshopSkipDownload
            CheckBoxAllowUnlistedSearch.Checked = .AllowUnlistedSearch
            TextBoxWorkshopFileIdFormat.Text = .WorkshopFileIdFormat
            TextBoxWorkshopFileIdSeparator.Text = .WorkshopFileIdSeparator
            TextBoxWorkshopAccount.Text = .WorkshopAcount
            CheckBoxUseStoreBackgrounds.Checked = .UseStoreBackgrounds
        End With
        With game.Punkbuster
            CheckBoxPunkbusterUpdateEnabled.Checked = .EnablePunkbusterUpdate
            TextBoxRelativePBPath.Text = .PunkbusterRelativePath
            TextBoxPBDownloadUrl.Text = .PunkbusterDownloadUrl
            CheckBoxPBUpdateAfterCreate.Checked = .ExecuteAfterCreate
        End With
        SelectValue(DropDownListRunAs, CStr(CInt(game.Identity.RunAs)))
        TextBoxSpecificUser.Text = game.Identity.UserName
        With game.TextConsole
            CheckBoxControlConsoleInput.Checked = .ManagedInput
            CheckBoxControlConsoleOutput.Checked = .ManagedOutput
            TextBoxStopCommands.Text = .StopCommands
            NumericTextBoxStopCommandsWaitSeconds.Value = .WaitForExit
        End With
        With game.WebConsole
            CheckBoxEnableWebConsole.Checked = .EnableWebConsole
            RadioButtonConsoleInputRCon.Checked = .InputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.RCon
            RadioButtonConsoleInputConsole.Checked = .InputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.ConsoleCommands
            RadioButtonConsoleInputNone.Checked = .InputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.None
            RadioButtonConsoleOutputLogFile.Checked = .OutputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleOutputSource.LogFile
            RadioButtonConsoleOutputConsole.Checked = .OutputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleOutputSource.ConsoleOutput
            RadioButtonConsoleOutputWrapper.Checked = .OutputSource = SolneZa.GameHosting.SDK.Objects.WebConsoleOutputSource.Wrapper
            TextBoxConsoleOutputLogFile.Text = .LogFile
            CheckBoxPrintRConResponse.Checked = .PrintRConResponse
            TextBoxOutputFilters.Text = String.Join(",", .OutputFilters)
        End With
        With game.FastDownload
            CheckBoxEnableFastDownload.Checked = .EnableFastDownload
            CheckBoxFastDownloadRequiresHttps.Checked = .RequiresHttps
            TextBoxFastDownloadRoot.Text = .RelativeRootDirectory
            TextBoxFastDownloadUrl.Text = .UrlExpression
            TextBoxFastDownloadFiles.Text = .Files
            TextBoxFastDownloadExcludeFiles.Text = .ExcludeFiles
        End With
        SelectValue(DropDownListInstallUserTemplate, game.MailTemplates.InstallUserTemplateId)
        SelectValue(DropDownListInstallAdminTemplate, game.MailTemplates.InstallAdminTemplateId)
        SelectValue(DropDownListReinstallUserTemplate, game.MailTemplates.ReinstallUserTemplateId)
        SelectValue(DropDownListReinstallAdminTemplate, game.MailTemplates.ReinstallAdminTemplateId)
        For Each template In TemplateLists()
            SelectValue(template.Value, CStr(New SolneZa.GameHosting.SDK.Objects.GameTemplate(game.GameId, template.Key).TemplateGameId))
        Next
    End Sub

    ''' <summary>
    ''' Saves the form as the selected game, or as a new game when the query string names none, with
    ''' each section through its own object, the section templates and the feature permissions.
    ''' </summary>
    Protected Function SaveGame() As SolneZa.GameHosting.SDK.Objects.Game
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
            Dim isNew As Boolean = game Is Nothing
            If isNew Then
                game = New SolneZa.GameHosting.SDK.Objects.Game()
                game.GenerateKey()
            End If
            game.Name = TextBoxName.Text
            game.ShortName = TextBoxShortName.Text
            game.OperatingSystem = CType(CInt(DropDownOperatingSystem.SelectedValue), SolneZa.SDK.Objects.OperatingSystem)
            game.MinSlots = NumericTextBoxMinSlots.IntegerValue
            game.MaxSlots = NumericTextBoxMaxSlots.IntegerValue
            game.DefaultSlots = NumericTextBoxDefaultSlots.IntegerValue
            game.ShowInCreateList = CheckBoxShowInCreateList.Checked
            game.IsVoiceServer = CheckBoxIsVoiceServer.Checked
            game.IsTemplate = CheckBoxIsGameTemplate.Checked
            game.CreateSymlink = CheckBoxCreateSymlink.Checked
            game.ExcludeFromLoadBalancing = CheckBoxExcludeFromLoadBalancing.Checked
            game.QueryProtocol = DropDownListQueryProtocol.SelectedValue
            game.EnableCommunityImages = CheckBoxEnableCommunityImages.Checked
            game.ServiceNameFromQuery = CheckBoxServiceNameFromQuery.Checked
            game.HostNameRule = TextBoxHostNameServerVariable.Text
            game.MapRule = TextBoxMapServerVariable.Text
            game.SlotsRule = TextBoxSlotsServerVariable.Text
            game.PrivateRuleName = TextBoxPrivateServerVariable.Text
            game.PrivateRuleValue = TextBoxPrivateServerVariableValue.Text
            game.ExcludeRules = TextBoxExcludeRules.Text.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            game.RConProtocol = CType(CInt(Val(DropDownListRconProtocol.SelectedValue)), SolneZa.GameHosting.SDK.RCONGameType)
            game.CustomHomeView = TextBoxCustomHomeView.Text
            game.CustomStatusView = TextBoxCustomStatusView.Text
            game.BackgroundImage = TextBoxCustomBackground.Text
            game.JoinUrl = TextBoxJoinUrl.Text
            game.V1GameId = TextBoxV1GameId.Text
            game.DCSync = CheckBoxSyncWithFileServerUsers.Checked
            game.DCIncludeSteamAccount = CheckBoxSyncSteamAccount.Checked
            game.DCAllowGameExport = CheckBoxAllowGameExport.Checked
            game.DCAllowGameEdit = CheckBoxAllowGameEdit.Checked
            game.DCSyncRoles = ListBoxFileServerRoles.Items.Cast(Of System.Web.UI.WebControls.ListItem)().Where(Function(item) item.Selected).Select(Function(item) item.Value).ToArray()
            game.Save()

            game.Paths.RelativeExecutable = TextBoxRelativeExecutable.Text
            game.Paths.SkipExeError = CheckBoxSkipExeError.Checked
            With game.Paths
                .EnableExternalDownload = CheckBoxEnableExternalDownload.Checked
                .ExternalDownloadUrl = TextBoxExternalDownloadUrl.Text
                .ExternalDownloadSaveName = TextBoxExternalDownloadSaveName.Text
                .ExternalDownloadExtractOption = CType(CInt(Val(DropDownListExternalDownloadExtractOption.SelectedValue)), SolneZa.GameHosting.SDK.Objects.ExternalDownloadExtractOptions)
                .ExternalDownloadScriptEngineId = CInt(Val(DropDownListExternalDownloadScriptEngine.SelectedValue))
                .ExternalDownloadScript = TextBoxExternalDownloadScript.Text
                .ExternalDownloadLicense = TextBoxExternalDownloadLicense.Text
            End With
            game.Paths.Save()
            game.Ports.OnlyUsePrimaryIP = CheckBoxOnlyUsePrimaryIP.Checked
            game.Ports.OnlyUseDefaultPorts = CheckBoxOnlyUseDefaultPorts.Checked
            game.Ports.SupportsIpv6 = CheckBoxSupportsIpv6.Checked
            game.Ports.GamePort = NumericTextBoxGamePort.IntegerValue
            game.Ports.QueryPort = NumericTextBoxQueryPort.IntegerValue
            game.Ports.RConPort = NumericTextBoxRConPort.IntegerValue
            game.Ports.PortIncrement = NumericTextBoxGamePortIncrement.IntegerValue
            game.Ports.QueryPortExpression = TextBoxQueryPortExpression.Text
            game.Ports.RConPortExpression = TextBoxRConPortExpression.Text
            game.Ports.UniquePorts = CType(CInt(Val(DropDownListUniquePorts.SelectedValue)), SolneZa.GameHosting.SDK.Objects.UniquePorts)
            game.Ports.EnableForceBindIp = If(RadioButtonForceBindIPEnabled32.Checked, SolneZa.GameHosting.SDK.Objects.ForceBindIp.ForceBindIp32,
                If(RadioButtonForceBindIPEnabled64.Checked, SolneZa.GameHosting.SDK.Objects.ForceBindIp.ForceBindIp64, SolneZa.GameHosting.SDK.Objects.ForceBindIp.Disabled))
            Dim ports As SolneZa.SDK.Web.UI.NumericTextBox() = CustomPortBoxes()
            For n As Integer = 1 To ports.Length
                CallByName(game.Ports, "CustomPort" & n, CallType.Let, ports(n - 1).IntegerValue)
            Next
            Dim expressions As SolneZa.SDK.Web.UI.TextBox() = CustomPortExpressionBoxes()
            For n As Integer = 1 To expressions.Length
                CallByName(game.Ports, "CustomPort" & n & "Expression", CallType.Let, expressions(n - 1).Text)
            Next
            game.Ports.Save()
            game.CommandLines.DefaultCmdLine = TextBoxDefaultCmdLine.Text
            game.CommandLines.PrivateCmdLine = TextBoxPrivateCmdLine.Text
            game.CommandLines.DefaultCustomCmdLine = TextBoxDefaultCustomCmdLine.Text
            game.CommandLines.PrivateCustomCmdLine = TextBoxPrivateCustomCmdLine.Text
            game.CommandLines.DisableCustomCmdLineParameterSelection = CheckBoxDisableCustomCmdLineParameterSelection.Checked
            game.CommandLines.Save()
            With game.GeneralConfig
                .StartOnCPU0 = CheckBoxAlwaysStartCPU0.Checked
                .InteractWithDesktop = CheckBoxEnableInteractDesktop.Checked
                .EnableDefaultConfigIcon = CheckBoxEnableConfigFilesIcon.Checked
                .EnableLogViewer = CheckBoxEnableLogViewer.Checked
                .LogExtensions = TextBoxLogExtensions.Text
                .BrandedText = TextBoxBrandedText.Text
                .AddSpaceToBrandedText = CheckBoxSpaceBrandedText.Checked
                .BrandedTextAtEnd = CheckBoxBrandedTextAtEnd.Checked
                .BrandedTextRegularExpression = TextBoxBrandedTextRegularExpression.Text
                .BrandedTextRegExCaseInsensitive = CheckBoxBrandedTextRegularExpressionCaseInsensitive.Checked
                .StopDelay = NumericTextBoxStopDelay.IntegerValue
                .ScheduledTasksLimit = NumericTextBoxScheduledTasksLimit.IntegerValue
                .ScheduledTasksIntervalLimit = NumericTextBoxScheduledTasksIntervalLimit.IntegerValue
                .ForceConfigEditor = CheckBoxForceConfigEditorCreation.Checked
                .CollapseModGroups = CheckBoxCollapseModGroups.Checked
                .ReuseKeysOnIp = CheckBoxReuseKeySameIp.Checked
                .Save()
            End With
            With game.Steam
                ' One column holds the update tool: 1 the HLDS update tool, 2 SteamCmd, 0 none.
                .EnableSteamCmd = RadioButtonSteamUpdateSteamCmd.Checked
                If RadioButtonSteamUpdateHldsUpdateTool.Checked Then .EnableSteamUpdateTool = True
                .SteamGameType = TextBoxSteamGameType.Text
                .SteamStoreGameId = NumericTextBoxSteamStoreId.IntegerValue
                .ExtraCommandLineOptions = TextBoxSteamExtraOptions.Text
                .SteamAccount = TextBoxSteamAccount.Text
                If TextBoxSteamPassword.Text <> String.Empty Then .SteamPassword = TextBoxSteamPassword.Text
                .SteamDownloadRetries = NumericTextBoxSteamDownloadRetries.IntegerValue
                .Validate = CheckBoxSteamValidate.Checked
                .ExecuteAfterCreate = CheckBoxSteamUpdateAfterCreate.Checked
                .RunAsServiceUser = CheckBoxSteamUpdateAsServiceUser.Checked
                .WorkshopEnabled = CheckBoxWorkshopEnable.Checked
                .WorkshopCollectionsEnabled = CheckBoxWorkshopCollectionsEnable.Checked
                .WorkshopInstalledIcon = CheckBoxWorkshopInstalledIcon.Checked
                .WorkshopUpdatableIcon = CheckBoxWorkshopUpdatableIcon.Checked
                .WorkshopStopService = CheckBoxWorkshopStopService.Checked
                .DeleteSteamAppsOnFirstWorkshopError = CheckBoxDeleteSteamAppsOnError.Checked
                .WorkshopSkipDownload = CheckBoxWorkshopSkipDownload.Checked
                .AllowUnlistedSearch = CheckBoxAllowUnlistedSearch.Checked
                .WorkshopFileIdFormat = TextBoxWorkshopFileIdFormat.Text
                .WorkshopFileIdSeparator = TextBoxWorkshopFileIdSeparator.Text
                .WorkshopAcount = TextBoxWorkshopAccount.Text
                If TextBoxWorkshopPassword.Text <> String.Empty Then .WorkshopPassword = TextBoxWorkshopPassword.Text
                .UseStoreBackgrounds = CheckBoxUseStoreBackgrounds.Checked
                .Save()
            End With
            With game.Punkbuster
                .EnablePunkbusterUpdate = CheckBoxPunkbusterUpdateEnabled.Checked
                .PunkbusterRelativePath = TextBoxRelativePBPath.Text
                .PunkbusterDownloadUrl = TextBoxPBDownloadUrl.Text
                .ExecuteAfterCreate = CheckBoxPBUpdateAfterCreate.Checked
                .Save()
            End With
            With game.Identity
                .RunAs = CType(CInt(Val(DropDownListRunAs.SelectedValue)), SolneZa.GameHosting.SDK.Objects.RunAs)
                .UserName = TextBoxSpecificUser.Text
                If TextBoxSpecificUserPassword.Text <> String.Empty Then .Password = TextBoxSpecificUserPassword.Text
                .Save()
            End With
            With game.TextConsole
                .ManagedInput = CheckBoxControlConsoleInput.Checked
                .ManagedOutput = CheckBoxControlConsoleOutput.Checked
                .StopCommands = TextBoxStopCommands.Text
                ' The wait is at least a second; an empty box keeps the stored wait (1 second on a new game).
                If NumericTextBoxStopCommandsWaitSeconds.Text <> String.Empty Then .WaitForExit = NumericTextBoxStopCommandsWaitSeconds.IntegerValue
                .Save()
            End With
            With game.WebConsole
                .EnableWebConsole = CheckBoxEnableWebConsole.Checked
                .InputSource = If(RadioButtonConsoleInputConsole.Checked, SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.ConsoleCommands,
                    If(RadioButtonConsoleInputNone.Checked, SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.None, SolneZa.GameHosting.SDK.Objects.WebConsoleInputSource.RCon))
                .OutputSource = If(RadioButtonConsoleOutputConsole.Checked, SolneZa.GameHosting.SDK.Objects.WebConsoleOutputSource.ConsoleOutput,
                    If(RadioButtonConsoleOutputWrapper.Checked, SolneZa.GameHosting.SDK.Objects.WebConsoleOutputSource.Wrapper, SolneZa.GameHosting.SDK.Objects.WebConsoleOutputSource.LogFile))
                .LogFile = TextBoxConsoleOutputLogFile.Text
                .PrintRConResponse = CheckBoxPrintRConResponse.Checked
                .OutputFilters = TextBoxOutputFilters.Text.Split(","c)
                .Save()
            End With
            With game.FastDownload
                .EnableFastDownload = CheckBoxEnableFastDownload.Checked
                .RequiresHttps = CheckBoxFastDownloadRequiresHttps.Checked
                .RelativeRootDirectory = TextBoxFastDownloadRoot.Text
                .UrlExpression = TextBoxFastDownloadUrl.Text
                .Files = TextBoxFastDownloadFiles.Text
                .ExcludeFiles = TextBoxFastDownloadExcludeFiles.Text
                .Save()
            End With
            With game.MailTemplates
                .InstallUserTemplateId = DropDownListInstallUserTemplate.SelectedValue
                .InstallAdminTemplateId = DropDownListInstallAdminTemplate.SelectedValue
                .ReinstallUserTemplateId = DropDownListReinstallUserTemplate.SelectedValue
                .ReinstallAdminTemplateId = DropDownListReinstallAdminTemplate.SelectedValue
                .Save()
            End With
            ' The sections above are saved to the game they were read from; a changed template applies from the next load.
            For Each template In TemplateLists()
                Dim row As New SolneZa.GameHosting.SDK.Objects.GameTemplate(game.GameId, template.Key)
                Dim templateGameId As Integer = CInt(Val(template.Value.SelectedValue))
                If templateGameId <> Math.Max(row.TemplateGameId, 0) Then
                    row.TemplateGameId = templateGameId
                    row.Save()
                End If
            Next
            If GamePermissions1 IsNot Nothing Then GamePermissions1.SavePermissions(game.GameId)
            ' The file manager tab's class (Web.Base.FileManagerSettings) is in the page assembly, above this one.
            If FileManagerSettings1 IsNot Nothing Then CObj(FileManagerSettings1).SaveSettings(game)
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.Game.Message_Saved)
            ' The new game is edited further on its own page, so a second save does not add another.
            If isNew Then Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" & game.GameId, False)
            Return game
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteGame()
        Try
            SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().Delete()
            PanelContainer.Visible = False
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
