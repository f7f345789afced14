Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxMapServerVariable() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxMapServerVariable = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxMapServerVariable"
        ctrl.MaxLength = 25
        ctrl.ToolTip = "The name of the server variable used to determine the map."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 88176, 187, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control639() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 88363, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelSlotsServerVariable() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSlotsServerVariable = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelSlotsServerVariable"
        ctrl.EnableViewState = False
        ctrl.Text = "Slots Rule:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 88525, 140, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control640() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 88665, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxSlotsServerVariable() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxSlotsServerVariable = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxSlotsServerVariable"
        ctrl.MaxLength = 25
        ctrl.ToolTip = "The name of the server variable used to determine the slots. If the config editor is enabled for the main config file you may use 'Service.Slots'."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 88775, 277, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control641() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 89052, 60, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderConfigFileParser() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderConfigFileParser = ctrl
        ctrl.ID = "PlaceHolderConfigFileParser"
        ctrl.Visible = False
        Dim firstLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control635()
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(Me.__BuildControlLabelHostNameServerVariable())
        parser.AddParsedSubObject(Me.__BuildControl__control636())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxHostNameServerVariable())
        parser.AddParsedSubObject(Me.__BuildControl__control637())
        parser.AddParsedSubObject(Me.__BuildControlLabelMapServerVariable())
        parser.AddParsedSubObject(Me.__BuildControl__control638())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxMapServerVariable())
        parser.AddParsedSubObject(Me.__BuildControl__control639())
        parser.AddParsedSubObject(Me.__BuildControlLabelSlotsServerVariable())
        parser.AddParsedSubObject(Me.__BuildControl__control640())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxSlotsServerVariable())
        parser.AddParsedSubObject(Me.__BuildControl__control641())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 87042, 2095, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control642() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 89137, 104, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPrivateServerVariable() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPrivateServerVariable = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPrivateServerVariable"
        ctrl.EnableViewState = False
        ctrl.Text = "Private Rule:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 89241, 144, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control643() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 89385, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxPrivateServerVariable() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPrivateServerVariable = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxPrivateServerVariable"
        ctrl.MaxLength = 25
        ctrl.ToolTip = "The name of the server variable used to determine if the game server is private. If you don't know this value create a private game server and check the current activity page's server variables tab."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 89495, 331, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control644() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 89826, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPrivateServerVariableValue() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPrivateServerVariableValue = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPrivateServerVariableValue"
        ctrl.EnableViewState = False
        ctrl.Text = "Private Rule Value:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 89988, 155, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control645() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 90143, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxPrivateServerVariableValue() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPrivateServerVariableValue = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxPrivateServerVariableValue"
        ctrl.MaxLength = 25
        ctrl.ToolTip = "The value of the server variable used to determine if the game server is private. If you don't know this value create a private game server and check the current activity page's server variables tab."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 90253, 337, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control646() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 90590, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelExcludeRules() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelExcludeRules = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelExcludeRules"
        ctrl.EnableViewState = False
        ctrl.Text = "Hidden Rules:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 90752, 135, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control647() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 90887, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxExcludeRules() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxExcludeRules = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxExcludeRules"
        ctrl.ToolTip = "A list of comma separated rules that will be hidden in the current activity page."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 90997, 190, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control648() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 91187, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelRConProtocol() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRConProtocol = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRConProtocol"
        ctrl.EnableViewState = False
        ctrl.Text = "RCon Protocol:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 91349, 136, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control649() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 91485, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListRconProtocol() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListRconProtocol = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListRconProtocol"
        ctrl.AutoPostBack = True
        ctrl.ToolTip = "Select the rcon protocol used to execute console commands.<p>If you select 'ConsoleInput' the game server must have a text console. On Windows, General Settings > Interact with Desktop is required. On Linux, Text Console > Control Console's Input is required. Some games are not compatible with this option.</p>"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 91595, 468, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control650() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 92063, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelRConCommands() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRConCommands = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelRConCommands"
        ctrl.EnableViewState = False
        ctrl.Text = "RCon Commands:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 92225, 136, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control651() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 92361, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDialogLinkButtonConfigureRConCommands() As Global.SolneZa.SDK.Web.UI.DialogLinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DialogLinkButton()
        Me.DialogLinkButtonConfigureRConCommands = ctrl
        ctrl.SkinID = "DialogLinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DialogLinkButtonConfigureRConCommands"
        ctrl.UseCustomOnClick = True
        ctrl.OnClientClick = "ConfigureRConCommands();return false;"
        ctrl.Text = "[ Configure ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 92471, 214, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control652() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 92685, 30, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHiddenFieldRConCommands() As Global.SolneZa.SDK.Web.UI.HiddenField
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.HiddenField()
        Me.HiddenFieldRConCommands = ctrl
        ctrl.ID = "HiddenFieldRConCommands"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 92715, 70, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control653() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 92785, 242, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxServiceNameFromQuery() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxServiceNameFromQuery = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxServiceNameFromQuery"
        ctrl.Checked = True
        ctrl.AutoPostBack = True
        ctrl.Text = "Get service name from hostname"
        ctrl.ToolTip = "Enable if you want to save the hostname so it can be displayed as the 'Name' column. Query monitoring must be enabled. Enabling this option will disable manual editing."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 93027, 342, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control654() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 93369, 80, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control655() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 93524, 116, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomHomeView() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCustomHomeView = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomHomeView"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Home Template:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 93640, 145, False})
        Return ctrl
    End Function

End Class
End Namespace
