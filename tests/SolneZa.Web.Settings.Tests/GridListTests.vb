Imports System.Web.UI
Imports SolneZa.SDK.Objects

''' <summary>A list page's grid: its rows under the columns of its class's data source fields (Emulator.sql).</summary>
Public Class GridListTests

    Private Shared Function Render(ctrl As Control) As String
        Using writer As New StringWriter()
            ctrl.RenderControl(New HtmlTextWriter(writer))
            Return writer.ToString()
        End Using
    End Function

    ''' <summary>
    ''' The mail templates page lists the owner's templates under the seeded default columns (Name,
    ''' Enabled; not Custom), all on one page as the page turns paging off; a header click sorts
    ''' them by name, a second one the other way.
    ''' </summary>
    <MariaDbFact>
    Public Sub MailTemplates_ListsTheTemplatesUnderTheirFieldsColumnsUnpagedAndSortable()
        UseApplicationDatabase("solneza_web_settings_tests")
        Const moduleId As String = "7a2d8c41-1b6e-4f0a-9c3d-2e5f6a7b8c90"
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        Dim names = Enumerable.Range(1, 12).Select(Function(i) "Grid " & ((i * 5) Mod 12).ToString("00")).ToList()
        Try
            db.ExecuteNonQuery("DELETE FROM CustomMailTemplates WHERE ModuleId = '" & moduleId & "'")
            db.ExecuteNonQuery("DELETE FROM System_Modules WHERE ModuleId = '" & moduleId & "'")
            db.ExecuteNonQuery("INSERT INTO System_Modules (ModuleId, ModuleTypeId, ModuleName) VALUES ('" & moduleId & "', 1, 'Tests')")
            ObjectBase.GlobalSkipSecurityCheck = True
            For i = 0 To names.Count - 1
                Assert.True(New CustomMailTemplate() With {.ModuleId = moduleId, .TemplateId = i + 1, .UserId = 1, .TypeId = 1, .Name = names(i), .Enabled = True, .IsCustom = True,
                                                           .Template = New SolneZa.SDK.Mail.MailTemplate(names(i), "<p>x</p>", "x")}.Save())
            Next

            Dim page = UsePage()
            page.EnableEventValidation = False
            Dim list As New ASP.interface_base_usercontrols_mailtemplates_ascx()
            list.InitializeAsUserControl(page)
            Dim form As New System.Web.UI.HtmlControls.HtmlForm()
            page.Controls.Add(form)
            form.Controls.Add(list)
            RunInit(list)
            RunPhase(list, "LoadRecursive")
            RunPhase(list, "PreRenderRecursiveInternal")
            Dim html = Render(form)
            Assert.Contains(">Name</a>", html)
            Assert.Contains(">Enabled</a>", html)
            Assert.DoesNotContain(">Custom</", html)
            Assert.DoesNotContain("rgCurrentPage", html)
            Assert.All(names, Sub(n) Assert.Contains(">" & n & "</td>", html))

            Dim grid = CType(SolneZa.SDK.Web.Utility.FindControlById(list, "WebGrid"), Telerik.Web.UI.RadGrid)
            Dim order = Function()
                            Dim shown = Render(form)
                            Return names.OrderBy(Function(n) shown.IndexOf(">" & n & "<")).ToList()
                        End Function
            CType(grid, IPostBackEventHandler).RaisePostBackEvent("Sort$Name")
            Assert.Equal(names.OrderBy(Function(n) n).ToList(), order())
            CType(grid, IPostBackEventHandler).RaisePostBackEvent("Sort$Name")
            Assert.Equal(names.OrderByDescending(Function(n) n).ToList(), order())
        Finally
            EndRequest()
            db.ExecuteNonQuery("DELETE FROM CustomMailTemplates WHERE ModuleId = '" & moduleId & "'")
        End Try
    End Sub

End Class
