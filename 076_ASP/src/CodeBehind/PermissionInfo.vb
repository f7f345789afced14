Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/PermissionInfo.ascx (ASP.interface_base_usercontrols_permissioninfo_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class PermissionInfo
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents DropDownListModule As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderFlags As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents ButtonDeletePermission As SolneZa.SDK.Web.UI.Button
        Protected WithEvents DropDownListPermission As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderCustomFlags As SolneZa.SDK.Web.UI.PlaceHolder

    End Class
End Namespace
