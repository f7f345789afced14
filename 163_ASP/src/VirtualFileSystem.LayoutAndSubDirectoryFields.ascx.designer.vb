Option Strict On
Option Explicit On


Namespace Web.Base
Partial Class VirtualFileSystem
    
    '''<summary>
    '''RadScriptBlock1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadScriptBlock1 As Global.Telerik.Web.UI.RadScriptBlock
    
    '''<summary>
    '''RadSplitter1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadSplitter1 As Global.Telerik.Web.UI.RadSplitter
    
    '''<summary>
    '''RadPaneLeft control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadPaneLeft As Global.Telerik.Web.UI.RadPane
    
    '''<summary>
    '''RadSplitBar1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadSplitBar1 As Global.Telerik.Web.UI.RadSplitBar
    
    '''<summary>
    '''RadPaneRight control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadPaneRight As Global.Telerik.Web.UI.RadPane
    
    '''<summary>
    '''PanelSubDirectoryPermissions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelSubDirectoryPermissions As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''PanelBasicSubDirectoryPermissions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelBasicSubDirectoryPermissions As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionBasic control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionBasic As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSkipSecOnDirList control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSkipSecOnDirList As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''PanelAdvancedSubDirectoryPathPermissions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelAdvancedSubDirectoryPathPermissions As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionWriteFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionWriteFiles As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionRenameFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionRenameFiles As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionDeleteFiles control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionDeleteFiles As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionListDirectories control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionListDirectories As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionCreateDirectories control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionCreateDirectories As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionRenameDirectories control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionRenameDirectories As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSubDirectoryPathPermissionDeleteDirectories control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSubDirectoryPathPermissionDeleteDirectories As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''CheckBoxSkipSecOnDirListAdv control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxSkipSecOnDirListAdv As Global.SolneZa.SDK.Web.UI.CheckBox
    
    '''<summary>
    '''PanelPermissionsBySubDirectory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelPermissionsBySubDirectory As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''LabelSubDirectoryPath control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelSubDirectoryPath As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''TextBoxSubDirectoryPath control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxSubDirectoryPath As Global.SolneZa.SDK.Web.UI.TextBox
    
    '''<summary>
    '''DialogLinkButtonBrowseSubDirectory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DialogLinkButtonBrowseSubDirectory As Global.SolneZa.SDK.Web.UI.DialogLinkButton
    
    '''<summary>
    '''RequiredFieldValidatorSubDirectoryPath control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorSubDirectoryPath As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
    
    '''<summary>
    '''LabelSubDirectoryPermissions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelSubDirectoryPermissions As Global.SolneZa.SDK.Web.UI.Label
    
    '''<summary>
    '''DropDownListSubDirectoryPathPermissionsMode control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListSubDirectoryPathPermissionsMode As Global.SolneZa.SDK.Web.UI.DropDownList
    
    '''<summary>
    '''PanelAllPermissions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelAllPermissions As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''PanelPermissionsByDefault control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelPermissionsByDefault As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''PanelPermissionsByFile control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelPermissionsByFile As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''PanelPermissionsByFilePath control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelPermissionsByFilePath As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''PanelRight control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelRight As Global.SolneZa.SDK.Web.UI.Panel
    
    '''<summary>
    '''TabToolBar1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TabToolBar1 As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
    
End Class
End Namespace
