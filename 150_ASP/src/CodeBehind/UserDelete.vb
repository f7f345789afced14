Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserDelete.ascx (ASP.interface_base_usercontrols_userdelete_ascx): the confirmation
    ''' of a user's deletion: the user and the services that go with it; the tool bar's Delete button
    ''' deletes the user.
    ''' </summary>
    Public Class UserDelete
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabUserInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripDeleteUser As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents LabelUserId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderSummary As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelServices As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderServicesHeader As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents RepeaterServices As System.Web.UI.WebControls.Repeater
        Protected WithEvents PageViewDeleteUserSummary As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageDeleteUser As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
            If TabToolBar1.ButtonSave IsNot Nothing Then TabToolBar1.ButtonSave.Visible = False
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Try
                Dim selected As User = User.GetSelectedUser()
                LabelUserIdDisplay.Text = HttpUtility.HtmlEncode(selected.UserName)
                Dim services As UserServiceInfo() = selected.GetServices()
                PlaceHolderServicesHeader.Visible = services.Length > 0
                RepeaterServices.DataSource = services
                RepeaterServices.DataBind()
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
                PanelContainer.Enabled = False
            End Try
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "delete" Then Return
            Try
                If User.GetSelectedUser().Delete() Then
                    TabToolBar1.Message.ShowMessage(SolneZa.SDK.Resources.Objects.User.Message_DeletedUser)
                    TabToolBar1.ButtonDelete.Visible = False
                Else
                    TabToolBar1.Message.ShowMessage(SolneZa.SDK.Resources.Objects.User.Message_DeleteError)
                End If
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
