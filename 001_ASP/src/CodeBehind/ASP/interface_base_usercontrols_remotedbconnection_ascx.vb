Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/RemoteDbConnection.ascx (absent from the
    ''' source), built from its markup (087): the tab strip and tool bar, the switch and the
    ''' connection's server, user, password, database and parameters, and the script that lets the
    ''' validators pass while the switch is off.
    ''' </summary>
    Public Class interface_base_usercontrols_remotedbconnection_ascx
        Inherits Global.Web.Base.RemoteDbConnection1

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/RemoteDbConnection.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim radAjaxManager1 As New Global.Telerik.Web.UI.RadAjaxManagerProxy() With {.ID = "RadAjaxManager1"}
            Dim panelContainer As New Global.SolneZa.SDK.Web.UI.Panel() With {.IsHeaderContainer = True, .ID = "PanelContainer", .SkinID = "Panel"}
            Dim radTabStripRemoteDbConnection As New Global.Telerik.Web.UI.RadTabStrip() With {.ID = "RadTabStripRemoteDbConnection", .MultiPageID = "RadMultiPageRemoteDbConnection", .SkinID = "RadTabStrip", .SelectedIndex = 0}
            Dim tabRemoteDbInfo As New Global.Telerik.Web.UI.RadTab() With {.PageViewID = "PageViewRemoteDbConnection", .Text = "General Settings", .ID = "TabRemoteDbInfo", .Visible = False}
            radTabStripRemoteDbConnection.Tabs.Add(tabRemoteDbInfo)
            TabToolBar1 = New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1.InitializeAsUserControl(Me.Page)
            TabToolBar1.ID = "TabToolBar1"
            Dim radMultiPageRemoteDbConnection As New Global.Telerik.Web.UI.RadMultiPage() With {.ID = "RadMultiPageRemoteDbConnection", .SkinID = "RadMultiPage", .SelectedIndex = 0}
            Dim pageViewRemoteDbConnection As New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewRemoteDbConnection", .SkinID = "RadPageView", .Selected = True}
            CheckBoxEnable = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnable", .SkinID = "CheckBox", .Checked = True, .ToolTip = "Enable or disable remote database connections.", .Text = "Enabled"}
            Dim labelServer As New Global.SolneZa.SDK.Web.UI.Label() With {.EnableViewState = False, .ID = "LabelServer", .SkinID = "Label", .Text = "Server:"}
            TextBoxServer = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxServer", .SkinID = "TextBox"}
            Dim customValidatorServer As New Global.SolneZa.SDK.Web.UI.CustomValidator() With {.SetFocusOnError = True, .ID = "CustomValidatorServer", .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxServer", .ValidationGroup = "DBConnection", .ErrorMessage = "The database server is required.", .ClientValidationFunction = "ValidateDbConnectionValue", .ValidateEmptyText = True}
            Dim labelUser As New Global.SolneZa.SDK.Web.UI.Label() With {.EnableViewState = False, .ID = "LabelUser", .SkinID = "Label", .Text = "User:"}
            TextBoxUser = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxUser", .SkinID = "TextBox"}
            Dim customValidatorUser As New Global.SolneZa.SDK.Web.UI.CustomValidator() With {.SetFocusOnError = True, .ID = "CustomValidatorUser", .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxUser", .ValidationGroup = "DBConnection", .ErrorMessage = "The database user is required.", .ClientValidationFunction = "ValidateDbConnectionValue", .ValidateEmptyText = True}
            Dim labelPassword As New Global.SolneZa.SDK.Web.UI.Label() With {.EnableViewState = False, .ID = "LabelPassword", .SkinID = "Label", .Text = "Password:"}
            TextBoxPassword = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxPassword", .SkinID = "TextBox", .TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password}
            Dim customValidatorPassword As New Global.SolneZa.SDK.Web.UI.CustomValidator() With {.SetFocusOnError = True, .ID = "CustomValidatorPassword", .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxPassword", .ValidationGroup = "DBConnection", .ErrorMessage = "The database password is required.", .ClientValidationFunction = "ValidateDbConnectionValue", .ValidateEmptyText = True}
            Dim labelDatabase As New Global.SolneZa.SDK.Web.UI.Label() With {.EnableViewState = False, .ID = "LabelDatabase", .SkinID = "Label", .Text = "Database:"}
            TextBoxDatabase = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxDatabase", .SkinID = "TextBox"}
            Dim customValidatorDatabase As New Global.SolneZa.SDK.Web.UI.CustomValidator() With {.SetFocusOnError = True, .ID = "CustomValidatorDatabase", .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxDatabase", .ValidationGroup = "DBConnection", .ErrorMessage = "The database is required.", .ClientValidationFunction = "ValidateDbConnectionValue", .ValidateEmptyText = True}
            Dim labelAdditionalParamenters As New Global.SolneZa.SDK.Web.UI.Label() With {.EnableViewState = False, .ID = "LabelAdditionalParamenters", .SkinID = "Label", .Text = "Additional Parameters:"}
            TextBoxAdditionalParameters = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxAdditionalParameters", .SkinID = "TextBox"}
            ' The script names the switch by its client id (<%= CheckBoxEnable.ClientID %>), known at render.
            Dim script As New LiteralControl()
            AddHandler PreRender, Sub() script.Text = " <script type=""text/javascript""> function ValidateDbConnectionValue(sender, args) { args.IsValid = false; var cbx = $get(""" & CheckBoxEnable.ClientID &
                """); if (!cbx.checked) args.IsValid = true; else if (args.Value != null && args.Value.length > 0 && args.Value != ""(null)"") args.IsValid = true; } </script> "
            AddParsed(Me, radAjaxManager1, panelContainer, script)
        End Sub

    End Class
End Namespace
