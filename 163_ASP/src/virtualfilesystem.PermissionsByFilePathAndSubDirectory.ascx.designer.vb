Namespace ASP
Partial Public Class interface_base_usercontrols_virtualfilesystem_ascx
    Inherits Global.Web.Base.VirtualFileSystem

    '''<summary>
    '''Control __control95.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control95() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 23766, 42, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control PanelBasicFilePathPermissions.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelBasicFilePathPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Panel = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelBasicFilePathPermissions = ctrl

        Me.PanelBasicFilePathPermissions.ApplyStyleSheetSkin(Page)

        Me.PanelBasicFilePathPermissions.ID = "PanelBasicFilePathPermissions"

        Dim ctrlControl92 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control92
        Dim ctrlCheckBoxFilePathPermissionRead As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrlControl93 As Global.System.Web.UI.LiteralControl
        Dim ctrlCheckBoxFilePathPermissionWrite As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrlControl94 As Global.System.Web.UI.LiteralControl
        Dim ctrlCheckBoxFilePathPermissionDelete As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrlControl95 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl

        parser.AddParsedSubObject(ctrlControl92)

        ctrlCheckBoxFilePathPermissionRead = Me.__BuildControlCheckBoxFilePathPermissionRead
        parser.AddParsedSubObject(ctrlCheckBoxFilePathPermissionRead)

        ctrlControl93 = Me.__BuildControl__control93
        parser.AddParsedSubObject(ctrlControl93)

        ctrlCheckBoxFilePathPermissionWrite = Me.__BuildControlCheckBoxFilePathPermissionWrite
        parser.AddParsedSubObject(ctrlCheckBoxFilePathPermissionWrite)

        ctrlControl94 = Me.__BuildControl__control94
        parser.AddParsedSubObject(ctrlControl94)

        ctrlCheckBoxFilePathPermissionDelete = Me.__BuildControlCheckBoxFilePathPermissionDelete
        parser.AddParsedSubObject(ctrlCheckBoxFilePathPermissionDelete)

        ctrlControl95 = Me.__BuildControl__control95
        parser.AddParsedSubObject(ctrlControl95)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 23094, 733, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control96.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control96() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 23827, 42, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control97.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control97() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                            <table cellpadding=""0"" cellspacing=""0"" border=""0"">" & ControlChars.CrLf & _
                "                                                <tr>" & ControlChars.CrLf & _
                "                                                    <td>" & ControlChars.CrLf & _
                "                                                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 24002, 266, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control CheckBoxFilePathPermissionReadFiles.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePathPermissionReadFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePathPermissionReadFiles = ctrl

        ctrl.SkinID = "CheckBox"

        Me.CheckBoxFilePathPermissionReadFiles.ApplyStyleSheetSkin(Page)

        Me.CheckBoxFilePathPermissionReadFiles.ID = "CheckBoxFilePathPermissionReadFiles"
        ctrl.Text = "Read files"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 24268, 176, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control98.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control98() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                                    </td>" & ControlChars.CrLf & _
                "                                                    <td>" & ControlChars.CrLf & _
                "                                                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 24444, 175, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control CheckBoxFilePathPermissionWriteFiles.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePathPermissionWriteFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePathPermissionWriteFiles = ctrl

        ctrl.SkinID = "CheckBox"

        Me.CheckBoxFilePathPermissionWriteFiles.ApplyStyleSheetSkin(Page)

        Me.CheckBoxFilePathPermissionWriteFiles.ID = "CheckBoxFilePathPermissionWriteFiles"
        ctrl.Text = "Write files"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 24619, 178, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control99.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control99() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                                    </td>" & ControlChars.CrLf & _
                "                                                    <td>" & ControlChars.CrLf & _
                "                                                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 24797, 175, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control CheckBoxFilePathPermissionRenameFiles.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePathPermissionRenameFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePathPermissionRenameFiles = ctrl

        ctrl.SkinID = "CheckBox"

        Me.CheckBoxFilePathPermissionRenameFiles.ApplyStyleSheetSkin(Page)

        Me.CheckBoxFilePathPermissionRenameFiles.ID = "CheckBoxFilePathPermissionRenameFiles"
        ctrl.Text = "Rename files"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 24972, 180, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control100.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control100() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                                    </td>" & ControlChars.CrLf & _
                "                                                    <td>" & ControlChars.CrLf & _
                "                                                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 25152, 175, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control CheckBoxFilePathPermissionDeleteFiles.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFilePathPermissionDeleteFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFilePathPermissionDeleteFiles = ctrl

        ctrl.SkinID = "CheckBox"

        Me.CheckBoxFilePathPermissionDeleteFiles.ApplyStyleSheetSkin(Page)

        Me.CheckBoxFilePathPermissionDeleteFiles.ID = "CheckBoxFilePathPermissionDeleteFiles"
        ctrl.Text = "Delete files"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 25327, 180, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control101.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control101() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                                    </td>" & ControlChars.CrLf & _
                "                                                </tr>" & ControlChars.CrLf & _
                "                                            </table>" & ControlChars.CrLf & _
                "                                        ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 25507, 210, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control PanelAdvancedFilePathPermissions.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelAdvancedFilePathPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Panel = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelAdvancedFilePathPermissions = ctrl

        Me.PanelAdvancedFilePathPermissions.ApplyStyleSheetSkin(Page)

        Me.PanelAdvancedFilePathPermissions.ID = "PanelAdvancedFilePathPermissions"
        Me.PanelAdvancedFilePathPermissions.Visible = false
        Dim ctrlControl97 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control97
        Dim ctrlCheckBoxFilePathPermissionReadFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrlControl98 As Global.System.Web.UI.LiteralControl
        Dim ctrlCheckBoxFilePathPermissionWriteFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrlControl99 As Global.System.Web.UI.LiteralControl
        Dim ctrlCheckBoxFilePathPermissionRenameFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrlControl100 As Global.System.Web.UI.LiteralControl
        Dim ctrlCheckBoxFilePathPermissionDeleteFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrlControl101 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl

        parser.AddParsedSubObject(ctrlControl97)

        ctrlCheckBoxFilePathPermissionReadFiles = Me.__BuildControlCheckBoxFilePathPermissionReadFiles
        parser.AddParsedSubObject(ctrlCheckBoxFilePathPermissionReadFiles)

        ctrlControl98 = Me.__BuildControl__control98
        parser.AddParsedSubObject(ctrlControl98)

        ctrlCheckBoxFilePathPermissionWriteFiles = Me.__BuildControlCheckBoxFilePathPermissionWriteFiles
        parser.AddParsedSubObject(ctrlCheckBoxFilePathPermissionWriteFiles)

        ctrlControl99 = Me.__BuildControl__control99
        parser.AddParsedSubObject(ctrlControl99)

        ctrlCheckBoxFilePathPermissionRenameFiles = Me.__BuildControlCheckBoxFilePathPermissionRenameFiles
        parser.AddParsedSubObject(ctrlCheckBoxFilePathPermissionRenameFiles)

        ctrlControl100 = Me.__BuildControl__control100
        parser.AddParsedSubObject(ctrlControl100)

        ctrlCheckBoxFilePathPermissionDeleteFiles = Me.__BuildControlCheckBoxFilePathPermissionDeleteFiles
        parser.AddParsedSubObject(ctrlCheckBoxFilePathPermissionDeleteFiles)

        ctrlControl101 = Me.__BuildControl__control101
        parser.AddParsedSubObject(ctrlControl101)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 23869, 1867, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control102.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control102() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 25736, 38, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control PanelFilePathPermissions.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelFilePathPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Panel = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelFilePathPermissions = ctrl

        Me.PanelFilePathPermissions.ApplyStyleSheetSkin(Page)

        Me.PanelFilePathPermissions.ID = "PanelFilePathPermissions"
        Dim ctrlControl91 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control91
        Dim ctrlPanelBasicFilePathPermissions As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrlControl96 As Global.System.Web.UI.LiteralControl
        Dim ctrlPanelAdvancedFilePathPermissions As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrlControl102 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl

        parser.AddParsedSubObject(ctrlControl91)

        ctrlPanelBasicFilePathPermissions = Me.__BuildControlPanelBasicFilePathPermissions
        parser.AddParsedSubObject(ctrlPanelBasicFilePathPermissions)

        ctrlControl96 = Me.__BuildControl__control96
        parser.AddParsedSubObject(ctrlControl96)

        ctrlPanelAdvancedFilePathPermissions = Me.__BuildControlPanelAdvancedFilePathPermissions
        parser.AddParsedSubObject(ctrlPanelAdvancedFilePathPermissions)

        ctrlControl102 = Me.__BuildControl__control102
        parser.AddParsedSubObject(ctrlControl102)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 22988, 2805, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control103.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control103() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                </td>" & ControlChars.CrLf & _
                "                            </tr>" & ControlChars.CrLf & _
                "                            <tr>" & ControlChars.CrLf & _
                "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & ControlChars.CrLf & _
                "                                </td>" & ControlChars.CrLf & _
                "                            </tr>" & ControlChars.CrLf & _
                "                        </table>" & ControlChars.CrLf & _
                "                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 25793, 319, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control PanelPermissionsByFilePath.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanelPermissionsByFilePath() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Panel = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.Panel

        Me.PanelPermissionsByFilePath = ctrl

        Me.PanelPermissionsByFilePath.ApplyStyleSheetSkin(Page)

        Me.PanelPermissionsByFilePath.ID = "PanelPermissionsByFilePath"
        Me.PanelPermissionsByFilePath.Visible = false
        Dim ctrlControl83 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control83
        Dim ctrlLabelFilePath As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrlControl84 As Global.System.Web.UI.LiteralControl
        Dim ctrlTextBoxFilePath As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrlControl85 As Global.System.Web.UI.LiteralControl
        Dim ctrlDialogLinkButtonBrowseFilePath As Global.SolneZa.SDK.Web.UI.DialogLinkButton
        Dim ctrlControl87 As Global.System.Web.UI.LiteralControl
        Dim ctrlRequiredFieldValidatorFilePath As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrlControl88 As Global.System.Web.UI.LiteralControl
        Dim ctrlLabelFilePathPermissions As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrlControl89 As Global.System.Web.UI.LiteralControl
        Dim ctrlDropDownListFilePathPermissionsMode As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrlControl90 As Global.System.Web.UI.LiteralControl
        Dim ctrlPanelFilePathPermissions As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrlControl103 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl

        parser.AddParsedSubObject(ctrlControl83)

        ctrlLabelFilePath = Me.__BuildControlLabelFilePath
        parser.AddParsedSubObject(ctrlLabelFilePath)

        ctrlControl84 = Me.__BuildControl__control84
        parser.AddParsedSubObject(ctrlControl84)

        ctrlTextBoxFilePath = Me.__BuildControlTextBoxFilePath
        parser.AddParsedSubObject(ctrlTextBoxFilePath)

        ctrlControl85 = Me.__BuildControl__control85
        parser.AddParsedSubObject(ctrlControl85)

        ctrlDialogLinkButtonBrowseFilePath = Me.__BuildControlDialogLinkButtonBrowseFilePath
        parser.AddParsedSubObject(ctrlDialogLinkButtonBrowseFilePath)

        ctrlControl87 = Me.__BuildControl__control87
        parser.AddParsedSubObject(ctrlControl87)

        ctrlRequiredFieldValidatorFilePath = Me.__BuildControlRequiredFieldValidatorFilePathPath
        parser.AddParsedSubObject(ctrlRequiredFieldValidatorFilePath)

        ctrlControl88 = Me.__BuildControl__control88
        parser.AddParsedSubObject(ctrlControl88)

        ctrlLabelFilePathPermissions = Me.__BuildControlLabelFilePathPermissions
        parser.AddParsedSubObject(ctrlLabelFilePathPermissions)

        ctrlControl89 = Me.__BuildControl__control89
        parser.AddParsedSubObject(ctrlControl89)

        ctrlDropDownListFilePathPermissionsMode = Me.__BuildControlDropDownListFilePathPermissionsMode
        parser.AddParsedSubObject(ctrlDropDownListFilePathPermissionsMode)

        ctrlControl90 = Me.__BuildControl__control90
        parser.AddParsedSubObject(ctrlControl90)

        ctrlPanelFilePathPermissions = Me.__BuildControlPanelFilePathPermissions
        parser.AddParsedSubObject(ctrlPanelFilePathPermissions)

        ctrlControl103 = Me.__BuildControl__control103
        parser.AddParsedSubObject(ctrlControl103)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 20040, 6091, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control104.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control104() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 26131, 22, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control105.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control105() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & ControlChars.CrLf & _
                "                            <tr>" & ControlChars.CrLf & _
                "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & ControlChars.CrLf & _
                "                                </td>" & ControlChars.CrLf & _
                "                            </tr>" & ControlChars.CrLf & _
                "                            <tr>" & ControlChars.CrLf & _
                "                                <td class=""FieldName"">" & ControlChars.CrLf & _
                "                                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 26239, 407, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control LabelSubDirectoryPath.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSubDirectoryPath() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelSubDirectoryPath = ctrl

        ctrl.SkinID = "Label"

        Me.LabelSubDirectoryPath.ApplyStyleSheetSkin(Page)

        Me.LabelSubDirectoryPath.ID = "LabelSubDirectoryPath"
        Me.LabelSubDirectoryPath.EnableViewState = false
        ctrl.Text = "Subdirectory Path:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 26646, 185, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control106.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control106() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                </td>" & ControlChars.CrLf & _
                "                                <td class=""FieldValue"">" & ControlChars.CrLf & _
                "                                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 26831, 134, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control TextBoxSubDirectoryPath.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxSubDirectoryPath() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxSubDirectoryPath = ctrl

        ctrl.SkinID = "TextBox"

        Me.TextBoxSubDirectoryPath.ApplyStyleSheetSkin(Page)

        Me.TextBoxSubDirectoryPath.ID = "TextBoxSubDirectoryPath"
        ctrl.ToolTip = "The relative path to a subdirectory that will have the permissions specified below. S" & _
            "pecify more than one path by separating with <b>;</b> For example: $[SubDirector" & _
            "yExamples]"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 26965, 288, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control107.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control107() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;" & ControlChars.CrLf & "                                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 27253, 44, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control108.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control108() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl("[ Browse ]")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 27437, 10, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control DialogLinkButtonBrowseSubDirectory.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDialogLinkButtonBrowseSubDirectory() As Global.SolneZa.SDK.Web.UI.DialogLinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DialogLinkButton = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.DialogLinkButton

        Me.DialogLinkButtonBrowseSubDirectory = ctrl

        ctrl.SkinID = "DialogLinkButton"

        Me.DialogLinkButtonBrowseSubDirectory.ApplyStyleSheetSkin(Page)

        Me.DialogLinkButtonBrowseSubDirectory.ID = "DialogLinkButtonBrowseSubDirectory"
        ctrl.DialogName = "FileSelectDialog"
        Dim ctrlControl108 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control108
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl

        parser.AddParsedSubObject(ctrlControl108)
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 27297, 180, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control109.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control109() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                            <div class=""Validator"">")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 27477, 69, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control RequiredFieldValidatorSubDirectoryPath.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidatorSubDirectoryPath() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator

        Me.RequiredFieldValidatorSubDirectoryPath = ctrl

        Me.RequiredFieldValidatorSubDirectoryPath.ApplyStyleSheetSkin(Page)

        Me.RequiredFieldValidatorSubDirectoryPath.ID = "RequiredFieldValidatorSubDirectoryPath"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ControlToValidate = "TextBoxSubDirectoryPath"
        ctrl.ValidationGroup = "PermissionsBySubDirectoryPath"
        ctrl.ErrorMessage = "The subdirectory path is required."
        ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 27546, 279, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control110.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control110() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl("</div>" & ControlChars.CrLf & _
                "                                </td>" & ControlChars.CrLf & _
                "                            </tr>" & ControlChars.CrLf & _
                "                            <tr>" & ControlChars.CrLf & _
                "                                <td class=""FieldName"">" & ControlChars.CrLf & _
                "                                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 27825, 208, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control LabelSubDirectoryPermissions.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelSubDirectoryPermissions() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelSubDirectoryPermissions = ctrl

        ctrl.SkinID = "Label"

        Me.LabelSubDirectoryPermissions.ApplyStyleSheetSkin(Page)

        Me.LabelSubDirectoryPermissions.ID = "LabelSubDirectoryPermissions"
        Me.LabelSubDirectoryPermissions.EnableViewState = false
        ctrl.Text = "Permissions:"
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 28033, 186, false)
        Return ctrl
    End Function

    '''<summary>
    '''Control __control111.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control111() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = Nothing

        ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & _
                "                                </td>" & ControlChars.CrLf & _
                "                                <td class=""FieldValue"">" & ControlChars.CrLf & _
                "                                    ")

        Me.__PageInspector_SetTraceData(ctrl, Nothing, 28219, 134, true)
        Return ctrl
    End Function

    '''<summary>
    '''Control DropDownListSubDirectoryPathPermissionsMode.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListSubDirectoryPathPermissionsMode() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = Nothing

        ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList

        Me.DropDownListSubDirectoryPathPermissionsMode = ctrl

        ctrl.SkinID = "DropDownList"

        Me.DropDownListSubDirectoryPathPermissionsMode.ApplyStyleSheetSkin(Page)

        Me.DropDownListSubDirectoryPathPermissionsMode.ID = "DropDownListSubDirectoryPathPermissionsMode"
        ctrl.AutoPostBack = True
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.EnumType = "SolneZa.SDK.Resources.VirtualFileSystem.PermissionMode"
        ctrl.ToolTip = "Set the permissions that will be applied to all directories and files in the specified p" & _
            "ath."
        Me.__PageInspector_SetTraceData(ctrl, Nothing, 28353, 473, false)
        Return ctrl
    End Function

End Class
End Namespace
