''' <summary>
''' Code-behind of ~/Interface/GameHosting/MailTemplateDialog.aspx (ASP.interface_gamehosting_mailtemplatedialog_aspx): the controls its compiled class assigns.
''' </summary>
Public Class MailTemplateDialog
    Inherits SolneZa.SDK.Web.UI.Page

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents HiddenFieldTemplate As SolneZa.SDK.Web.UI.HiddenField
    Protected WithEvents MailTemplate1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock


    ''' <summary>
    ''' The dialog edits the mail template that the opener's field (query string "template") holds
    ''' as XML: LoadTemplate copies it into HiddenFieldTemplate and posts it back, where it is shown;
    ''' Save writes the edited template back into the hidden field and SetTemplateAndClose hands it
    ''' to the opener.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveTemplate())
        If Not IsPostBack Then
            ClientScript.RegisterStartupScript(GetType(MailTemplateDialog), "LoadTemplate", "Sys.Application.add_load(LoadTemplate);", True)
        ElseIf ViewState("TemplateLoaded") Is Nothing Then
            ViewState("TemplateLoaded") = True
            ShowTemplate()
        End If
    End Sub

    Protected Sub ShowTemplate()
        Dim template As New SolneZa.SDK.Mail.MailTemplate()
        If Not String.IsNullOrEmpty(HiddenFieldTemplate.Value) Then
            template = CType(SolneZa.SDK.Misc.ObjectXml.XmlToObject(HiddenFieldTemplate.Value, GetType(SolneZa.SDK.Mail.MailTemplate)), SolneZa.SDK.Mail.MailTemplate)
        End If
        CObj(MailTemplate1).Template = template
    End Sub

    Protected Sub SaveTemplate()
        HiddenFieldTemplate.Value = SolneZa.SDK.Misc.ObjectXml.ObjectToXml(CObj(MailTemplate1).Template)
        ClientScript.RegisterStartupScript(GetType(MailTemplateDialog), "SetTemplateAndClose", "SetTemplateAndClose();", True)
    End Sub

End Class
