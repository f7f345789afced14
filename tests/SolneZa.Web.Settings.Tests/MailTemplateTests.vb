Imports SolneZa.SDK.Objects

''' <summary>A mail template edited on its page, then used for a mail to each of two recipients.</summary>
Public Class MailTemplateTests

    Private Class MailTemplateDetailsControl
        Inherits ASP.interface_base_usercontrols_mailtemplatedetails_ascx

        Public Sub Open()
            InitializeAsUserControl(CType(System.Web.HttpContext.Current.Handler, System.Web.UI.Page))
            RunInit(Me)
            OnLoad(EventArgs.Empty)
        End Sub

        Public Function Field(id As String) As System.Web.UI.WebControls.TextBox
            Return CType(SolneZa.SDK.Web.Utility.FindControlById(Me, id), System.Web.UI.WebControls.TextBox)
        End Function

        Public Sub Save()
            TabToolBar1.ToolBar.RaisePostBackEvent("0")
        End Sub
    End Class

    ''' <summary>
    ''' The template is used as the program uses one: filled with the company's details and sent,
    ''' one mail a recipient. (A mass mail to users picks them through the User object, whose SQL
    ''' names are hidden, so the two recipients are given by address here.)
    ''' </summary>
    <MariaDbFact>
    Public Sub MailTemplate_EditedAndUsedForTwoRecipients()
        UseApplicationDatabase("solneza_web_settings_tests")
        Const moduleId As String = "6f1c7c52-0b7e-4a53-9b1e-3d2c4b5a6978"
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM CustomMailTemplates WHERE ModuleId = '" & moduleId & "'")
            db.ExecuteNonQuery("DELETE FROM System_Modules WHERE ModuleId = '" & moduleId & "'")
            db.ExecuteNonQuery("INSERT INTO System_Modules (ModuleId, ModuleTypeId, ModuleName) VALUES ('" & moduleId & "', 1, 'Tests')")
            ObjectBase.GlobalSkipSecurityCheck = True
            Dim base As New CustomMailTemplate() With {.ModuleId = moduleId, .TemplateId = 1, .UserId = 1, .TypeId = 1, .Name = "Welcome", .Enabled = True,
                                                       .Template = New SolneZa.SDK.Mail.MailTemplate("Welcome", "<p>Hello</p>", "Hello")}
            Assert.True(base.Save())
            Dim company As New SolneZa.SDK.Mail.CompanyInfo(1) With {.CompanyName = "Example Hosting"}
            company.Save()

            UsePage(query:="ModuleId=" & moduleId & "&TemplateId=1")
            Dim page As New MailTemplateDetailsControl()
            page.Open()
            Assert.Equal("Welcome", page.Field("TextBoxSubject").Text)
            page.Field("TextBoxSubject").Text = "Welcome to $[CompanyInfo.CompanyName]"
            page.Field("TextBoxTextBody").Text = "Your server is ready."
            page.Save()
            EndRequest()

            ObjectBase.GlobalSkipSecurityCheck = True
            Dim stored = New CustomMailTemplate(moduleId, 1, 1).Template
            Assert.Equal("Your server is ready.", stored.TextBody)
            Dim sink As New MailSettingsTests.SmtpSink(sessions:=2)
            Dim config As New SolneZa.SDK.Mail.MailConfig(1) With {.MailServer = "127.0.0.1", .MailServerPort = sink.Port, .AuthenticateUser = "panel", .DefaultFromEmail = "panel@company.example"}
            For Each recipient In {"first@users.example", "second@users.example"}
                Dim mail = New SolneZa.SDK.Scripting.ScriptUtility(New ObjectList()).ProcessDynamicMailTemplate(New SolneZa.SDK.Mail.CompanyInfo(1), stored, False)
                mail.AddTo(recipient)
                mail.Send(config)
            Next
            sink.Wait()
            Assert.Equal(2, sink.Mails.Count)
            Assert.Contains("<first@users.example>", sink.Mails(0))
            Assert.Contains("<second@users.example>", sink.Mails(1))
            Assert.All(sink.Mails, Sub(m) Assert.Contains("Subject: Welcome to Example Hosting", m))
        Finally
            EndRequest()
            db.ExecuteNonQuery("DELETE FROM CustomMailTemplates WHERE ModuleId = '" & moduleId & "'")
        End Try
    End Sub

End Class
