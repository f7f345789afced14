Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/VirtualFileSystem.ascx (ASP.interface_base_usercontrols_virtualfilesystem_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class VirtualFileSystem
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxFilePermissionWriteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionRenameFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionDeleteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelAdvancedFilePermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelFilePermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelFilePath As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFilePath As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents DialogLinkButtonBrowseFilePath As SolneZa.SDK.Web.UI.DialogLinkButton
        Protected WithEvents RequiredFieldValidatorFilePathPath As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFilePathPermissions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListFilePathPermissionsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxFilePathPermissionRead As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionWrite As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionDelete As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents RadTreeViewVirtualDirectories As Telerik.Web.UI.RadTreeView
        Protected WithEvents PanelLeft As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents DropDownListDefaultPermissionsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxPermissionRead As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionWrite As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionDelete As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSkipSecOnDirListDefaultBasic As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelBasicPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents CheckBoxPermissionReadFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionWriteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionRenameFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionDeleteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionListDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionCreateDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionRenameDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxPermissionDeleteDirectories As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSkipSecOnDirListDefaultAdv As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelAdvancedPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelFileNames As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFileNames As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorFileNames As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFilePermissions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListFileNamePermissionsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxFilePermissionRead As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionWrite As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePermissionDelete As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelBasicFilePermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents CheckBoxFilePermissionReadFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelBasicFilePathPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents CheckBoxFilePathPermissionReadFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionWriteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionRenameFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxFilePathPermissionDeleteFiles As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelAdvancedFilePathPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PanelFilePathPermissions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Servers1 As ASP.interface_base_usercontrols_objectselection_servers_ascx
        Protected WithEvents TRServerList As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelVirtualDirectoryName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxVirtualDirectoryName As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TRVirtualDirectoryName As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelPhysicalPath As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPhysicalPath As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents DialogLinkButtonPhysicalRoot As SolneZa.SDK.Web.UI.DialogLinkButton
        Protected WithEvents LabelDefaultPermissions As SolneZa.SDK.Web.UI.Label

    End Class
End Namespace
