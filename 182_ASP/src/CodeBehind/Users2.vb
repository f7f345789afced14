Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ObjectSelection/Users.ascx (ASP.interface_base_usercontrols_objectselection_users_ascx): a
    ''' drop-down list of the current user's users (all levels below when "Show all users" is ticked),
    ''' with admins, sub-admins and the current user as its settings say.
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

        ''' <summary>
        ''' The selected user's id (0 when none is selected).
        ''' </summary>
        Public Property SelectedValue As Integer
            Get
                Dim value As Integer
                Integer.TryParse(AdvancedDropDownList1.DropDownList.SelectedValue, value)
                Return value
            End Get
            Set(value As Integer)
                Dim item As ListItem = AdvancedDropDownList1.DropDownList.Items.FindByValue(value.ToString())
                If item IsNot Nothing Then AdvancedDropDownList1.DropDownList.SelectedValue = item.Value
            End Set
        End Property

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            CheckBoxShowAllUsers.Visible = EnableShowAll
            If Not String.IsNullOrEmpty(ToolTip) Then AdvancedDropDownList1.DropDownList.ToolTip = ToolTip
            If AutoDataBind AndAlso Not IsPostBack Then DataBind()
        End Sub

        Private Sub CheckBoxShowAllUsers_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxShowAllUsers.CheckedChanged
            Dim selected As Integer = SelectedValue
            DataBind()
            SelectedValue = selected
        End Sub

        ''' <summary>
        ''' Fills the list with the users the settings allow.
        ''' </summary>
        Public Overrides Sub DataBind()
            Dim skip As Boolean = ObjectBase.GlobalSkipSecurityCheck
            Try
                If SkipSecurityOnBind Then ObjectBase.GlobalSkipSecurityCheck = True
                Dim list = AdvancedDropDownList1.DropDownList
                list.Items.Clear()
                Dim current As User = SolneZa.SDK.Session.GetCurrentUser()
                If ShowCurrentUser AndAlso current IsNot Nothing Then list.Items.Add(New ListItem(current.UserName, current.UserId.ToString()))
                For Each listed As User In User.GetMyUsers(CheckBoxShowAllUsers.Checked)
                    If listed.UserType = UserType.Admin AndAlso Not ShowAdmins Then Continue For
                    If listed.UserType = UserType.SubAdmin AndAlso Not ShowSubAdmins Then Continue For
                    list.Items.Add(New ListItem(listed.UserName, listed.UserId.ToString()))
                Next
            Finally
                ObjectBase.GlobalSkipSecurityCheck = skip
            End Try
        End Sub

    End Class
End Namespace
