Imports System.Web
Imports SolneZa.SDK.Objects

''' <summary>
''' The home page's widget container, built from its markup's class, with a user's widget row. The
''' container's own load reads the signed-in user's widgets, and nobody can log in here (the user's
''' table is hidden): the test docks the row's widget as that load does.
''' </summary>
Partial Public Class UserPagesTests

    <MariaDbFact>
    Public Sub WidgetContainer_DocksTheWidgetWithItsSettingsAndSavesWhatTheWidgetHandsBack()
        TestDatabase.UseApplicationDatabase("solneza_web_users_tests")
        HttpContext.Current = Nothing
        Dim db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager()
        Try
            db.ExecuteNonQuery("DELETE FROM UserWidgets WHERE UserControlId = 900")
            db.ExecuteNonQuery("DELETE FROM UserControls WHERE UserControlId = 900")
            db.ExecuteNonQuery("INSERT INTO UserControls (ModuleId, UserControlId, Name, UserControlPath, Type, TabHeader, Enabled) VALUES " &
                               "('SolneZa', 900, 'Server resources', '~/Interface/Base/UserControls/Widgets/ServerResourceMonitorWidget.ascx', 'Widgets', 'Server resources', 1)")
            db.ExecuteNonQuery("INSERT INTO UserWidgets (UserId, ModuleId, UserControlId, ViewOrder) VALUES (1, 'SolneZa', 900, 1)")
        Finally
            db.Disconnect()
        End Try
        Dim row As New UserWidget("SolneZa", 900, 1, 1)
        Dim stored = row.GetModuleSettings("SolneZa")
        stored.SetValue("CpuInterval", 7)
        row.SaveModuleSettings("SolneZa", stored)

        Dim container = Build(New ASP.interface_base_usercontrols_widgetcontainer_ascx())
        Dim widget As New ASP.interface_base_usercontrols_widgets_serverresourcemonitorwidget_ascx()
        widget.InitializeAsUserControl(_handler)
        Dim dock = CType(container.GetType().BaseType.GetMethod("AddWidget", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(container, {row, widget}), Telerik.Web.UI.RadDock)
        HttpContext.Current = PageRequest("")
        ' The request runs with the checks off, as for the signed-in owner of the widget.
        ObjectBase.GlobalSkipSecurityCheck = True
        Try
            ' The row names no zone of the page: the first one holds it.
            Assert.Same(container.FindControl("RadDockZone1"), dock.Parent)
            Assert.Equal(7, CInt(widget.Configuration.GetValue("CpuInterval", 0)))

            Field(Of SolneZa.SDK.Web.UI.NumericTextBox)(widget, "NumericTextBoxCpuInterval").Value = 9
            Raise(widget, "ButtonSave_Click", widget, EventArgs.Empty)
        Finally
            HttpContext.Current = Nothing
        End Try
        Assert.Equal(9, CInt(New UserWidget("SolneZa", 900, 1, 1).GetModuleSettings("SolneZa").GetValue("CpuInterval", 0)))
    End Sub

End Class
