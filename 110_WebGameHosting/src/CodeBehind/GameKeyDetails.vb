''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameKeyDetails.ascx (ASP.interface_gamehosting_usercontrols_gamekeydetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameKeyDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabKeyInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripKeyDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelKey As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxKey As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorKey As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Servers1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelIpAddress As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListServerIps As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents CheckBoxHide As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReusable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxAssigned As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents RecordInformation1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelInfoContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewKeyInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageKeyDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveKey() Else If command = "delete" Then DeleteKey())
        If Not IsPostBack Then ShowKey()
    End Sub

    ''' <summary>Fills the form from the key that the query string names (cgid, keyid).</summary>
    Private Sub ShowKey()
        Dim key As SolneZa.GameHosting.SDK.Objects.GameKey = SolneZa.GameHosting.SDK.Objects.GameKey.GetSelectedKey()
        If key Is Nothing Then Return
        TextBoxKey.Text = key.Key
        If DropDownListServerIps.Items.FindByValue(key.IpAddress) Is Nothing Then DropDownListServerIps.Items.Add(key.IpAddress)
        DropDownListServerIps.SelectedValue = key.IpAddress
        CheckBoxHide.Checked = key.Hide
        CheckBoxReusable.Checked = key.Reusable
        CheckBoxAssigned.Checked = key.Assigned
    End Sub

    ''' <summary>Saves the form as the selected key, or as a new key of the game that cgid names.</summary>
    Protected Function SaveKey() As SolneZa.GameHosting.SDK.Objects.GameKey
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim key As SolneZa.GameHosting.SDK.Objects.GameKey = SolneZa.GameHosting.SDK.Objects.GameKey.GetSelectedKey()
            If key Is Nothing Then
                key = New SolneZa.GameHosting.SDK.Objects.GameKey()
                key.GameId = CInt(If(Request.QueryString("cgid"), CStr(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)))
                key.GenerateKey()
            End If
            key.Key = TextBoxKey.Text
            key.IpAddress = DropDownListServerIps.SelectedValue
            key.Hide = CheckBoxHide.Checked
            key.Reusable = CheckBoxReusable.Checked
            key.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameKey.Message_Saved)
            Return key
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteKey()
        Try
            SolneZa.GameHosting.SDK.Objects.GameKey.GetSelectedKey().Delete()
            Response.Redirect("~/Interface/GameHosting/GameKeys.aspx?cgid=" & Request.QueryString("cgid"), False)
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
