Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderDCOptions() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderDCOptions = __ctrl
        __ctrl.ID = "PlaceHolderDCOptions"
        Dim literal665 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control665()
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal665)
        Dim labelDatacenterLicense As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelDatacenterLicenseConfiguration()
        __parser.AddParsedSubObject(labelDatacenterLicense)
        Dim literal666 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control666()
        __parser.AddParsedSubObject(literal666)
        Dim checkBoxSyncUsers As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxSyncWithFileServerUsers()
        __parser.AddParsedSubObject(checkBoxSyncUsers)
        Dim literal667 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control667()
        __parser.AddParsedSubObject(literal667)
        Dim checkBoxSyncSteam As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxSyncSteamAccount()
        __parser.AddParsedSubObject(checkBoxSyncSteam)
        Dim literal668 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control668()
        __parser.AddParsedSubObject(literal668)
        Dim checkBoxExport As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxAllowGameExport()
        __parser.AddParsedSubObject(checkBoxExport)
        Dim literal669 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control669()
        __parser.AddParsedSubObject(literal669)
        Dim checkBoxEdit As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxAllowGameEdit()
        __parser.AddParsedSubObject(checkBoxEdit)
        Dim literal670 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control670()
        __parser.AddParsedSubObject(literal670)
        Dim labelRoles As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelAllowedFileServerRoles()
        __parser.AddParsedSubObject(labelRoles)
        Dim literal671 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control671()
        __parser.AddParsedSubObject(literal671)
        Dim listBoxRoles As Global.SolneZa.SDK.Web.UI.ListBox = Me.__BuildControlListBoxFileServerRoles()
        __parser.AddParsedSubObject(listBoxRoles)
        Dim literal672 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control672()
        __parser.AddParsedSubObject(literal672)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 96650, 3070, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control673() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 99720, 179, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim __ctrl As interface_base_usercontrols_recordinformation_ascx = New interface_base_usercontrols_recordinformation_ascx()
        Me.RecordInformation1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "RecordInformation1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 99899, 86, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control674() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 99985, 201, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelGameContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelGameContainer = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelGameContainer"
        Dim literal601 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control601()
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal601)
        Dim labelGameId As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameId()
        __parser.AddParsedSubObject(labelGameId)
        Dim literal602 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control602()
        __parser.AddParsedSubObject(literal602)
        Dim labelGameIdDisplay As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameIdDisplay()
        __parser.AddParsedSubObject(labelGameIdDisplay)
        Dim literal603 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control603()
        __parser.AddParsedSubObject(literal603)
        Dim labelV1GameId As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelV1GameId()
        __parser.AddParsedSubObject(labelV1GameId)
        Dim literal604 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control604()
        __parser.AddParsedSubObject(literal604)
        Dim textBoxV1GameId As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxV1GameId()
        __parser.AddParsedSubObject(textBoxV1GameId)
        Dim literal605 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control605()
        __parser.AddParsedSubObject(literal605)
        Dim labelGameName As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameName()
        __parser.AddParsedSubObject(labelGameName)
        Dim literal606 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control606()
        __parser.AddParsedSubObject(literal606)
        Dim textBoxName As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxName()
        __parser.AddParsedSubObject(textBoxName)
        Dim literal607 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control607()
        __parser.AddParsedSubObject(literal607)
        Dim validatorName As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidatorName()
        __parser.AddParsedSubObject(validatorName)
        Dim literal608 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control608()
        __parser.AddParsedSubObject(literal608)
        Dim labelShortName As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelShortName()
        __parser.AddParsedSubObject(labelShortName)
        Dim literal609 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control609()
        __parser.AddParsedSubObject(literal609)
        Dim textBoxShortName As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxShortName()
        __parser.AddParsedSubObject(textBoxShortName)
        Dim literal610 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control610()
        __parser.AddParsedSubObject(literal610)
        Dim validatorShortName As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidatorShortName()
        __parser.AddParsedSubObject(validatorShortName)
        Dim literal611 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control611()
        __parser.AddParsedSubObject(literal611)
        Dim labelOperatingSystem As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelOperatingSystem()
        __parser.AddParsedSubObject(labelOperatingSystem)
        Dim literal612 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control612()
        __parser.AddParsedSubObject(literal612)
        Dim dropDownOperatingSystem As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownOperatingSystem()
        __parser.AddParsedSubObject(dropDownOperatingSystem)
        Dim literal613 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control613()
        __parser.AddParsedSubObject(literal613)
        Dim labelMinSlots As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMinSlots()
        __parser.AddParsedSubObject(labelMinSlots)
        Dim literal614 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control614()
        __parser.AddParsedSubObject(literal614)
        Dim numericMinSlots As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxMinSlots()
        __parser.AddParsedSubObject(numericMinSlots)
        Dim literal615 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control615()
        __parser.AddParsedSubObject(literal615)
        Dim labelMaxSlots As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMaxSlots()
        __parser.AddParsedSubObject(labelMaxSlots)
        Dim literal616 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control616()
        __parser.AddParsedSubObject(literal616)
        Dim numericMaxSlots As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxMaxSlots()
        __parser.AddParsedSubObject(numericMaxSlots)
        Dim literal617 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control617()
        __parser.AddParsedSubObject(literal617)
        Dim labelDefaultSlots As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelDefaultSlots()
        __parser.AddParsedSubObject(labelDefaultSlots)
        Dim literal618 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control618()
        __parser.AddParsedSubObject(literal618)
        Dim numericDefaultSlots As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxDefaultSlots()
        __parser.AddParsedSubObject(numericDefaultSlots)
        Dim literal619 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control619()
        __parser.AddParsedSubObject(literal619)
        Dim checkBoxShowInCreateList As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxShowInCreateList()
        __parser.AddParsedSubObject(checkBoxShowInCreateList)
        Dim literal620 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control620()
        __parser.AddParsedSubObject(literal620)
        Dim checkBoxIsVoiceServer As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxIsVoiceServer()
        __parser.AddParsedSubObject(checkBoxIsVoiceServer)
        Dim literal621 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control621()
        __parser.AddParsedSubObject(literal621)
        Dim checkBoxIsGameTemplate As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxIsGameTemplate()
        __parser.AddParsedSubObject(checkBoxIsGameTemplate)
        Dim literal622 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control622()
        __parser.AddParsedSubObject(literal622)
        Dim rowCreateSymlink As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRCreateSymlink()
        __parser.AddParsedSubObject(rowCreateSymlink)
        Dim literal629 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control629()
        __parser.AddParsedSubObject(literal629)
        Dim checkBoxExcludeFromLoadBalancing As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxExcludeFromLoadBalancing()
        __parser.AddParsedSubObject(checkBoxExcludeFromLoadBalancing)
        Dim literal630 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control630()
        __parser.AddParsedSubObject(literal630)
        Dim labelQueryAndRcon As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelQueryAndRcon()
        __parser.AddParsedSubObject(labelQueryAndRcon)
        Dim literal631 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control631()
        __parser.AddParsedSubObject(literal631)
        Dim labelQueryProtocol As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelQueryProtocol()
        __parser.AddParsedSubObject(labelQueryProtocol)
        Dim literal632 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control632()
        __parser.AddParsedSubObject(literal632)
        Dim dropDownQueryProtocol As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListQueryProtocol()
        __parser.AddParsedSubObject(dropDownQueryProtocol)
        Dim literal633 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control633()
        __parser.AddParsedSubObject(literal633)
        Dim checkBoxCommunityImages As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnableCommunityImages()
        __parser.AddParsedSubObject(checkBoxCommunityImages)
        Dim literal634 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control634()
        __parser.AddParsedSubObject(literal634)
        Dim placeHolderConfigFileParser As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderConfigFileParser()
        __parser.AddParsedSubObject(placeHolderConfigFileParser)
        Dim literal642 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control642()
        __parser.AddParsedSubObject(literal642)
        Dim labelPrivateServerVariable As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelPrivateServerVariable()
        __parser.AddParsedSubObject(labelPrivateServerVariable)
        Dim literal643 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control643()
        __parser.AddParsedSubObject(literal643)
        Dim textBoxPrivateServerVariable As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxPrivateServerVariable()
        __parser.AddParsedSubObject(textBoxPrivateServerVariable)
        Dim literal644 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control644()
        __parser.AddParsedSubObject(literal644)
        Dim labelPrivateServerVariableValue As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelPrivateServerVariableValue()
        __parser.AddParsedSubObject(labelPrivateServerVariableValue)
        Dim literal645 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control645()
        __parser.AddParsedSubObject(literal645)
        Dim textBoxPrivateServerVariableValue As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxPrivateServerVariableValue()
        __parser.AddParsedSubObject(textBoxPrivateServerVariableValue)
        Dim literal646 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control646()
        __parser.AddParsedSubObject(literal646)
        Dim labelExcludeRules As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelExcludeRules()
        __parser.AddParsedSubObject(labelExcludeRules)
        Dim literal647 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control647()
        __parser.AddParsedSubObject(literal647)
        Dim textBoxExcludeRules As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxExcludeRules()
        __parser.AddParsedSubObject(textBoxExcludeRules)
        Dim literal648 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control648()
        __parser.AddParsedSubObject(literal648)
        Dim labelRConProtocol As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelRConProtocol()
        __parser.AddParsedSubObject(labelRConProtocol)
        Dim literal649 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control649()
        __parser.AddParsedSubObject(literal649)
        Dim dropDownRconProtocol As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListRconProtocol()
        __parser.AddParsedSubObject(dropDownRconProtocol)
        Dim literal650 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control650()
        __parser.AddParsedSubObject(literal650)
        Dim labelRConCommands As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelRConCommands()
        __parser.AddParsedSubObject(labelRConCommands)
        Dim literal651 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control651()
        __parser.AddParsedSubObject(literal651)
        Dim linkConfigureRConCommands As Global.SolneZa.SDK.Web.UI.DialogLinkButton = Me.__BuildControlDialogLinkButtonConfigureRConCommands()
        __parser.AddParsedSubObject(linkConfigureRConCommands)
        Dim literal652 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control652()
        __parser.AddParsedSubObject(literal652)
        Dim hiddenRConCommands As Global.SolneZa.SDK.Web.UI.HiddenField = Me.__BuildControlHiddenFieldRConCommands()
        __parser.AddParsedSubObject(hiddenRConCommands)
        Dim literal653 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control653()
        __parser.AddParsedSubObject(literal653)
        Dim checkBoxServiceNameFromQuery As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxServiceNameFromQuery()
        __parser.AddParsedSubObject(checkBoxServiceNameFromQuery)
        Dim literal654 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control654()
        __parser.AddParsedSubObject(literal654)
        Dim placeHolderMvc As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderMVC()
        __parser.AddParsedSubObject(placeHolderMvc)
        Dim literal664 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control664()
        __parser.AddParsedSubObject(literal664)
        Dim placeHolderDc As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderDCOptions()
        __parser.AddParsedSubObject(placeHolderDc)
        Dim literal673 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control673()
        __parser.AddParsedSubObject(literal673)
        Dim recordInformation As interface_base_usercontrols_recordinformation_ascx = Me.__BuildControlRecordInformation1()
        __parser.AddParsedSubObject(recordInformation)
        Dim literal674 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control674()
        __parser.AddParsedSubObject(literal674)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 76662, 23543, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control675() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100205, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewGameInformation() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewGameInformation = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewGameInformation"
        Dim literal600 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control600()
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal600)
        Dim panelContainer As Global.SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelGameContainer()
        __parser.AddParsedSubObject(panelContainer)
        Dim literal675 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control675()
        __parser.AddParsedSubObject(literal675)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 76558, 23683, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control676() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100241, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control677() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100345, 18, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control678() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100426, 261, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control681() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100780, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelRelativeExecutable() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRelativeExecutable = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelRelativeExecutable"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Relative Executable:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100810, 148, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control682() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100958, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control680() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal681 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control681()
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal681)
        Dim labelExecutable As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelRelativeExecutable()
        __parser.AddParsedSubObject(labelExecutable)
        Dim literal682 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control682()
        __parser.AddParsedSubObject(literal682)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100758, 231, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control684() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 101038, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxRelativeExecutable() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxRelativeExecutable = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxRelativeExecutable"
        CType(__ctrl, Global.System.Web.UI.WebControls.TextBox).MaxLength = 255
        __ctrl.ToolTip = "The relative path to the game's executable file. For example bin\game.exe."
        CType(__ctrl, Global.System.Web.UI.WebControls.TextBox).Text = "game.exe"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 101068, 213, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control685() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 101281, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control683() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal684 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control684()
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal684)
        Dim textBoxExecutable As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxRelativeExecutable()
        __parser.AddParsedSubObject(textBoxExecutable)
        Dim literal685 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control685()
        __parser.AddParsedSubObject(literal685)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 101015, 297, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control679(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control680()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control683()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRRelativeExecutable() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRRelativeExecutable = __ctrl
        __ctrl.ID = "TRRelativeExecutable"
        Me.__BuildControl__control679(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 100687, 652, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control686() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 101339, 22, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control689() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 101463, 30, True})
        Return __ctrl
    End Function
End Class
End Namespace
