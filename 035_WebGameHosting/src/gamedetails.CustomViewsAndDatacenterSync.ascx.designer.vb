Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP

Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control656() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 93785
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomHomeView() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomHomeView = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomHomeView"
        textBox.MaxLength = 255
        textBox.ToolTip = "A custom copy of Views\Default\Game\Service\Home.cshtml used by the services of this type of game. The file must be placed in Views\(template)\Game\Service\. Only specify the file name."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = textBox
        traceData(1) = Nothing
        traceData(2) = 93907
        traceData(3) = 313
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control657() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 94220
        traceData(3) = 182
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomStatusView() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomStatusView = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomStatusView"
        label.EnableViewState = False
        label.Text = "Custom Status Template:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 94402
        traceData(3) = 149
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control658() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 94551
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomStatusView() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomStatusView = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomStatusView"
        textBox.MaxLength = 255
        textBox.ToolTip = "A custom copy of Views\Default\Game\Service\_ServiceStatus.cshtml used by the services of this type of game. The file must be placed in Views\(template)\Game\Service. Only specify the file name."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = textBox
        traceData(1) = Nothing
        traceData(2) = 94673
        traceData(3) = 323
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control659() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 94996
        traceData(3) = 182
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomBackground() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomBackground = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCustomBackground"
        label.EnableViewState = False
        label.Text = "Custom Background Image:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 95178
        traceData(3) = 150
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control660() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 95328
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomBackground() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomBackground = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxCustomBackground"
        textBox.MaxLength = 255
        textBox.ToolTip = "Specify a background image used by the services of this type of game. For example if the file is in /Views/(template)/Backgrounds/game.jpg set the value to Backgrounds/game.jpg. Place it in the Default template and it will be available to all custom templates."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = textBox
        traceData(1) = Nothing
        traceData(2) = 95450
        traceData(3) = 389
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control661() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 95839
        traceData(3) = 182
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelJoinUrl() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelJoinUrl = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelJoinUrl"
        label.EnableViewState = False
        label.Text = "Join URL:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 96021
        traceData(3) = 126
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control662() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 96147
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxJoinUrl() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxJoinUrl = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxJoinUrl"
        textBox.MaxLength = 255
        textBox.ToolTip = "Specify a URL used to connect to the game/voice server. For example: steam://connect/$[Service.IpHostname]:$[Service.GamePort]"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = textBox
        traceData(1) = Nothing
        traceData(2) = 96269
        traceData(3) = 246
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = textBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control663() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 96515
        traceData(3) = 88
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderMVC() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim result As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderMVC = placeHolder
        placeHolder.ID = "PlaceHolderMVC"
        placeHolder.Visible = False
        Dim literalStart As LiteralControl = __BuildControl__control655()
        Dim labelBackground As Global.SolneZa.SDK.Web.UI.Label
        Dim literalBackground As LiteralControl
        Dim textBoxBackground As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalAfterBackground As LiteralControl
        Dim labelJoin As Global.SolneZa.SDK.Web.UI.Label
        Dim literalJoin As LiteralControl
        Dim textBoxJoin As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalEnd As LiteralControl
        Dim labelHomeView As Global.SolneZa.SDK.Web.UI.Label
        Dim literalHomeView As LiteralControl
        Dim textBoxHomeView As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalAfterHomeView As LiteralControl
        Dim labelStatusView As Global.SolneZa.SDK.Web.UI.Label
        Dim literalStatusView As LiteralControl
        Dim textBoxStatusView As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalAfterStatusView As LiteralControl
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(literalStart)
        labelHomeView = __BuildControlLabelCustomHomeView()
        parser.AddParsedSubObject(labelHomeView)
        literalHomeView = __BuildControl__control656()
        parser.AddParsedSubObject(literalHomeView)
        textBoxHomeView = __BuildControlTextBoxCustomHomeView()
        parser.AddParsedSubObject(textBoxHomeView)
        literalAfterHomeView = __BuildControl__control657()
        parser.AddParsedSubObject(literalAfterHomeView)
        labelStatusView = __BuildControlLabelCustomStatusView()
        parser.AddParsedSubObject(labelStatusView)
        literalStatusView = __BuildControl__control658()
        parser.AddParsedSubObject(literalStatusView)
        textBoxStatusView = __BuildControlTextBoxCustomStatusView()
        parser.AddParsedSubObject(textBoxStatusView)
        literalAfterStatusView = __BuildControl__control659()
        parser.AddParsedSubObject(literalAfterStatusView)
        labelBackground = __BuildControlLabelCustomBackground()
        parser.AddParsedSubObject(labelBackground)
        literalBackground = __BuildControl__control660()
        parser.AddParsedSubObject(literalBackground)
        textBoxBackground = __BuildControlTextBoxCustomBackground()
        parser.AddParsedSubObject(textBoxBackground)
        literalAfterBackground = __BuildControl__control661()
        parser.AddParsedSubObject(literalAfterBackground)
        labelJoin = __BuildControlLabelJoinUrl()
        parser.AddParsedSubObject(labelJoin)
        literalJoin = __BuildControl__control662()
        parser.AddParsedSubObject(literalJoin)
        textBoxJoin = __BuildControlTextBoxJoinUrl()
        parser.AddParsedSubObject(textBoxJoin)
        literalEnd = __BuildControl__control663()
        parser.AddParsedSubObject(literalEnd)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = placeHolder
        traceData(1) = Nothing
        traceData(2) = 93449
        traceData(3) = 3179
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = placeHolder
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control664() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 96628
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control665() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"" align=""center"">" & vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 96715
        traceData(3) = 270
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelDatacenterLicenseConfiguration() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelDatacenterLicenseConfiguration = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDatacenterLicenseConfiguration"
        label.EnableViewState = False
        label.Text = "Datacenter Licensing Configuration"
        label.Font.Bold = True
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 96985
        traceData(3) = 191
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control666() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 97176
        traceData(3) = 262
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSyncWithFileServerUsers() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSyncWithFileServerUsers = checkBox
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSyncWithFileServerUsers"
        checkBox.Text = "Sync with datacenter users"
        checkBox.ToolTip = "Enable to allow datacenter users to sync this game."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 97438
        traceData(3) = 171
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control667() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 97609
        traceData(3) = 270
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSyncSteamAccount() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSyncSteamAccount = checkBox
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSyncSteamAccount"
        checkBox.Text = "Sync Steam account"
        checkBox.ToolTip = "Include the Steam account when synchronizing the game. It is only recommended to enable this if the account is anonymous."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 97879
        traceData(3) = 226
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control668() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 98105
        traceData(3) = 270
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAllowGameExport() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxAllowGameExport = checkBox
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxAllowGameExport"
        checkBox.Text = "Allow game export"
        checkBox.ToolTip = "Allow datacenter users to export this game."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 98375
        traceData(3) = 146
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control669() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 98521
        traceData(3) = 270
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAllowGameEdit() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxAllowGameEdit = checkBox
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxAllowGameEdit"
        checkBox.Text = "Allow game edit"
        checkBox.ToolTip = "Allow datacenter users to edit this game."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 98791
        traceData(3) = 140
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control670() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName Top"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 98931
        traceData(3) = 186
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelAllowedFileServerRoles() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelAllowedFileServerRoles = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelAllowedFileServerRoles"
        label.EnableViewState = False
        label.Text = "Allowed Roles:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 99117
        traceData(3) = 146
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control671() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 99263
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlListBoxFileServerRoles() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim result As Global.SolneZa.SDK.Web.UI.ListBox
        Dim listBox As Global.SolneZa.SDK.Web.UI.ListBox = New Global.SolneZa.SDK.Web.UI.ListBox()
        ListBoxFileServerRoles = listBox
        listBox.ApplyStyleSheetSkin(Me.Page)
        listBox.ID = "ListBoxFileServerRoles"
        CType(listBox, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        listBox.SelectionMode = ListSelectionMode.Multiple
        listBox.Rows = 8
        listBox.ToolTip = "Roles that are allowed to access this game's configuration and files."
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = listBox
        traceData(1) = Nothing
        traceData(2) = 99385
        traceData(3) = 222
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = listBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control672() As LiteralControl
        Dim result As LiteralControl
        Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 99607
        traceData(3) = 88
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function
End Class
End Namespace
