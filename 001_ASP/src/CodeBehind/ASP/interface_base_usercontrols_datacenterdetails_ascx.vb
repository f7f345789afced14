Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/DatacenterDetails.ascx (absent from the source),
    ''' built from its markup (012): the tab strip and tool bar, the datacenter's settings, MySQL
    ''' plugin, custom fields and remote database connection.
    ''' </summary>
    Public Class interface_base_usercontrols_datacenterdetails_ascx
        Inherits Global.Web.Base.DatacenterDetails

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DatacenterDetails.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim radAjaxManager1 As New Global.Telerik.Web.UI.RadAjaxManagerProxy() With {.ID = "RadAjaxManager1"}
            Dim panelContainer As New Global.SolneZa.SDK.Web.UI.Panel() With {.ID = "PanelContainer", .SkinID = "Panel", .IsHeaderContainer = True}
            Dim radTabStripDatacenterDetails As New Global.Telerik.Web.UI.RadTabStrip() With {.ID = "RadTabStripDatacenterDetails", .SkinID = "RadTabStrip", .MultiPageID = "RadMultiPageDatacenterDetails", .SelectedIndex = 0}
            Dim tabDatacenterInfo As New Global.Telerik.Web.UI.RadTab() With {.Text = "Datacenter Settings", .PageViewID = "PageViewDatacenterInformation", .ID = "TabDatacenterInfo"}
            radTabStripDatacenterDetails.Tabs.Add(tabDatacenterInfo)
            Dim tabDatacenterCustomFields As New Global.Telerik.Web.UI.RadTab() With {.Text = "Custom Fields", .PageViewID = "PageViewDatacenterCustomFields", .ID = "TabDatacenterCustomFields"}
            radTabStripDatacenterDetails.Tabs.Add(tabDatacenterCustomFields)
            Dim tabRemoteDbInfo As New Global.Telerik.Web.UI.RadTab() With {.Text = "Remote DB Connection", .PageViewID = "PageViewRemoteDbConnection", .ID = "TabRemoteDbInfo"}
            radTabStripDatacenterDetails.Tabs.Add(tabRemoteDbInfo)
            TabToolBar1 = New interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1.InitializeAsUserControl(Me.Page)
            TabToolBar1.ID = "TabToolBar1"
            Dim radMultiPageDatacenterDetails As New Global.Telerik.Web.UI.RadMultiPage() With {.ID = "RadMultiPageDatacenterDetails", .SkinID = "RadMultiPage", .SelectedIndex = 0}
            Dim pageViewDatacenterInformation As New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewDatacenterInformation", .SkinID = "RadPageView", .Selected = True}
            Dim labelName As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelName", .Text = "Name:", .EnableViewState = False}
            TextBoxName = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxName", .ToolTip = "The datacenter's name."}
            Dim requiredFieldValidatorName As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator() With {.ID = "RequiredFieldValidatorName", .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxName", .ValidationGroup = "Datacenter", .ErrorMessage = "The datacenter's name is required.", .SetFocusOnError = True}
            Dim labelLocation As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelLocation", .Text = "Location:", .EnableViewState = False}
            TextBoxLocation = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxLocation", .ToolTip = "The datacenter's location."}
            Dim requiredFieldValidatorLocation As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator() With {.ID = "RequiredFieldValidatorLocation", .Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxLocation", .ValidationGroup = "Datacenter", .ErrorMessage = "The datacenter's location is required.", .SetFocusOnError = True}
            CheckBoxLoadFoldersFromMaster = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.SkinID = "CheckBox", .ID = "CheckBoxLoadFoldersFromMaster", .Text = "Load FTP folder permissions from master", .ToolTip = "When a user logs in to FTP, remote servers in this datacenter will load FTP folder permissions from the master. This option could improve performance if the server has a slow database connection."}
            Dim placeHolderMySqlPlugin As New Global.SolneZa.SDK.Web.UI.PlaceHolder() With {.Visible = False, .ID = "PlaceHolderMySqlPlugin"}
            Dim labelMySqlPluginConfiguration As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelMySqlPluginConfiguration", .EnableViewState = False, .Text = "MySQL Plugin"}
            labelMySqlPluginConfiguration.Font.Bold = True
            Dim labelMySqlPluginServer As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelMySqlPluginServer", .Text = "Server:", .EnableViewState = False}
            TextBoxMySqlPluginServer = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxMySqlPluginServer", .MaxLength = 256}
            Dim labelMySqlPluginRoot As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelMySqlPluginRoot", .Text = "User:", .EnableViewState = False}
            TextBoxMySqlPluginRoot = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxMySqlPluginRoot", .MaxLength = 256}
            Dim labelMySqlPluginPassword As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelMySqlPluginPassword", .Text = "Password:", .EnableViewState = False}
            TextBoxMySqlPluginPassword = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxMySqlPluginPassword", .TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password, .MaxLength = 256}
            Dim labelMySqlPluginPhpMyAdmin As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelMySqlPluginPhpMyAdmin", .Text = "PHPMyAdmin URL:", .EnableViewState = False}
            TextBoxPluginPhpMyAdmin = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxPluginPhpMyAdmin", .MaxLength = 256}
            Dim labelMySqlPluginDbLimit As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelMySqlPluginDbLimit", .Text = "Database Limit:", .EnableViewState = False}
            Dim numericTextBoxMySqlPluginDbLimit As New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.SkinID = "NumericTextBoxUInt", .ID = "NumericTextBoxMySqlPluginDbLimit", .MinValue = 1, .ToolTip = "The number of databases allowed per service."}
            Dim label4 As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "Label4", .SkinID = "Label", .EnableViewState = False, .Text = "(global setting)"}
            Dim recordInformation1 As New interface_base_usercontrols_recordinformation_ascx()
            recordInformation1.InitializeAsUserControl(Me.Page)
            recordInformation1.ID = "RecordInformation1"
            Dim pageViewDatacenterCustomFields As New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewDatacenterCustomFields", .SkinID = "RadPageView"}
            Dim labelCustomField1 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField1", .Text = "Custom Field 1:", .EnableViewState = False}
            TextBoxCustomField1 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField1"}
            Dim labelCustomField2 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField2", .Text = "Custom Field 2:", .EnableViewState = False}
            TextBoxCustomField2 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField2"}
            Dim labelCustomField3 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField3", .Text = "Custom Field 3:", .EnableViewState = False}
            TextBoxCustomField3 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField3"}
            Dim labelCustomField4 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField4", .Text = "Custom Field 4:", .EnableViewState = False}
            TextBoxCustomField4 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField4"}
            Dim labelCustomField5 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField5", .Text = "Custom Field 5:", .EnableViewState = False}
            TextBoxCustomField5 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField5"}
            Dim labelCustomField6 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField6", .Text = "Custom Field 6:", .EnableViewState = False}
            TextBoxCustomField6 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField6"}
            Dim labelCustomField7 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField7", .Text = "Custom Field 7:", .EnableViewState = False}
            TextBoxCustomField7 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField7"}
            Dim labelCustomField8 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField8", .Text = "Custom Field 8:", .EnableViewState = False}
            TextBoxCustomField8 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField8"}
            Dim labelCustomField9 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField9", .Text = "Custom Field 9:", .EnableViewState = False}
            TextBoxCustomField9 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField9"}
            Dim labelCustomField10 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField10", .Text = "Custom Field 10:", .EnableViewState = False}
            TextBoxCustomField10 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField10"}
            Dim labelCustomField11 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField11", .Text = "Custom Field 11:", .EnableViewState = False}
            TextBoxCustomField11 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField11"}
            Dim labelCustomField12 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField12", .Text = "Custom Field 12:", .EnableViewState = False}
            TextBoxCustomField12 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField12"}
            Dim labelCustomField13 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField13", .Text = "Custom Field 13:", .EnableViewState = False}
            TextBoxCustomField13 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField13"}
            Dim labelCustomField14 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField14", .Text = "Custom Field 14:", .EnableViewState = False}
            TextBoxCustomField14 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField14"}
            Dim labelCustomField15 As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelCustomField15", .Text = "Custom Field 15:", .EnableViewState = False}
            TextBoxCustomField15 = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxCustomField15"}
            Dim pageViewRemoteDbConnection As New Global.Telerik.Web.UI.RadPageView() With {.ID = "PageViewRemoteDbConnection", .SkinID = "RadPageView"}
            Dim labelRemoteDBHelp As New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelRemoteDBHelp", .EnableViewState = False, .HtmlEncode = False, .Text = "Use the datacenter's remote db settings if you have a MySQL Cluster or master to slave replication."}
            CheckBoxRemoteDbEnable = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.SkinID = "CheckBox", .ID = "CheckBoxRemoteDbEnable", .Text = "Enabled", .ToolTip = "Enable or disable remote database connections."}
            Dim labelRemoteDbType As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelRemoteDbType", .Text = "Type:", .EnableViewState = False}
            RadioButtonCluster = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.SkinID = "RadioButton", .ID = "RadioButtonCluster", .GroupName = "RemoteDbType", .Text = "MySQL cluster", .ToolTip = "Enabling this will override the default remote db connection."}
            RadioButtonReplication = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.SkinID = "RadioButton", .ID = "RadioButtonReplication", .GroupName = "RemoteDbType", .Text = "MySQL master-slave replication", .ToolTip = "Configure the connection to the closest MySQL slave server. The default remote db connection should connect to the master MySQL server."}
            Dim labelRemoteDbServer As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelRemoteDbServer", .Text = "Server:", .EnableViewState = False}
            TextBoxRemoteDbServer = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxRemoteDbServer"}
            Dim labelRemoteDbUser As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelRemoteDbUser", .Text = "User:", .EnableViewState = False}
            TextBoxRemoteDbUser = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxRemoteDbUser"}
            Dim labelRemoteDbPassword As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelRemoteDbPassword", .Text = "Password:", .EnableViewState = False}
            TextBoxRemoteDbPassword = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxRemoteDbPassword", .TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password}
            Dim labelRemoteDbDatabase As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelRemoteDbDatabase", .Text = "Database:", .EnableViewState = False}
            TextBoxRemoteDbDatabase = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxRemoteDbDatabase"}
            Dim labelRemoteDbAdditionalParamenters As New Global.SolneZa.SDK.Web.UI.Label() With {.SkinID = "Label", .ID = "LabelRemoteDbAdditionalParamenters", .Text = "Additional Parameters:", .EnableViewState = False}
            TextBoxRemoteDbAdditionalParameters = New Global.SolneZa.SDK.Web.UI.TextBox() With {.SkinID = "TextBox", .ID = "TextBoxRemoteDbAdditionalParameters"}
            AddParsed(Me, radAjaxManager1, panelContainer)
            AddParsed(panelContainer, " <div> ", radTabStripDatacenterDetails, TabToolBar1, " </div> <div style=""display:block;""> ", radMultiPageDatacenterDetails,
                " </div> ")
            AddParsed(radTabStripDatacenterDetails, " <Tabs> ", " </Tabs> ")
            AddParsed(radMultiPageDatacenterDetails, pageViewDatacenterInformation, pageViewDatacenterCustomFields, pageViewRemoteDbConnection)
            AddParsed(pageViewDatacenterInformation,
                " <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table""> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""> ",
                labelName, " </td> <td class=""FieldValue""> ", TextBoxName, " <div class=""Validator"">", requiredFieldValidatorName,
                "</div> </td> </tr> <tr> <td class=""FieldName""> ", labelLocation, " </td> <td class=""FieldValue""> ", TextBoxLocation,
                " <div class=""Validator"">", requiredFieldValidatorLocation, "</div> </td> </tr> <tr> <td class=""FieldName""> </td> <td class=""FieldValue""> ",
                CheckBoxLoadFoldersFromMaster, " </td> </tr> ", placeHolderMySqlPlugin, recordInformation1,
                " <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> </table> ")
            AddParsed(placeHolderMySqlPlugin, " <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td colspan=""2"" align=""center""> ",
                labelMySqlPluginConfiguration, " </td> </tr> <tr> <td class=""FieldName""> ", labelMySqlPluginServer, " </td> <td class=""FieldValue""> ",
                TextBoxMySqlPluginServer, " </td> </tr> <tr> <td class=""FieldName""> ", labelMySqlPluginRoot, " </td> <td class=""FieldValue""> ",
                TextBoxMySqlPluginRoot, " </td> </tr> <tr> <td class=""FieldName""> ", labelMySqlPluginPassword, " </td> <td class=""FieldValue""> ",
                TextBoxMySqlPluginPassword, " </td> </tr> <tr> <td class=""FieldName""> ", labelMySqlPluginPhpMyAdmin, " </td> <td class=""FieldValue""> ",
                TextBoxPluginPhpMyAdmin, " </td> </tr> <tr> <td class=""FieldName""> ", labelMySqlPluginDbLimit, " </td> <td class=""FieldValue""> ",
                numericTextBoxMySqlPluginDbLimit, "&nbsp;", label4, " </td> </tr> ")
            AddParsed(pageViewDatacenterCustomFields,
                " <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table""> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""> ",
                labelCustomField1, " </td> <td class=""FieldValue""> ", TextBoxCustomField1, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField2,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField2, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField3,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField3, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField4,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField4, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField5,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField5, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField6,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField6, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField7,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField7, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField8,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField8, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField9,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField9, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField10,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField10, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField11,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField11, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField12,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField12, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField13,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField13, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField14,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField14, " </td> </tr> <tr> <td class=""FieldName""> ", labelCustomField15,
                " </td> <td class=""FieldValue""> ", TextBoxCustomField15,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> </table> ")
            AddParsed(pageViewRemoteDbConnection,
                " <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table""> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue""><div class=""StaticValidator"">",
                labelRemoteDBHelp, "</div></td> </tr> <tr> <td class=""FieldName""> </td> <td class=""FieldValue""> ", CheckBoxRemoteDbEnable,
                " </td> </tr> <tr> <td class=""FieldName""> ", labelRemoteDbType, " </td> <td class=""FieldValue""> ", RadioButtonCluster, RadioButtonReplication,
                " </td> </tr> <tr> <td class=""FieldName""> ", labelRemoteDbServer, " </td> <td class=""FieldValue""> ", TextBoxRemoteDbServer,
                " </td> </tr> <tr> <td class=""FieldName""> ", labelRemoteDbUser, " </td> <td class=""FieldValue""> ", TextBoxRemoteDbUser,
                " </td> </tr> <tr> <td class=""FieldName""> ", labelRemoteDbPassword, " </td> <td class=""FieldValue""> ", TextBoxRemoteDbPassword,
                " </td> </tr> <tr> <td class=""FieldName""> ", labelRemoteDbDatabase, " </td> <td class=""FieldValue""> ", TextBoxRemoteDbDatabase,
                " </td> </tr> <tr> <td class=""FieldName""> ", labelRemoteDbAdditionalParamenters, " </td> <td class=""FieldValue""> ",
                TextBoxRemoteDbAdditionalParameters, " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> </table> ")
        End Sub

    End Class
End Namespace
