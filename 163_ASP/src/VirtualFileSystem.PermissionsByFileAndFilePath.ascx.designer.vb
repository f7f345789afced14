Option Strict On
Option Explicit On

Imports System.Web.UI

Namespace ASP
Partial Public Class interface_base_usercontrols_virtualfilesystem_ascx
    Inherits Global.Web.Base.VirtualFileSystem

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxFilePermissionWriteFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxFilePermissionWriteFiles = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxFilePermissionWriteFiles"
        control.Text = "Write files"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 18518
        traceData(3) = 174
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control77() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 18692
        traceData(3) = 175
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxFilePermissionRenameFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxFilePermissionRenameFiles = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxFilePermissionRenameFiles"
        control.Text = "Rename files"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 18867
        traceData(3) = 176
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control78() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                    <td>" & vbCrLf & "                                                        ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19043
        traceData(3) = 175
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxFilePermissionDeleteFiles() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxFilePermissionDeleteFiles = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxFilePermissionDeleteFiles"
        control.Text = "Delete files"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 19218
        traceData(3) = 176
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                                    </td>" & vbCrLf & "                                                </tr>" & vbCrLf & "                                            </table>" & vbCrLf & "                                        ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19394
        traceData(3) = 210
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelAdvancedFilePermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim result As Global.SolneZa.SDK.Web.UI.Panel
        Dim control As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelAdvancedFilePermissions = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PanelAdvancedFilePermissions"
        control.Visible = False
        Dim literalBeforeRead As LiteralControl = Me.__BuildControl__control75()
        Dim checkBoxReadFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfterRead As LiteralControl
        Dim checkBoxWriteFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfterWrite As LiteralControl
        Dim checkBoxRenameFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfterRename As LiteralControl
        Dim checkBoxDeleteFiles As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfterDelete As LiteralControl
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literalBeforeRead)
        checkBoxReadFiles = Me.__BuildControlCheckBoxFilePermissionReadFiles()
        parser.AddParsedSubObject(checkBoxReadFiles)
        literalAfterRead = Me.__BuildControl__control76()
        parser.AddParsedSubObject(literalAfterRead)
        checkBoxWriteFiles = Me.__BuildControlCheckBoxFilePermissionWriteFiles()
        parser.AddParsedSubObject(checkBoxWriteFiles)
        literalAfterWrite = Me.__BuildControl__control77()
        parser.AddParsedSubObject(literalAfterWrite)
        checkBoxRenameFiles = Me.__BuildControlCheckBoxFilePermissionRenameFiles()
        parser.AddParsedSubObject(checkBoxRenameFiles)
        literalAfterRename = Me.__BuildControl__control78()
        parser.AddParsedSubObject(literalAfterRename)
        checkBoxDeleteFiles = Me.__BuildControlCheckBoxFilePermissionDeleteFiles()
        parser.AddParsedSubObject(checkBoxDeleteFiles)
        literalAfterDelete = Me.__BuildControl__control79()
        parser.AddParsedSubObject(literalAfterDelete)
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 17776
        traceData(3) = 1847
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control80() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19623
        traceData(3) = 38
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelFilePermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim result As Global.SolneZa.SDK.Web.UI.Panel
        Dim control As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelFilePermissions = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PanelFilePermissions"
        Dim literalBeforeBasic As LiteralControl = Me.__BuildControl__control69()
        Dim panelBasic As Global.SolneZa.SDK.Web.UI.Panel
        Dim literalAfterBasic As LiteralControl
        Dim panelAdvanced As Global.SolneZa.SDK.Web.UI.Panel
        Dim literalAfterAdvanced As LiteralControl
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literalBeforeBasic)
        panelBasic = Me.__BuildControlPanelBasicFilePermissions()
        parser.AddParsedSubObject(panelBasic)
        literalAfterBasic = Me.__BuildControl__control74()
        parser.AddParsedSubObject(literalAfterBasic)
        panelAdvanced = Me.__BuildControlPanelAdvancedFilePermissions()
        parser.AddParsedSubObject(panelAdvanced)
        literalAfterAdvanced = Me.__BuildControl__control80()
        parser.AddParsedSubObject(literalAfterAdvanced)
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 16915
        traceData(3) = 2765
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control81() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 19680
        traceData(3) = 319
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelPermissionsByFile() As Global.SolneZa.SDK.Web.UI.Panel
        Dim result As Global.SolneZa.SDK.Web.UI.Panel
        Dim control As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelPermissionsByFile = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PanelPermissionsByFile"
        control.Visible = False
        Dim literalStart As LiteralControl = Me.__BuildControl__control63()
        Dim dropDownListMode As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfterMode As LiteralControl
        Dim panelPermissions As Global.SolneZa.SDK.Web.UI.Panel
        Dim literalEnd As LiteralControl
        Dim labelFileNames As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfterLabelFileNames As LiteralControl
        Dim textBoxFileNames As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalAfterTextBox As LiteralControl
        Dim validatorFileNames As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim literalAfterValidator As LiteralControl
        Dim labelPermissions As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfterLabelPermissions As LiteralControl
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literalStart)
        labelFileNames = Me.__BuildControlLabelFileNames()
        parser.AddParsedSubObject(labelFileNames)
        literalAfterLabelFileNames = Me.__BuildControl__control64()
        parser.AddParsedSubObject(literalAfterLabelFileNames)
        textBoxFileNames = Me.__BuildControlTextBoxFileNames()
        parser.AddParsedSubObject(textBoxFileNames)
        literalAfterTextBox = Me.__BuildControl__control65()
        parser.AddParsedSubObject(literalAfterTextBox)
        validatorFileNames = Me.__BuildControlRequiredFieldValidatorFileNames()
        parser.AddParsedSubObject(validatorFileNames)
        literalAfterValidator = Me.__BuildControl__control66()
        parser.AddParsedSubObject(literalAfterValidator)
        labelPermissions = Me.__BuildControlLabelFilePermissions()
        parser.AddParsedSubObject(labelPermissions)
        literalAfterLabelPermissions = Me.__BuildControl__control67()
        parser.AddParsedSubObject(literalAfterLabelPermissions)
        dropDownListMode = Me.__BuildControlDropDownListFileNamePermissionsMode()
        parser.AddParsedSubObject(dropDownListMode)
        literalAfterMode = Me.__BuildControl__control68()
        parser.AddParsedSubObject(literalAfterMode)
        panelPermissions = Me.__BuildControlPanelFilePermissions()
        parser.AddParsedSubObject(panelPermissions)
        literalEnd = Me.__BuildControl__control81()
        parser.AddParsedSubObject(literalEnd)
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 14231
        traceData(3) = 5787
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control82() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 20018
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control83() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 20122
        traceData(3) = 407
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelFilePath() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelFilePath = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelFilePath"
        control.Text = "File Path:"
        control.EnableViewState = False
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 20529
        traceData(3) = 169
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 20698
        traceData(3) = 134
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxFilePath() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim result As Global.SolneZa.SDK.Web.UI.TextBox
        Dim control As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxFilePath = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxFilePath"
        control.ToolTip = "The relative path to a file that will have the permissions specified below. Wildcards are supported. Specify more than one path by separating with <b>;</b> Use '-r' to also match files in subfolders. For example: $[FilePathExamples]"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 20832
        traceData(3) = 337
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 21169
        traceData(3) = 44
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control86() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl("[ Browse ]")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 21349
        traceData(3) = 10
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDialogLinkButtonBrowseFilePath() As Global.SolneZa.SDK.Web.UI.DialogLinkButton
        Dim result As Global.SolneZa.SDK.Web.UI.DialogLinkButton
        Dim control As New Global.SolneZa.SDK.Web.UI.DialogLinkButton()
        Me.DialogLinkButtonBrowseFilePath = control
        control.SkinID = "DialogLinkButton"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DialogLinkButtonBrowseFilePath"
        control.DialogName = "FileSelectDialog"
        Dim literalText As LiteralControl = Me.__BuildControl__control86()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(literalText)
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 21213
        traceData(3) = 176
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control87() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                            <div class=""Validator"">")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 21389
        traceData(3) = 69
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidatorFilePathPath() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim result As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim control As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorFilePathPath = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RequiredFieldValidatorFilePathPath"
        control.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        control.ControlToValidate = "TextBoxFilePath"
        control.ValidationGroup = "PermissionsByFilePath"
        control.ErrorMessage = "The file path is required."
        control.SetFocusOnError = True
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 21458
        traceData(3) = 251
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control88() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl("</div>" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 21709
        traceData(3) = 208
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelFilePathPermissions() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim control As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelFilePathPermissions = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelFilePathPermissions"
        control.EnableViewState = False
        control.Text = "Permissions:"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 21917
        traceData(3) = 182
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control89() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 22099
        traceData(3) = 134
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListFilePathPermissionsMode() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim control As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListFilePathPermissionsMode = control
        control.SkinID = "DropDownList"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListFilePathPermissionsMode"
        control.AutoPostBack = True
        control.EnumAssembly = "SolneZa.SDK"
        control.EnumType = "SolneZa.SDK.Resources.VirtualFileSystem.PermissionMode"
        control.ToolTip = "Set the permissions that will be applied to all files that match the specified path."
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 22233
        traceData(3) = 457
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control90() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 22690
        traceData(3) = 298
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control91() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23052
        traceData(3) = 42
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control92() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                            ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23163
        traceData(3) = 46
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxFilePathPermissionRead() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxFilePathPermissionRead = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxFilePathPermissionRead"
        control.Text = "Read"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 23209
        traceData(3) = 153
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                            ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23362
        traceData(3) = 46
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxFilePathPermissionWrite() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxFilePathPermissionWrite = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxFilePathPermissionWrite"
        control.Text = "Write"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 23408
        traceData(3) = 155
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control94() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                            ")
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 23563
        traceData(3) = 46
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxFilePathPermissionDelete() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim control As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxFilePathPermissionDelete = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxFilePathPermissionDelete"
        control.Text = "Delete"
        Dim owner As interface_base_usercontrols_virtualfilesystem_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 23609
        traceData(3) = 157
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function
End Class
End Namespace
