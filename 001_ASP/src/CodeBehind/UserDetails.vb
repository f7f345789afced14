Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserDetails.ascx (markup in 152): the user the query
    ''' string selects (a new user in NewUserMode, the signed-in user's own profile without one) with its
    ''' type, role, password, status, billing and profile, saved from the tool bar.
    ''' </summary>
    Public Class UserDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadTabStripUserDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabUserInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabProfile As Telerik.Web.UI.RadTab
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents RadMultiPageUserDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PageViewUserInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents PageViewProfile As Telerik.Web.UI.RadPageView
        Protected WithEvents TRParentUser As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelOwnerId As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelOwnerIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HyperLinkOwnerIdDisplay As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents TextBoxLabelUserName As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents RequiredFieldValidatorUserName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TRUserType As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelUserType As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents DropDownListUserType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelUserTypeDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRRole As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents DropDownListRole As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents RequiredFieldValidatorDropDownListRole As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorPassword As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents DropDownListStatus As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRBillingId As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TextBoxBillingId As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TRBillingStatus As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents DropDownListBillingStatus As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRApiKey As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents TextBoxApiKey As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LinkButtonGenerate As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LinkButtonClear As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents TRDemoMode As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxDemoMode As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelLastLogin As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelLastLoginDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents TextBoxFirstName As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxLastName As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxAddress1 As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxAddress2 As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxAddress3 As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxCity As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxState As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents DropDownListCountry As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TextBoxZipCode As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxHomePhone As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxMobilePhone As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents TextBoxPrimaryEmail As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents RegularExpressionValidatorEmail1Valid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents TextBoxSecondaryEmail As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents RegularExpressionValidatorEmail2Valid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents DropDownListTimeZone As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRLastLoginProfile As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLastLoginProfileDisplay As SolneZa.SDK.Web.UI.Label

        Public Property DisplayToolBar As Boolean = True
        Public Property NewUserMode As Boolean

        Private _selectedUser As User

        ''' <summary>
        ''' A new user in NewUserMode, else the user the query string selects, else the signed-in user.
        ''' </summary>
        Public Property SelectedUser As User
            Get
                If _selectedUser Is Nothing Then
                    If NewUserMode Then
                        _selectedUser = New User()
                    Else
                        _selectedUser = User.GetSelectedUser()
                        If _selectedUser Is Nothing Then _selectedUser = User.GetCurrentUser()
                    End If
                End If
                Return _selectedUser
            End Get
            Set(value As User)
                _selectedUser = value
            End Set
        End Property

        Private ReadOnly Property IsOwnProfile As Boolean
            Get
                Dim current As User = User.GetCurrentUser()
                Return current IsNot Nothing AndAlso SelectedUser.RowStatus <> RowStatus.New AndAlso current.UserId = SelectedUser.UserId
            End Get
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            ' The markup leaves these messages to the SDK's texts.
            RequiredFieldValidatorUserName.ErrorMessage = SolneZa.SDK.Resources.Objects.User.Message_UserNameRequired
            RequiredFieldValidatorPassword.ErrorMessage = SolneZa.SDK.Resources.Objects.User.Message_PasswordRequired
            TabToolBar1.Visible = DisplayToolBar
            ' A user is deleted on its own page (UserDelete).
            If TabToolBar1.ButtonDelete IsNot Nothing Then TabToolBar1.ButtonDelete.Visible = False
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Try
                LoadUser(SelectedUser)
            Catch ex As Exception
                ShowMessage(ex.Message, ex)
                PanelContainer.Enabled = False
            End Try
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Page.Validate("User")
            If Page.IsValid Then SaveUser()
        End Sub

        Private Sub DropDownListUserType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListUserType.SelectedIndexChanged
            FillRoles()
        End Sub

        Private Shared Sub FillEnum(list As System.Web.UI.WebControls.ListControl, type As Type)
            list.Items.Clear()
            For Each value As [Enum] In [Enum].GetValues(type)
                list.Items.Add(New System.Web.UI.WebControls.ListItem(value.ToString(), CStr(Convert.ToInt32(value))))
            Next
        End Sub

        ''' <summary>
        ''' The roles of the chosen type that the signed-in user owns; an administrator takes none.
        ''' </summary>
        Protected Sub FillRoles()
            Dim type As UserType = CType(CInt(DropDownListUserType.SelectedValue), UserType)
            TRRole.Visible = type <> UserType.Admin
            DropDownListRole.Items.Clear()
            If Not TRRole.Visible Then Return
            For Each role As Role In If(type = UserType.SubAdmin, Role.GetMySubAdminRoles(), Role.GetMyUserRoles())
                DropDownListRole.Items.Add(New System.Web.UI.WebControls.ListItem(role.Name, CStr(role.RoleId)))
            Next
        End Sub

        ''' <summary>
        ''' Shows the user's values; a new user gets the type and role lists, an existing one its type,
        ''' owner and last login; the own profile hides the user information tab.
        ''' </summary>
        Protected Sub LoadUser(selected As User)
            Dim isNew As Boolean = selected.RowStatus = RowStatus.New
            FillEnum(DropDownListStatus, GetType(UserStatus))
            FillEnum(DropDownListBillingStatus, GetType(BillingStatus))
            DropDownListTimeZone.DataSource = SolneZa.SDK.Misc.Dates.GetTimeZones()
            DropDownListTimeZone.AppendDataBoundItems = True
            DropDownListTimeZone.DataBind()

            TRParentUser.Visible = Not isNew
            TextBoxLabelUserName.ReadOnly = Not isNew
            DropDownListUserType.Visible = isNew
            LabelUserTypeDisplay.Visible = Not isNew
            RequiredFieldValidatorPassword.Enabled = isNew
            If isNew Then
                Dim current As User = User.GetCurrentUser()
                FillEnum(DropDownListUserType, GetType(UserType))
                If current Is Nothing OrElse current.UserType <> UserType.Admin Then DropDownListUserType.Items.Remove(DropDownListUserType.Items.FindByValue(CStr(CInt(UserType.Admin))))
                DropDownListUserType.SelectedValue = CStr(CInt(UserType.User))
                FillRoles()
                DropDownListStatus.SelectedValue = CStr(CInt(UserStatus.Active))
                DropDownListBillingStatus.SelectedValue = CStr(CInt(BillingStatus.Active))
            Else
                LabelOwnerIdDisplay.Text = HttpUtility.HtmlEncode(selected.OwnerIdFriendlyName)
                LabelOwnerIdDisplay.Visible = True
                TextBoxLabelUserName.Text = selected.UserName
                LabelUserTypeDisplay.Text = selected.UserType.ToString()
                If IsOwnProfile Then
                    TRRole.Visible = False
                Else
                    FillEnum(DropDownListUserType, GetType(UserType))
                    DropDownListUserType.SelectedValue = CStr(CInt(selected.UserType))
                    FillRoles()
                    If TRRole.Visible Then DropDownListRole.SelectedValue = CStr(selected.RoleId)
                End If
                DropDownListStatus.SelectedValue = CStr(CInt(selected.Status))
                TextBoxBillingId.Text = selected.BillingId
                DropDownListBillingStatus.SelectedValue = CStr(CInt(selected.BillingStatus))
                CheckBoxDemoMode.Checked = selected.DemoMode
                If selected.LastLogin > DateTime.MinValue Then
                    LabelLastLoginDisplay.Text = selected.LastLogin.ToString()
                    LabelLastLoginDisplay.Visible = True
                    LabelLastLoginProfileDisplay.Text = LabelLastLoginDisplay.Text
                End If
                RecordInformation1.LoadRecord(selected)
            End If

            TextBoxFirstName.Text = selected.FirstName
            TextBoxLastName.Text = selected.LastName
            TextBoxAddress1.Text = selected.Address1
            TextBoxAddress2.Text = selected.Address2
            TextBoxAddress3.Text = selected.Address3
            TextBoxCity.Text = selected.City
            TextBoxState.Text = selected.State
            ' The country list's table is read by hidden SQL: the user's own country is the only item.
            If Not String.IsNullOrEmpty(selected.Country) Then DropDownListCountry.SelectedValue = selected.Country
            TextBoxZipCode.Text = selected.Zip
            TextBoxHomePhone.Text = selected.HomePhone
            TextBoxMobilePhone.Text = selected.MobilePhone
            TextBoxPrimaryEmail.Text = selected.Email1
            TextBoxSecondaryEmail.Text = selected.Email2
            If Not isNew Then DropDownListTimeZone.SelectedValue = selected.TimeZoneId

            If IsOwnProfile Then
                TabUserInfo.Visible = False
                TRLastLoginProfile.Visible = True
            Else
                TabUserInfo.Selected = True
                RadTabStripUserDetails.SelectedIndex = 0
                RadMultiPageUserDetails.SelectedIndex = 0
            End If
        End Sub

        ''' <summary>
        ''' Saves the shown values into the user (a new one gets its key, name, type's role and owner
        ''' first); an empty password leaves an existing user's password as it is.
        ''' </summary>
        Public Function SaveUser() As Boolean
            Try
                Dim selected As User = SelectedUser
                Dim isNew As Boolean = selected.RowStatus = RowStatus.New
                If isNew Then
                    selected.GenerateKey()
                    selected.UserName = TextBoxLabelUserName.Text.Trim()
                    If CInt(DropDownListUserType.SelectedValue) = UserType.Admin Then
                        selected.OwnerId = SecurityManager.SystemUserId
                        selected.RoleId = 1
                    Else
                        selected.OwnerId = SecurityManager.GetCurrentUserObjectOwner()
                        selected.RoleId = CInt(DropDownListRole.SelectedValue)
                    End If
                ElseIf TRRole.Visible AndAlso Not IsOwnProfile AndAlso CInt(DropDownListRole.SelectedValue) <> selected.RoleId Then
                    selected.RoleId = CInt(DropDownListRole.SelectedValue)
                End If
                If TextBoxPassword.Text.Length > 0 Then selected.Password = TextBoxPassword.Text
                If Not IsOwnProfile Then
                    selected.Status = CType(CInt(DropDownListStatus.SelectedValue), UserStatus)
                    selected.BillingId = TextBoxBillingId.Text.Trim()
                    selected.BillingStatus = CType(CInt(DropDownListBillingStatus.SelectedValue), BillingStatus)
                    selected.DemoMode = CheckBoxDemoMode.Checked
                End If
                selected.FirstName = TextBoxFirstName.Text.Trim()
                selected.LastName = TextBoxLastName.Text.Trim()
                selected.Address1 = TextBoxAddress1.Text.Trim()
                selected.Address2 = TextBoxAddress2.Text.Trim()
                selected.Address3 = TextBoxAddress3.Text.Trim()
                selected.City = TextBoxCity.Text.Trim()
                selected.State = TextBoxState.Text.Trim()
                selected.Country = If(DropDownListCountry.SelectedValue, String.Empty)
                selected.Zip = TextBoxZipCode.Text.Trim()
                selected.HomePhone = TextBoxHomePhone.Text.Trim()
                selected.MobilePhone = TextBoxMobilePhone.Text.Trim()
                selected.Email1 = TextBoxPrimaryEmail.Text.Trim()
                selected.Email2 = TextBoxSecondaryEmail.Text.Trim()
                If Not String.IsNullOrEmpty(DropDownListTimeZone.SelectedValue) Then selected.TimeZoneId = DropDownListTimeZone.SelectedValue
                If Not isNew Then RecordInformation1.SaveRecord(selected)
                If Not selected.Save() Then
                    ShowMessage(SolneZa.SDK.Resources.Objects.User.Message_SaveError, Nothing)
                    Return False
                End If
                ' The dynamic tabs (e.g. a sub-user's service permissions) save their part of the user.
                If Not DynamicControlCallback(New SolneZa.SDK.Web.UI.DynamicControlCallbackArgs("Save", selected)) Then Return False
                ShowMessage(If(IsOwnProfile, SolneZa.SDK.Resources.Objects.User.Message_SavedSelf, SolneZa.SDK.Resources.Objects.User.Message_Saved), Nothing)
                Return True
            Catch ex As Exception
                ShowMessage(ex.Message, ex)
                Return False
            End Try
        End Function

        Private Sub ShowMessage(text As String, ex As Exception)
            If TabToolBar1 Is Nothing OrElse TabToolBar1.Message Is Nothing Then Return
            If ex Is Nothing Then
                TabToolBar1.Message.ShowMessage(text)
            Else
                TabToolBar1.Message.ShowErrorMessage(text, ex)
            End If
        End Sub

    End Class
End Namespace
