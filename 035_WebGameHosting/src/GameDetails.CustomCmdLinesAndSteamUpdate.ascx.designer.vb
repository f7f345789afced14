Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxPrivateCmdLine() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPrivateCmdLine = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxPrivateCmdLine"
        CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id")
        control.ToolTip = "The commandline used when the game is private. If no commandline is specified the default commandline will be used. You may use default and custom variables."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 193385, 318, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1254() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 193703, 162, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelDefaultCustomCmdLine() As Global.SolneZa.SDK.Web.UI.Label
        Dim control As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDefaultCustomCmdLine = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelDefaultCustomCmdLine"
        control.EnableViewState = False
        control.Text = "Default Custom Commandline:"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 193865, 157, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1255() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 194022, 110, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxDefaultCustomCmdLine() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxDefaultCustomCmdLine = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxDefaultCustomCmdLine"
        CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id")
        control.ToolTip = "The commandline used when building a custom commandline. Use the 'User commandline' variable to specify where the user's custom commandline will be inserted. You may use default and custom variables."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 194132, 366, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1256() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 194498, 162, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPrivateCustomCmdLine() As Global.SolneZa.SDK.Web.UI.Label
        Dim control As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPrivateCustomCmdLine = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelPrivateCustomCmdLine"
        control.EnableViewState = False
        control.Text = "Private Custom Commandline:"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 194660, 157, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1257() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 194817, 110, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxPrivateCustomCmdLine() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As Global.SolneZa.SDK.Web.UI.TextBox = New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPrivateCustomCmdLine = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxPrivateCustomCmdLine"
        CType(control, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id")
        control.ToolTip = "The commandline used for private game servers when building a custom commandline. Use the 'User commandline' variable to specify where the user's custom commandline will be inserted. If no commandline is specified the default custom commandline will be used. You may use default and custom variables."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 194927, 467, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1258() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 195394, 242, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxDisableCustomCmdLineParameterSelection() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxDisableCustomCmdLineParameterSelection = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxDisableCustomCmdLineParameterSelection"
        control.Text = "Disable parameter selection"
        control.ToolTip = "When creating a new command line the selection checkboxes are not visible."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 195636, 228, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1259() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""80%"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"" align=""center"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 195864, 448, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPredefCmdLines() As Global.SolneZa.SDK.Web.UI.Label
        Dim control As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPredefCmdLines = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelPredefCmdLines"
        control.EnableViewState = False
        control.Text = "Predefined Commandlines"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 196312, 147, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1260() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 196459, 301, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlGridCmdLines() As interface_base_usercontrols_grid_grid_ascx
        Dim control As interface_base_usercontrols_grid_grid_ascx = New interface_base_usercontrols_grid_grid_ascx()
        Me.GridCmdLines = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "GridCmdLines"
        control.CanAddNew = True
        control.EnableCache = False
        control.EnableExport = False
        control.EnableFiltering = False
        control.EnableGridSettings = False
        control.EnablePaging = False
        control.ShowFooter = True
        control.ShowHeader = True
        control.EnableRefresh = False
        control.EnableSorting = False
        control.AlwaysShowMessage = False
        control.EnableMaxHeight = False
        control.EnableGrouping = False
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 196760, 329, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1261() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 197089, 98, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewCmdLines() As Global.Telerik.Web.UI.RadPageView
        Dim control As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewCmdLines = control
        control.SkinID = "RadPageView"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PageViewCmdLines"
        Dim firstLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control1247()
        Dim parser As System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(Me.__BuildControlLabelCmdLineVariables())
        parser.AddParsedSubObject(Me.__BuildControl__control1248())
        parser.AddParsedSubObject(Me.__BuildControlCmdLineVariables())
        parser.AddParsedSubObject(Me.__BuildControlHyperLinkInsertCommandLines())
        parser.AddParsedSubObject(Me.__BuildControl__control1250())
        parser.AddParsedSubObject(Me.__BuildControlLabelDefaultCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1251())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxDefaultCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1252())
        parser.AddParsedSubObject(Me.__BuildControlLabelPrivateCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1253())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxPrivateCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1254())
        parser.AddParsedSubObject(Me.__BuildControlLabelDefaultCustomCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1255())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxDefaultCustomCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1256())
        parser.AddParsedSubObject(Me.__BuildControlLabelPrivateCustomCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1257())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxPrivateCustomCmdLine())
        parser.AddParsedSubObject(Me.__BuildControl__control1258())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxDisableCustomCmdLineParameterSelection())
        parser.AddParsedSubObject(Me.__BuildControl__control1259())
        parser.AddParsedSubObject(Me.__BuildControlLabelPredefCmdLines())
        parser.AddParsedSubObject(Me.__BuildControl__control1260())
        parser.AddParsedSubObject(Me.__BuildControlGridCmdLines())
        parser.AddParsedSubObject(Me.__BuildControl__control1261())
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 191264, 5945, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1262() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 197209, 14, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1263() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 197307, 343, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelSteamUpdateEnabled() As Global.SolneZa.SDK.Web.UI.Label
        Dim control As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSteamUpdateEnabled = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelSteamUpdateEnabled"
        control.EnableViewState = False
        control.Text = "Steam Update:"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 197650, 141, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1264() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 197791, 110, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonSteamUpdateDisabled() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim control As Global.SolneZa.SDK.Web.UI.RadioButton = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonSteamUpdateDisabled = control
        control.SkinID = "RadioButton"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadioButtonSteamUpdateDisabled"
        control.GroupName = "SteamUpdate"
        control.Text = "Disabled"
        control.ToolTip = "Disable the steam update."
        control.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 197901, 189, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1265() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 198090, 30, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonSteamUpdateHldsUpdateTool() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim control As Global.SolneZa.SDK.Web.UI.RadioButton = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonSteamUpdateHldsUpdateTool = control
        control.SkinID = "RadioButton"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadioButtonSteamUpdateHldsUpdateTool"
        control.GroupName = "SteamUpdate"
        control.Text = "Enabled (hldsupdatetool)"
        control.ToolTip = "Enable the steam update using hldsupdatetool."
        control.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 198120, 232, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1266() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 198352, 30, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonSteamUpdateSteamCmd() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim control As Global.SolneZa.SDK.Web.UI.RadioButton = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonSteamUpdateSteamCmd = control
        control.SkinID = "RadioButton"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadioButtonSteamUpdateSteamCmd"
        control.GroupName = "SteamUpdate"
        control.Text = "Enabled (steamcmd)"
        control.ToolTip = "Enable the steam update using steamcmd."
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 198382, 198, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1267() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 198580, 162, True})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLabelSteamGameType() As Global.SolneZa.SDK.Web.UI.Label
        Dim control As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelSteamGameType = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelSteamGameType"
        control.EnableViewState = False
        control.Text = "App Id:"
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 198742, 130, False})
        Return control
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control1268() As System.Web.UI.LiteralControl
        Dim control As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 198872, 110, True})
        Return control
    End Function

End Class
End Namespace
