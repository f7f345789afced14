Namespace ASP
Partial Public Class interface_base_usercontrols_virtualfilesystem_ascx
    Inherits Global.Web.Base.VirtualFileSystem

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelAdvancedPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelAdvancedPermissions = ctrl

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "PanelAdvancedPermissions"
        ctrl.Visible = False

        Dim parser As System.Web.UI.IParserAccessor = ctrl

        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control50()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionReadFiles()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control51()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionWriteFiles()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control52()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionRenameFiles()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control53()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionDeleteFiles()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control54()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionListDirectories()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control55()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionCreateDirectories()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control56()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionRenameDirectories()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control57()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxPermissionDeleteDirectories()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control58()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxSkipSecOnDirListDefaultAdv()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control59()
        parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9749, 4065, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13814, 38, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelPermissions = ctrl

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "PanelPermissions"

        Dim parser As System.Web.UI.IParserAccessor = ctrl

        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control43()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlPanelBasicPermissions()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control49()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlPanelAdvancedPermissions()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control60()
        parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8419, 5452, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13871, 319, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelPermissionsByDefault() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelPermissionsByDefault = ctrl

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "PanelPermissionsByDefault"

        Dim parser As System.Web.UI.IParserAccessor = ctrl

        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control20()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlTRServerList()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control28()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlTRVirtualDirectoryName()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control36()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLabelPhysicalPath()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control37()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlTextBoxPhysicalPath()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control38()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlDialogLinkButtonPhysicalRoot()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control40()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLabelDefaultPermissions()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control41()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlDropDownListDefaultPermissionsMode()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control42()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlPanelPermissions()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control61()
        parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4460, 9749, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14209, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14309, 407, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelFileNames() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelFileNames = ctrl

        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "LabelFileNames"

        ctrl.Text = "File Names:"

        ctrl.EnableViewState = False

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14716, 171, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14887, 134, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxFileNames() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxFileNames = ctrl

        ctrl.SkinID = "TextBox"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "TextBoxFileNames"

        ctrl.ToolTip = "The files that will have the permissions specified below. Specify more than one file by separating them with <b>;</b> Wildcards are supported. For example: app.exe;mod*.dll;game*.dll;pak?.pk?"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15021, 297, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15318, 65, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidatorFileNames() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator

        Me.RequiredFieldValidatorFileNames = ctrl

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "RequiredFieldValidatorFileNames"

        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic

        ctrl.ControlToValidate = "TextBoxFileNames"

        ctrl.ValidationGroup = "PermissionsByFile"

        ctrl.ErrorMessage = "The file names are required."

        ctrl.SetFocusOnError = True

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15383, 247, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15630, 208, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelFilePermissions() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelFilePermissions = ctrl

        ctrl.SkinID = "Label"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "LabelFilePermissions"

        ctrl.EnableViewState = False

        ctrl.Text = "Permissions:"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15838, 178, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control67() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16016, 134, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListFileNamePermissionsMode() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList

        Me.DropDownListFileNamePermissionsMode = ctrl

        ctrl.SkinID = "DropDownList"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "DropDownListFileNamePermissionsMode"

        ctrl.AutoPostBack = True

        ctrl.EnumAssembly = "SolneZa.SDK"

        ctrl.EnumType = "SolneZa.SDK.Resources.VirtualFileSystem.PermissionMode"

        ctrl.ToolTip = "Set the permissions that will be applied to all matching files in the r" & _
            "oot and subdirectories."

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16150, 467, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16617, 298, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control69() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16975, 42, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control70() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17082, 46, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePermissionRead() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePermissionRead = ctrl

        ctrl.SkinID = "CheckBox"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "CheckBoxFilePermissionRead"

        ctrl.Text = "Read"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17128, 149, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control71() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17277, 46, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePermissionWrite() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePermissionWrite = ctrl

        ctrl.SkinID = "CheckBox"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "CheckBoxFilePermissionWrite"

        ctrl.Text = "Write"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17323, 151, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control72() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17474, 46, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePermissionDelete() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePermissionDelete = ctrl

        ctrl.SkinID = "CheckBox"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "CheckBoxFilePermissionDelete"

        ctrl.Text = "Delete"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17520, 153, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control73() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17673, 42, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelBasicFilePermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelBasicFilePermissions = ctrl

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "PanelBasicFilePermissions"

        Dim parser As System.Web.UI.IParserAccessor = ctrl

        Dim __ctrl As System.Web.UI.Control

        __ctrl = Me.__BuildControl__control70()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxFilePermissionRead()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control71()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxFilePermissionWrite()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control72()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxFilePermissionDelete()
        parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control73()
        parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17017, 717, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control74() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17734, 42, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control75() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            <table cellpadding=""0"" cellspacing=""0"" border=""0"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17905, 266, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePermissionReadFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePermissionReadFiles = ctrl

        ctrl.SkinID = "CheckBox"

        ctrl.ApplyStyleSheetSkin(Me.Page)

        ctrl.ID = "CheckBoxFilePermissionReadFiles"

        ctrl.Text = "Read files"

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18171, 172, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control76() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    <td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18343, 175, True})
        Return ctrl
    End Function

End Class
End Namespace
