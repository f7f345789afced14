Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/Users.ascx (ASP.interface_base_usercontrols_objectselection_users_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class Users2
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents AdvancedDropDownList1 As ASP.interface_base_usercontrols_objectselection_advanceddropdownlist_ascx
        Protected WithEvents CheckBoxShowAllUsers As SolneZa.SDK.Web.UI.CheckBox

        Public Property AutoDataBind As Boolean
        Public Property AutoPostBack As Boolean
        Public Property EnableShowAll As Boolean
        Public Property ShowAdmins As Boolean
        Public Property ShowCurrentUser As Boolean
        Public Property ShowSubAdmins As Boolean
        Public Property SkipSecurityOnBind As Boolean
        Public Property ToolTip As String

    End Class
End Namespace
