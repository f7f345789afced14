Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MailTemplates.ascx (ASP.interface_base_usercontrols_mailtemplates_ascx): the controls its compiled class assigns, and the
    ''' page logic: the owner's mail templates listed; a new custom mail template made from the base
    ''' template chosen.
    ''' </summary>
    Public Class MailTemplates1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents GridMailTemplates As ASP.interface_base_usercontrols_grid_grid_ascx
        Protected WithEvents LabelBaseTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListBaseTemplates As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LinkButtonNew As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents HyperLinkCancel As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents PanelNewMailTemplate As SolneZa.SDK.Web.UI.Panel


        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            GridMailTemplates.Grid.DataSource = SolneZa.SDK.Objects.CustomMailTemplate.GetCustomMailTemplates(If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(SolneZa.SDK.Session.GetCurrentUser().UserId), 1))
            If IsPostBack Then Return
            DropDownListBaseTemplates.DataSource = SolneZa.SDK.Objects.CustomMailTemplate.GetDefaultMailTemplates()
            DropDownListBaseTemplates.DataBind()
        End Sub

        ''' <summary>
        ''' Copies the chosen base template into a new custom template of the owner, under the next
        ''' template id of its module.
        ''' </summary>
        Protected Sub LinkButtonNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonNew.Click
            Try
                Dim baseTemplate = SolneZa.SDK.Objects.CustomMailTemplate.GetDefaultMailTemplates().Cast(Of SolneZa.SDK.Objects.CustomMailTemplate)().First(Function(t) t.UniqueKeyValue = DropDownListBaseTemplates.SelectedValue)
                Dim ownerId As Integer = If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(SolneZa.SDK.Session.GetCurrentUser().UserId), 1)
                Dim lastId As Integer = SolneZa.SDK.Objects.CustomMailTemplate.GetCustomMailTemplates(ownerId, baseTemplate.ModuleId, -1).Cast(Of SolneZa.SDK.Objects.CustomMailTemplate)().Max(Function(t) t.TemplateId)
                Dim template As New SolneZa.SDK.Objects.CustomMailTemplate() With {
                    .ModuleId = baseTemplate.ModuleId, .TemplateId = lastId + 1, .UserId = ownerId,
                    .TypeId = baseTemplate.TypeId, .BaseTemplateId = baseTemplate.TemplateId, .Name = baseTemplate.Name, .IsCustom = True, .Enabled = True,
                    .DefaultVariableSources = baseTemplate.DefaultVariableSources, .Template = baseTemplate.Template}
                template.Save()
                If Message IsNot Nothing Then Message.ShowMessage(GetLocalResourceMessage("Message_Created"))
            Catch ex As Exception
                If Message IsNot Nothing Then Message.ShowErrorMessage(ex)
            End Try
        End Sub
    End Class
End Namespace
