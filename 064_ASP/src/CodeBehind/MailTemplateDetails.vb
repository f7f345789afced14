Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MailTemplateDetails.ascx (ASP.interface_base_usercontrols_mailtemplatedetails_ascx): the controls its compiled class assigns, and the
    ''' page logic: the mail template the ModuleId and TemplateId query name shown, saved for the owner and deleted (custom ones).
    ''' </summary>
    Public Class MailTemplateDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents RadSpell1 As Telerik.Web.UI.RadSpell
        Protected WithEvents TabTemplate As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripMailTemplate As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelTemplateName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTemplateName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorTemplateName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxForceViewNotification As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents MailTemplate As ASP.interface_base_usercontrols_mailtemplate_ascx
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewTemplate As Telerik.Web.UI.RadPageView
        Protected WithEvents PageViewTemplate2 As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageTemplate As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            Dim selected = SolneZa.SDK.Objects.CustomMailTemplate.GetSelectedCustomMailTemplate()
            If selected Is Nothing Then Return
            TabToolBar1.ButtonDelete.Visible = selected.IsCustom
            If IsPostBack Then Return

            TextBoxTemplateName.Text = selected.Name
            CheckBoxEnabled.Checked = selected.Enabled
            Dim template = selected.Template
            CheckBoxForceViewNotification.Checked = template.ForceViewNotification
            MailTemplate.TemplateTitle = selected.Name
            MailTemplate.Template = template
        End Sub

        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            Dim selected = SolneZa.SDK.Objects.CustomMailTemplate.GetSelectedCustomMailTemplate()
            Try
                Select Case e.Item.Value
                    Case "save"
                        Page.Validate()
                        If Not Page.IsValid Then Return
                        selected.Name = TextBoxTemplateName.Text
                        selected.Enabled = CheckBoxEnabled.Checked
                        Dim template = MailTemplate.Template
                        template.ForceViewNotification = CheckBoxForceViewNotification.Checked
                        selected.Template = template
                        selected.Save()
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
                    Case "delete"
                        selected.Delete()
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Deleted"))
                End Select
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub
    End Class
End Namespace
