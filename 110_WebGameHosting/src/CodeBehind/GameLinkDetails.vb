''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameLinkDetails.ascx (ASP.interface_gamehosting_usercontrols_gamelinkdetails_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameLinkDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorTextBox As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RequiredFieldValidatorDescription As SolneZa.SDK.Web.UI.RequiredFieldValidator
    Protected WithEvents LabelTemplateVariables As SolneZa.SDK.Web.UI.Label
    Protected WithEvents Variables1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HyperLinkInsertTemplate As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents LabelUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelStyle As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxStyle As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelImageUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxImageUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents RegularExpressionValidatorIconUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
    Protected WithEvents LabelViewOrder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents NumericTextBoxViewOrder As SolneZa.SDK.Web.UI.NumericTextBox
    Protected WithEvents CheckBoxNewWindow As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxIframe As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTeamSpeak3Reminder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents IframeReminder As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelGeneralContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveLink() Else If command = "delete" Then DeleteLink())
        If Not IsPostBack Then ShowLink()
    End Sub

    ''' <summary>Fills the form from the link that the query string names (cgid, linkid).</summary>
    Private Sub ShowLink()
        Dim link As SolneZa.GameHosting.SDK.Objects.GameLink = SolneZa.GameHosting.SDK.Objects.GameLink.GetSelectedLink()
        If link Is Nothing Then Return
        TextBoxName.Text = link.Name
        TextBoxDescription.Text = link.Description
        TextBoxUrl.Text = link.Url
        TextBoxStyle.Text = link.Style
        TextBoxImageUrl.Text = link.ImageUrl
        NumericTextBoxViewOrder.Value = link.ViewOrder
        CheckBoxNewWindow.Checked = link.NewPage
        CheckBoxIframe.Checked = link.OpenInsidePanel
    End Sub

    ''' <summary>Saves the form as the selected link, or as a new link of the game that cgid names (of the mod modid names).</summary>
    Protected Function SaveLink() As SolneZa.GameHosting.SDK.Objects.GameLink
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Page.Validate()
            If Not Page.IsValid Then Return Nothing
            Dim link As SolneZa.GameHosting.SDK.Objects.GameLink = SolneZa.GameHosting.SDK.Objects.GameLink.GetSelectedLink()
            If link Is Nothing Then
                link = New SolneZa.GameHosting.SDK.Objects.GameLink()
                link.GameId = CInt(If(Request.QueryString("cgid"), CStr(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)))
                link.ModId = CInt(Val(Request.QueryString("modid")))
                link.GenerateKey()
            End If
            link.Name = TextBoxName.Text
            link.Description = TextBoxDescription.Text
            link.Url = TextBoxUrl.Text
            link.Style = TextBoxStyle.Text
            link.ImageUrl = TextBoxImageUrl.Text
            link.ViewOrder = NumericTextBoxViewOrder.IntegerValue
            link.NewPage = CheckBoxNewWindow.Checked
            link.OpenInsidePanel = CheckBoxIframe.Checked
            link.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameLink.Message_Saved)
            Return link
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
            Return Nothing
        End Try
    End Function

    Protected Sub DeleteLink()
        Try
            SolneZa.GameHosting.SDK.Objects.GameLink.GetSelectedLink().Delete()
            Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" & Request.QueryString("cgid"), False)
        Catch ex As Exception
            ToolBarCommand.GetMessage(TabToolBar1).ShowErrorMessage(ex)
        End Try
    End Sub

End Class
