Imports System.Reflection
Imports System.Web
Imports System.Web.UI

''' <summary>
''' The user's details, password, grid settings and date picker controls, built from their markup's
''' classes. Nobody can log in here (the user's table is hidden), so the user pages are checked on
''' the rules their markup and code apply before the signed-in user is needed.
''' </summary>
Partial Public Class UserPagesTests

    <Fact>
    Public Sub UserDetails_RefusesAnEmailAddressThatIsNotValid()
        HttpContext.Current = Nothing
        Dim control = Build(New ASP.interface_base_usercontrols_userdetails_ascx())
        Dim email = Field(Of SolneZa.SDK.Web.UI.TextBoxLabel)(control, "TextBoxPrimaryEmail")
        Dim validator = Field(Of WebControls.BaseValidator)(control, "RegularExpressionValidatorEmail1Valid")
        email.Text = "someone@"
        validator.Validate()
        Assert.False(validator.IsValid)
        email.Text = "someone@example.com"
        validator.Validate()
        Assert.True(validator.IsValid)
    End Sub

    <Fact>
    Public Sub ChangePassword_RefusesDifferentPasswordsAndAChangeWithoutTheSignedInUser()
        HttpContext.Current = Nothing
        Dim control = Build(New ASP.interface_base_usercontrols_changepassword_ascx())
        Field(Of WebControls.TextBox)(control, "TextBoxNewPassword").Text = "secret1"
        Field(Of WebControls.TextBox)(control, "TextBoxVerifyPassword").Text = "secret2"
        Dim compare = Field(Of WebControls.BaseValidator)(control, "CompareValidatorVerifyPassword")
        compare.Validate()
        Assert.False(compare.IsValid)

        HttpContext.Current = PageRequest("")
        Try
            Dim changed = control.GetType().BaseType.GetMethod("ChangePassword", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {"secret", "secret1"})
            Assert.False(CBool(changed))
        Finally
            HttpContext.Current = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub DateTimePicker_OffersNoPastDatesUnlessOldDatesAreAllowed()
        HttpContext.Current = Nothing
        Dim picker = Build(New ASP.interface_base_usercontrols_objectselection_datetime_ascx())
        Raise(picker, "Page_Load", picker, EventArgs.Empty)
        Assert.InRange(picker.DateTimePicker.MinDate, DateTime.Now.AddMinutes(-1), DateTime.Now.AddMinutes(1))

        Dim oldDates = Build(New ASP.interface_base_usercontrols_objectselection_datetime_ascx() With {.AllowOldDates = True})
        Raise(oldDates, "Page_Load", oldDates, EventArgs.Empty)
        Assert.Equal(DateTime.MinValue, oldDates.DateTimePicker.MinDate)
    End Sub

    <MariaDbFact>
    Public Sub GridSettingsDialog_ChecksTheGridsColumnsAndGivesTheCheckedOnesBack()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        HttpContext.Current = Nothing
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM DataSourceFields WHERE ClassName = 'Test.Grid'")
            db.ExecuteNonQuery("INSERT INTO DataSourceFields (ClassName, FieldName, HeaderText, ColumnType, IsDefault, ViewOrder) VALUES " &
                               "('Test.Grid', 'Name', 'Name', 0, 1, 1), ('Test.Grid', 'Email', 'E-mail', 0, 0, 2), ('Test.Grid', 'City', 'City', 0, 1, 3)")
        Finally
            db.Disconnect()
        End Try
        Dim dialog = Build(New ASP.interface_base_usercontrols_grid_gridsettingsdialog_ascx())

        ' Without a choice the class's default columns are checked; with one, the chosen ones.
        Raise(dialog, "FillColumns", "Test.Grid", "")
        Assert.Equal("Name,City", CStr(dialog.GetType().BaseType.GetMethod("GetSelectedColumns", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dialog, Nothing)))
        Raise(dialog, "FillColumns", "Test.Grid", "Email")
        Dim tree = Field(Of Telerik.Web.UI.RadTreeView)(dialog, "RadTreeViewDatasourceColumns")
        tree.Nodes(2).Checked = True
        Assert.Equal("Email,City", CStr(dialog.GetType().BaseType.GetMethod("GetSelectedColumns", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(dialog, Nothing)))
    End Sub

    <Fact>
    Public Sub Grid_KeepsTheColumnsTheSettingsDialogGivesBackAndShowsOnlyThose()
        HttpContext.Current = Nothing
        Dim grid = Build(New ASP.interface_base_usercontrols_grid_grid_ascx())
        grid.Grid.Columns.Add(New Telerik.Web.UI.GridBoundColumn() With {.DataField = "Name"})
        grid.Grid.Columns.Add(New Telerik.Web.UI.GridBoundColumn() With {.DataField = "Email"})
        Raise(grid, "ShowColumns", "Name,City")
        ' The dialog opens next time with these (its selected_columns).
        Assert.Equal("Name,City", Field(Of WebControls.HiddenField)(grid, "HiddenFieldSelectedColumns").Value)
        Assert.True(grid.Grid.Columns(0).Visible)
        Assert.False(grid.Grid.Columns(1).Visible)
    End Sub

End Class
