Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ApiSettings.ascx (ASP.interface_base_usercontrols_apisettings_ascx): the controls its compiled class assigns, and the
    ''' page logic: the owner's API settings (billing API on or off, the role new API users get) shown and saved.
    ''' </summary>
    Public Class ApiSettings
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabApiSettings As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripApiSettings As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxEnableBillingApi As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelDefaultRole As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListRole As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewApiSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageApiSettings As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        ''' <summary>
        ''' The API settings of the signed-in owner (the administrator's outside a session); each
        ''' owner's are kept under its user id.
        ''' </summary>
        Private Shared Function GetConfig() As SolneZa.SDK.Objects.ApiConfig
            Return New SolneZa.SDK.Objects.ApiConfig(If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Session.GetCurrentUser().UserId, 1))
        End Function

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            TabToolBar1.ButtonDelete.Visible = False
            If IsPostBack Then Return

            DropDownListRole.DataSource = SolneZa.SDK.Objects.Role.GetMyRoles()
            DropDownListRole.DataBind()
            Dim config = GetConfig()
            CheckBoxEnableBillingApi.Checked = CBool(If(config.CustomFields("EnableBillingApi"), False))
            Dim roleId As String = CStr(config.CustomFields("DefaultRoleId"))
            If DropDownListRole.Items.FindByValue(roleId) IsNot Nothing Then DropDownListRole.SelectedValue = roleId
        End Sub

        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Try
                Dim config = GetConfig()
                config.CustomFields("EnableBillingApi") = CheckBoxEnableBillingApi.Checked
                config.CustomFields("DefaultRoleId") = DropDownListRole.SelectedValue
                config.Save()
                ' The dynamic tabs (the game hosting part) save their part of the API settings.
                If Not DynamicControlCallback(New SolneZa.SDK.Web.UI.DynamicControlCallbackArgs("Save", config)) Then Return
                ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub
    End Class
End Namespace
