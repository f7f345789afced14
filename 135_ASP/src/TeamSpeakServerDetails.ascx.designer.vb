Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_teamspeakserverdetails_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServerDetails

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/TeamSpeakServerDetails.ascx"
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    Private Function __BuildControl__control5() As AjaxUpdatedControl
        Dim control As New AjaxUpdatedControl()
        control.ControlID = "RadMultiPageTeamSpeakServer"
        Return control
    End Function

    Private Sub __BuildControl__control4(ByVal __ctrl As AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control5())
    End Sub

    Private Function __BuildControl__control3() As AjaxSetting
        Dim control As New AjaxSetting()
        control.AjaxControlID = "DropDownListTeamspeakVersion"
        Me.__BuildControl__control4(control.UpdatedControls)
        Return control
    End Function

    Private Sub __BuildControl__control2(ByVal __ctrl As AjaxSettingsCollection)
        __ctrl.Add(Me.__BuildControl__control3())
    End Sub

    Private Function __BuildControlRadAjaxManager1() As RadAjaxManagerProxy
        Dim control As New RadAjaxManagerProxy()
        Me.RadAjaxManager1 = control
        control.ID = "RadAjaxManager1"
        Me.__BuildControl__control2(control.AjaxSettings)
        Return control
    End Function

    Private Function __BuildControl__control6() As LiteralControl
        Return New LiteralControl(vbCrLf)
    End Function

    Private Function __BuildControl__control7() As LiteralControl
        Return New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
    End Function

    Private Function __BuildControlTabTeamSpeakServer() As RadTab
        Dim control As New RadTab()
        Me.TabTeamSpeakServer = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.Text = "General Information"
        control.PageViewID = "PageViewTeamSpeakServer"
        DirectCast(control, IAttributeAccessor).SetAttribute("ID", "TabTeamSpeakServer")
        Return control
    End Function

    Private Function __BuildControlTabDefaultSettings() As RadTab
        Dim control As New RadTab()
        Me.TabDefaultSettings = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.Text = "Default Settings"
        control.PageViewID = "PageViewDefaultSettings"
        DirectCast(control, IAttributeAccessor).SetAttribute("ID", "TabDefaultSettings")
        Return control
    End Function

    Private Function __BuildControlTabServiceSettings() As RadTab
        Dim control As New RadTab()
        Me.TabServiceSettings = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.Text = "Service Settings"
        control.PageViewID = "PageViewServiceSettings"
        DirectCast(control, IAttributeAccessor).SetAttribute("ID", "TabServiceSettings")
        Return control
    End Function

    Private Sub __BuildControl__control8(ByVal __ctrl As RadTabCollection)
        __ctrl.Add(Me.__BuildControlTabTeamSpeakServer())
        __ctrl.Add(Me.__BuildControlTabDefaultSettings())
        __ctrl.Add(Me.__BuildControlTabServiceSettings())
    End Sub

    Private Function __BuildControlRadTabStripTeamSpeakServer() As RadTabStrip
        Dim control As New RadTabStrip()
        Me.RadTabStripTeamSpeakServer = control
        control.SkinID = "RadTabStrip"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadTabStripTeamSpeakServer"
        control.MultiPageID = "RadMultiPageTeamSpeakServer"
        control.SelectedIndex = 0
        Me.__BuildControl__control8(control.Tabs)
        Return control
    End Function

    Private Function __BuildControl__control9() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim control As New interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "TabToolBar1"
        Return control
    End Function

    Private Function __BuildControl__control10() As LiteralControl
        Return New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""display:block;"">" & vbCrLf & "    ")
    End Function

    Private Function __BuildControl__control11() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    Private Function __BuildControl__control12() As LiteralControl
        Return New LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelTeamSpeakServerId() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamSpeakServerId = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTeamSpeakServerId"
        control.EnableViewState = False
        control.Text = "Id:"
        Return control
    End Function

    Private Function __BuildControl__control13() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelTeamSpeakServerIdDisplay() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamSpeakServerIdDisplay = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTeamSpeakServerIdDisplay"
        control.ToolTip = "The id used to identify the Teamspeak server."
        Return control
    End Function

    Private Function __BuildControl__control14() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelDatacenter() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelDatacenter = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelDatacenter"
        control.EnableViewState = False
        control.Text = "Datacenter:"
        Return control
    End Function

    Private Function __BuildControl__control15() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlDropDownListDatacenter() As SolneZa.SDK.Web.UI.DropDownList
        Dim control As New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListDatacenter = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListDatacenter"
        control.DataTextField = "Name"
        control.DataValueField = "DatacenterId"
        control.ToolTip = "The datacenter where the server is located."
        Return control
    End Function

    Private Function __BuildControl__control16() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName Top"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelTeamspeakVersion() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamspeakVersion = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTeamspeakVersion"
        control.EnableViewState = False
        control.Text = "Version:"
        Return control
    End Function

    Private Function __BuildControl__control17() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue Top"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControl__control19() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Selected = True
        item.Value = "2"
        item.Text = "Teamspeak 2"
        Return item
    End Function

    Private Function __BuildControl__control20() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "3"
        item.Text = "Teamspeak 3"
        Return item
    End Function

    Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control19())
        __ctrl.Add(Me.__BuildControl__control20())
    End Sub

    Private Function __BuildControlDropDownListTeamspeakVersion() As SolneZa.SDK.Web.UI.DropDownList
        Dim control As New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListTeamspeakVersion = control
        control.SkinID = "DropDownList"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListTeamspeakVersion"
        control.AutoPostBack = True
        control.ToolTip = "The version of the Teamspeak server software."
        Me.__BuildControl__control18(control.Items)
        Return control
    End Function

    Private Function __BuildControl__control21() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelTeamSpeak3Reminder() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamSpeak3Reminder = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.EnableViewState = False
        control.ID = "LabelTeamSpeak3Reminder"
        control.Text = "Remember to add your master server's IPs to query_ip_whitelist.txt"
        Return control
    End Function

    Private Function __BuildControlTeamSpeak3Reminder() As HtmlGenericControl
        Dim control As New HtmlGenericControl("div")
        Me.TeamSpeak3Reminder = control
        DirectCast(control, IAttributeAccessor).SetAttribute("class", "StaticValidator")
        control.ID = "TeamSpeak3Reminder"
        DirectCast(control, IAttributeAccessor).SetAttribute("style", "padding-top:5px;")
        control.Visible = False
        Dim label As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelTeamSpeak3Reminder()
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(label)
        Return control
    End Function

    Private Function __BuildControl__control22() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlCheckBoxEnabled() As SolneZa.SDK.Web.UI.CheckBox
        Dim control As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnabled = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxEnabled"
        control.Checked = True
        control.Text = "Enabled"
        control.ToolTip = "Enable or disable this Teamspeak server. If it is disabled all the services located in this server will not be visible in the control panel."
        Return control
    End Function

    Private Function __BuildControl__control23() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelName() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelName = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelName"
        control.EnableViewState = False
        control.Text = "Name:"
        Return control
    End Function

    Private Function __BuildControl__control24() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlTextBoxName() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxName = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxName"
        control.MaxLength = 100
        control.ToolTip = "The friendly name used to identify the Teamspeak server. If you have entered a private IP as the hostname, enter the public IP or hostname here."
        Return control
    End Function

    Private Function __BuildControl__control25() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        <div class=""Validator"">")
    End Function

    Private Function __BuildControlRequiredFieldValidatorName() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim control As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorName = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RequiredFieldValidatorName"
        control.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        control.ControlToValidate = "TextBoxName"
        control.ValidationGroup = "TeamSpeakServer"
        control.ErrorMessage = "The Teamspeak server's name is required."
        control.SetFocusOnError = True
        Return control
    End Function

    Private Function __BuildControl__control26() As LiteralControl
        Return New LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelHostname() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelHostname = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelHostname"
        control.EnableViewState = False
        control.Text = "Hostname:"
        Return control
    End Function

    Private Function __BuildControl__control27() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlTextBoxHostname() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxHostname = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxHostname"
        control.MaxLength = 50
        control.ToolTip = "The hostname or IP of the Teamspeak server."
        Return control
    End Function

    Private Function __BuildControl__control28() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        <div class=""Validator"">")
    End Function

    Private Function __BuildControlRequiredFieldValidatorHostName() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim control As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorHostName = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RequiredFieldValidatorHostName"
        control.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        control.ControlToValidate = "TextBoxHostname"
        control.ValidationGroup = "TeamSpeakServer"
        control.ErrorMessage = "The Teamspeak server's hostname or IP is required."
        control.SetFocusOnError = True
        Return control
    End Function

    Private Function __BuildControl__control29() As LiteralControl
        Return New LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelTelnetPort() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTelnetPort = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTelnetPort"
        control.EnableViewState = False
        control.Text = "Telnet Port:"
        Return control
    End Function

    Private Function __BuildControl__control30() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Sub __BuildControl__control31(ByVal __ctrl As NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    Private Function __BuildControlNumericTextBoxTelnetPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim control As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxTelnetPort = control
        control.SkinID = "NumericTextBoxUInt"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "NumericTextBoxTelnetPort"
        control.ToolTip = "The Teamspeak server's telnet port."
        Me.__BuildControl__control31(control.NumberFormat)
        Return control
    End Function

    Private Function __BuildControl__control32() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelWebPort() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelWebPort = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelWebPort"
        control.EnableViewState = False
        control.Text = "Web Port:"
        Return control
    End Function

    Private Function __BuildControl__control33() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Sub __BuildControl__control34(ByVal __ctrl As NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    Private Function __BuildControlNumericTextBoxWebPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim control As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxWebPort = control
        control.SkinID = "NumericTextBoxUInt"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "NumericTextBoxWebPort"
        control.AutoPostBack = True
        control.ToolTip = "The Teamspeak server's web port."
        Me.__BuildControl__control34(control.NumberFormat)
        Return control
    End Function

    Private Function __BuildControl__control35() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelStartPort() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelStartPort = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelStartPort"
        control.EnableViewState = False
        control.Text = "Start Port:"
        Return control
    End Function

    Private Function __BuildControl__control36() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Sub __BuildControl__control37(ByVal __ctrl As NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    Private Function __BuildControlNumericTextBoxStartPort() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim control As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxStartPort = control
        control.SkinID = "NumericTextBoxUInt"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "NumericTextBoxStartPort"
        control.ToolTip = "The starting port of the voice servers that are created."
        Me.__BuildControl__control37(control.NumberFormat)
        Return control
    End Function

    Private Function __BuildControl__control38() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelSuperAdmin() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSuperAdmin = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelSuperAdmin"
        control.EnableViewState = False
        control.Text = "Super Admin Login:"
        Return control
    End Function

    Private Function __BuildControl__control39() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlTextBoxSuperAdmin() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxSuperAdmin = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxSuperAdmin"
        control.MaxLength = 100
        control.ToolTip = "The super admin login used to connect to the Teamspeak server's telnet port."
        Return control
    End Function

    Private Function __BuildControl__control40() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        <div class=""Validator"">")
    End Function

    Private Function __BuildControlRequiredFieldValidatorSuperAdmin() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim control As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorSuperAdmin = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RequiredFieldValidatorSuperAdmin"
        control.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        control.ControlToValidate = "TextBoxSuperAdmin"
        control.ValidationGroup = "TeamSpeakServer"
        control.ErrorMessage = "The super admin login is required."
        control.SetFocusOnError = True
        Return control
    End Function

    Private Function __BuildControl__control41() As LiteralControl
        Return New LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelSuperAdminPassword() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelSuperAdminPassword = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelSuperAdminPassword"
        control.EnableViewState = False
        control.Text = "Super Admin Password:"
        Return control
    End Function

    Private Function __BuildControl__control42() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlTextBoxSuperAdminPassword() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxSuperAdminPassword = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxSuperAdminPassword"
        control.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        control.ToolTip = "The super admin password used to connect to the Teamspeak server's telnet port."
        Return control
    End Function

    Private Function __BuildControl__control43() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        <div class=""Validator"">")
    End Function

    Private Function __BuildControlRequiredFieldValidatorSuperAdminPassword() As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim control As New SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorSuperAdminPassword = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RequiredFieldValidatorSuperAdminPassword"
        control.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        control.ControlToValidate = "TextBoxSuperAdminPassword"
        control.ValidationGroup = "TeamSpeakServer"
        control.ErrorMessage = "The super admin password is required."
        control.SetFocusOnError = True
        Return control
    End Function

    Private Function __BuildControl__control44() As LiteralControl
        Return New LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
    End Function

    Private Function __BuildControl__control47() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelTSDNS() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTSDNS = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTSDNS"
        control.EnableViewState = False
        control.Text = "TSDNS Service:"
        Return control
    End Function

    Private Function __BuildControl__control48() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control46() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control47())
        parser.AddParsedSubObject(Me.__BuildControlLabelTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control48())
        Return cell
    End Function

    Private Function __BuildControl__control50() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControlDropDownListTSDNS() As SolneZa.SDK.Web.UI.DropDownList
        Dim control As New SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListTSDNS = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListTSDNS"
        control.DataTextField = "Name"
        control.DataValueField = "ServerId"
        control.ToolTip = "TSDNS service where subdomains are configured."
        Return control
    End Function

    Private Function __BuildControl__control51() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control49() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control50())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control51())
        Return cell
    End Function

    Private Sub __BuildControl__control45(ByVal __ctrl As HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control46())
        __ctrl.Add(Me.__BuildControl__control49())
    End Sub

    Private Function __BuildControlTRTSDNS() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRTSDNS = row
        row.ID = "TRTSDNS"
        row.Visible = True
        Me.__BuildControl__control45(row.Cells)
        Return row
    End Function

    Private Function __BuildControl__control52() As LiteralControl
        Return New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelServerOwner() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelServerOwner = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelServerOwner"
        control.EnableViewState = False
        control.Text = "Owner:"
        Return control
    End Function

    Private Function __BuildControl__control53() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlUsersServerOwner() As interface_base_usercontrols_objectselection_users_ascx
        Dim control As New interface_base_usercontrols_objectselection_users_ascx()
        Me.UsersServerOwner = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "UsersServerOwner"
        control.EnableShowAll = False
        control.ShowCurrentUser = False
        control.ShowSubAdmins = False
        control.ShowAdmins = False
        control.SkipSecurityOnBind = True
        control.ToolTip = "Asign this Teamspeak server to the specified user. The user will be able to create virtual servers on this server."
        Return control
    End Function

    Private Function __BuildControl__control54() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
    End Function

    Private Function __BuildControlCheckBoxResolveHostname() As SolneZa.SDK.Web.UI.CheckBox
        Dim control As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxResolveHostname = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxResolveHostname"
        control.Checked = True
        control.Text = "Resolve hostname for reseller services"
        control.ToolTip = "If enabled the Teamspeak server's hostname will be resolved before displaying it to a reseller or reseller's user."
        Return control
    End Function

    Private Function __BuildControl__control55() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
    End Function

    Private Function __BuildControl__control58() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control57() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control58())
        Return cell
    End Function

    Private Function __BuildControl__control60() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControlCheckBoxEnableSnapShots() As SolneZa.SDK.Web.UI.CheckBox
        Dim control As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableSnapShots = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxEnableSnapShots"
        control.Checked = True
        control.Text = "Enable snaphots"
        control.ToolTip = "Enable Teamspeak 3 snapsots from the Actions tab."
        Return control
    End Function

    Private Function __BuildControl__control61() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control59() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control60())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxEnableSnapShots())
        parser.AddParsedSubObject(Me.__BuildControl__control61())
        Return cell
    End Function

    Private Sub __BuildControl__control56(ByVal __ctrl As HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control57())
        __ctrl.Add(Me.__BuildControl__control59())
    End Sub

    Private Function __BuildControlTREnableSnapShots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TREnableSnapShots = row
        row.ID = "TREnableSnapShots"
        Me.__BuildControl__control56(row.Cells)
        Return row
    End Function

    Private Function __BuildControl__control62() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    Private Function __BuildControl__control65() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Function __BuildControlLabelMaxSnapShots() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxSnapShots = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelMaxSnapShots"
        control.EnableViewState = False
        control.Text = "Snapshots Limit:"
        Return control
    End Function

    Private Function __BuildControl__control66() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control64() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control65())
        parser.AddParsedSubObject(Me.__BuildControlLabelMaxSnapShots())
        parser.AddParsedSubObject(Me.__BuildControl__control66())
        Return cell
    End Function

    Private Function __BuildControl__control68() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    Private Sub __BuildControl__control69(ByVal __ctrl As NumberFormatSettings)
        __ctrl.AllowRounding = True
    End Sub

    Private Function __BuildControlNumericTextBoxMaxSnapShots() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim control As New SolneZa.SDK.Web.UI.NumericTextBox()
        Me.NumericTextBoxMaxSnapShots = control
        control.SkinID = "NumericTextBoxUInt"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "NumericTextBoxMaxSnapShots"
        control.Value = New Nullable(Of Double)(5.0)
        control.ToolTip = "Specify the maximum number of snapshots allowed. Set to 0 to have unlimited snapshots."
        Me.__BuildControl__control69(control.NumberFormat)
        Return control
    End Function

    Private Function __BuildControl__control70() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function __BuildControl__control67() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(Me.__BuildControl__control68())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxMaxSnapShots())
        parser.AddParsedSubObject(Me.__BuildControl__control70())
        Return cell
    End Function

    Private Sub __BuildControl__control63(ByVal __ctrl As HtmlTableCellCollection)
        __ctrl.Add(Me.__BuildControl__control64())
        __ctrl.Add(Me.__BuildControl__control67())
    End Sub

    Private Function __BuildControlTRMaxSnapShots() As HtmlTableRow
        Dim row As New HtmlTableRow()
        Me.TRMaxSnapShots = row
        row.ID = "TRMaxSnapShots"
        Me.__BuildControl__control63(row.Cells)
        Return row
    End Function

    Private Function __BuildControl__control71() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim control As New interface_base_usercontrols_recordinformation_ascx()
        Me.RecordInformation1 = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "RecordInformation1"
        Return control
    End Function

    Private Function __BuildControl__control72() As LiteralControl
        Return New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
    End Function

    Private Function __BuildControlPageViewTeamSpeakServer() As RadPageView
        Dim control As New RadPageView()
        Me.PageViewTeamSpeakServer = control
        control.SkinID = "RadPageView"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PageViewTeamSpeakServer"
        control.Selected = True
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamSpeakServerId())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamSpeakServerIdDisplay())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlLabelDatacenter())
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListDatacenter())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamspeakVersion())
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListTeamspeakVersion())
        parser.AddParsedSubObject(Me.__BuildControl__control21())
        parser.AddParsedSubObject(Me.__BuildControlTeamSpeak3Reminder())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxEnabled())
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        parser.AddParsedSubObject(Me.__BuildControlLabelName())
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxName())
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorName())
        parser.AddParsedSubObject(Me.__BuildControl__control26())
        parser.AddParsedSubObject(Me.__BuildControlLabelHostname())
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxHostname())
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorHostName())
        parser.AddParsedSubObject(Me.__BuildControl__control29())
        parser.AddParsedSubObject(Me.__BuildControlLabelTelnetPort())
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxTelnetPort())
        parser.AddParsedSubObject(Me.__BuildControl__control32())
        parser.AddParsedSubObject(Me.__BuildControlLabelWebPort())
        parser.AddParsedSubObject(Me.__BuildControl__control33())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxWebPort())
        parser.AddParsedSubObject(Me.__BuildControl__control35())
        parser.AddParsedSubObject(Me.__BuildControlLabelStartPort())
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxStartPort())
        parser.AddParsedSubObject(Me.__BuildControl__control38())
        parser.AddParsedSubObject(Me.__BuildControlLabelSuperAdmin())
        parser.AddParsedSubObject(Me.__BuildControl__control39())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxSuperAdmin())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorSuperAdmin())
        parser.AddParsedSubObject(Me.__BuildControl__control41())
        parser.AddParsedSubObject(Me.__BuildControlLabelSuperAdminPassword())
        parser.AddParsedSubObject(Me.__BuildControl__control42())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxSuperAdminPassword())
        parser.AddParsedSubObject(Me.__BuildControl__control43())
        parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorSuperAdminPassword())
        parser.AddParsedSubObject(Me.__BuildControl__control44())
        parser.AddParsedSubObject(Me.__BuildControlTRTSDNS())
        parser.AddParsedSubObject(Me.__BuildControl__control52())
        parser.AddParsedSubObject(Me.__BuildControlLabelServerOwner())
        parser.AddParsedSubObject(Me.__BuildControl__control53())
        parser.AddParsedSubObject(Me.__BuildControlUsersServerOwner())
        parser.AddParsedSubObject(Me.__BuildControl__control54())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxResolveHostname())
        parser.AddParsedSubObject(Me.__BuildControl__control55())
        parser.AddParsedSubObject(Me.__BuildControlTREnableSnapShots())
        parser.AddParsedSubObject(Me.__BuildControl__control62())
        parser.AddParsedSubObject(Me.__BuildControlTRMaxSnapShots())
        parser.AddParsedSubObject(Me.__BuildControl__control71())
        parser.AddParsedSubObject(Me.__BuildControlRecordInformation1())
        parser.AddParsedSubObject(Me.__BuildControl__control72())
        Return control
    End Function

    Private Function __BuildControl__control73() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    Private Function __BuildControl__control74() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function __BuildControl__control75() As LiteralControl
        Return New LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelWebPostPostUrl() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelWebPostPostUrl = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelWebPostPostUrl"
        control.EnableViewState = False
        control.Text = "WebPost Post Url:"
        Return control
    End Function

    Private Function __BuildControl__control76() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxWebPostPostUrl() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxWebPostPostUrl = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxWebPostPostUrl"
        control.MaxLength = 255
        control.ToolTip = "The WebPost post url used for new voice servers."
        Return control
    End Function

    Private Function __BuildControl__control77() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelWebPostLinkUrl() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelWebPostLinkUrl = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelWebPostLinkUrl"
        control.EnableViewState = False
        control.Text = "WebPost Link Url:"
        Return control
    End Function

    Private Function __BuildControl__control78() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxWebPostLinkUrl() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxWebPostLinkUrl = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxWebPostLinkUrl"
        control.MaxLength = 255
        control.ToolTip = "The WebPost url used for new voice servers."
        Return control
    End Function

    Private Function __BuildControl__control79() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelWelcomeMessage() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelWelcomeMessage = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelWelcomeMessage"
        control.EnableViewState = False
        control.Text = "Welcome Message:"
        Return control
    End Function

    Private Function __BuildControl__control80() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxWelcomeMessage() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxWelcomeMessage = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxWelcomeMessage"
        control.MaxLength = 255
        control.ToolTip = "The welcome message used for new voice servers."
        Return control
    End Function

    Private Function __BuildControl__control81() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelCodecs() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelCodecs = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelCodecs"
        control.EnableViewState = False
        control.Text = "Codecs:"
        Return control
    End Function

    Private Function __BuildControl__control82() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlPlaceHolder1() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim control As New SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolder1 = control
        control.ID = "PlaceHolder1"
        control.FlagColumns = 2
        control.ToolTip = "Select the codecs that will be used by this Teamspeak server."
        Return control
    End Function

    Private Function __BuildControl__control83() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
    End Function

    Private Function __BuildControlPanelTS2Settings() As SolneZa.SDK.Web.UI.Panel
        Dim control As New SolneZa.SDK.Web.UI.Panel()
        Me.PanelTS2Settings = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PanelTS2Settings"
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(Me.__BuildControl__control75())
        parser.AddParsedSubObject(Me.__BuildControlLabelWebPostPostUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control76())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxWebPostPostUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control77())
        parser.AddParsedSubObject(Me.__BuildControlLabelWebPostLinkUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control78())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxWebPostLinkUrl())
        parser.AddParsedSubObject(Me.__BuildControl__control79())
        parser.AddParsedSubObject(Me.__BuildControlLabelWelcomeMessage())
        parser.AddParsedSubObject(Me.__BuildControl__control80())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxWelcomeMessage())
        parser.AddParsedSubObject(Me.__BuildControl__control81())
        parser.AddParsedSubObject(Me.__BuildControlLabelCodecs())
        parser.AddParsedSubObject(Me.__BuildControl__control82())
        parser.AddParsedSubObject(Me.__BuildControlPlaceHolder1())
        parser.AddParsedSubObject(Me.__BuildControl__control83())
        Return control
    End Function

    Private Function __BuildControl__control84() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function __BuildControl__control85() As LiteralControl
        Return New LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelUploadQuota() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelUploadQuota = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelUploadQuota"
        control.EnableViewState = False
        control.Text = "Upload Quota:"
        Return control
    End Function

    Private Function __BuildControl__control86() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxUploadQuota() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxUploadQuota = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxUploadQuota"
        control.MaxLength = 255
        control.ToolTip = "The upload quota in MB for new voice servers."
        Return control
    End Function

    Private Function __BuildControl__control87() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelDownloadQuota() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelDownloadQuota = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelDownloadQuota"
        control.EnableViewState = False
        control.Text = "Download Quota:"
        Return control
    End Function

    Private Function __BuildControl__control88() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxDownloadQuota() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxDownloadQuota = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxDownloadQuota"
        control.MaxLength = 255
        control.ToolTip = "The download quota in MB for new voice servers."
        Return control
    End Function

    Private Function __BuildControl__control89() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"" valign=""top"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelTS3WelcomeMessage() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTS3WelcomeMessage = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTS3WelcomeMessage"
        control.EnableViewState = False
        control.Text = "Welcome Message:"
        Return control
    End Function

    Private Function __BuildControl__control90() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxTS3WelcomeMessage() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxTS3WelcomeMessage = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxTS3WelcomeMessage"
        control.MaxLength = 255
        control.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        control.ToolTip = "The welcome message used for new voice servers."
        Return control
    End Function

    Private Function __BuildControl__control91() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
    End Function

    Private Function __BuildControlPanelTS3Settings() As SolneZa.SDK.Web.UI.Panel
        Dim control As New SolneZa.SDK.Web.UI.Panel()
        Me.PanelTS3Settings = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PanelTS3Settings"
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(Me.__BuildControl__control85())
        parser.AddParsedSubObject(Me.__BuildControlLabelUploadQuota())
        parser.AddParsedSubObject(Me.__BuildControl__control86())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxUploadQuota())
        parser.AddParsedSubObject(Me.__BuildControl__control87())
        parser.AddParsedSubObject(Me.__BuildControlLabelDownloadQuota())
        parser.AddParsedSubObject(Me.__BuildControl__control88())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxDownloadQuota())
        parser.AddParsedSubObject(Me.__BuildControl__control89())
        parser.AddParsedSubObject(Me.__BuildControlLabelTS3WelcomeMessage())
        parser.AddParsedSubObject(Me.__BuildControl__control90())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxTS3WelcomeMessage())
        parser.AddParsedSubObject(Me.__BuildControl__control91())
        Return control
    End Function

    Private Function __BuildControl__control92() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    Private Function __BuildControlPageViewDefaultSettings() As RadPageView
        Dim control As New RadPageView()
        Me.PageViewDefaultSettings = control
        control.SkinID = "RadPageView"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PageViewDefaultSettings"
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(Me.__BuildControl__control74())
        parser.AddParsedSubObject(Me.__BuildControlPanelTS2Settings())
        parser.AddParsedSubObject(Me.__BuildControl__control84())
        parser.AddParsedSubObject(Me.__BuildControlPanelTS3Settings())
        parser.AddParsedSubObject(Me.__BuildControl__control92())
        Return control
    End Function

    Private Function __BuildControl__control93() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    Private Function __BuildControl__control94() As LiteralControl
        Return New LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName""></td>" & vbCrLf & "                        <td class=""FieldValue"">")
    End Function

    Private Function __BuildControlCheckBoxTeamSpeakService() As SolneZa.SDK.Web.UI.CheckBox
        Dim control As New SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxTeamSpeakService = control
        control.SkinID = "CheckBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "CheckBoxTeamSpeakService"
        control.Text = "Run as a SolneZa service"
        Return control
    End Function

    Private Function __BuildControl__control95() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">")
    End Function

    Private Function __BuildControlLabelTeamSpeakDedicatedServer() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamSpeakDedicatedServer = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTeamSpeakDedicatedServer"
        control.EnableViewState = False
        control.Text = "Server:"
        Return control
    End Function

    Private Function __BuildControl__control96() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">")
    End Function

    Private Function __BuildControlServersTeamSpeakDedicatedServer() As interface_base_usercontrols_objectselection_servers_ascx
        Dim control As New interface_base_usercontrols_objectselection_servers_ascx()
        Me.ServersTeamSpeakDedicatedServer = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "ServersTeamSpeakDedicatedServer"
        control.AutoDataBind = True
        Return control
    End Function

    Private Function __BuildControl__control97() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelTeamSpeakExecutable() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamSpeakExecutable = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTeamSpeakExecutable"
        control.EnableViewState = False
        control.Text = "Teamspeak Executable:"
        Return control
    End Function

    Private Function __BuildControl__control98() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxTeamSpeakExecutable() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxTeamSpeakExecutable = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxTeamSpeakExecutable"
        control.MaxLength = 255
        control.ToolTip = "The path to the Teamspeak server's executable file."
        Return control
    End Function

    Private Function __BuildControl__control99() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelTeamSpeakArguments() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamSpeakArguments = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTeamSpeakArguments"
        control.EnableViewState = False
        control.Text = "Teamspeak Commandline:"
        Return control
    End Function

    Private Function __BuildControl__control100() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxTeamSpeakArguments() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxTeamSpeakArguments = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxTeamSpeakArguments"
        control.MaxLength = 255
        control.ToolTip = "The Teamspeak server commmandline arguments."
        Return control
    End Function

    Private Function __BuildControl__control101() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlLabelTeamSpeakWorkingDir() As SolneZa.SDK.Web.UI.Label
        Dim control As New SolneZa.SDK.Web.UI.Label()
        Me.LabelTeamSpeakWorkingDir = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTeamSpeakWorkingDir"
        control.EnableViewState = False
        control.Text = "Teamspeak Working Directory:"
        Return control
    End Function

    Private Function __BuildControl__control102() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
    End Function

    Private Function __BuildControlTextBoxTeamSpeakWorkingDir() As SolneZa.SDK.Web.UI.TextBox
        Dim control As New SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxTeamSpeakWorkingDir = control
        control.SkinID = "TextBox"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "TextBoxTeamSpeakWorkingDir"
        control.MaxLength = 255
        control.ToolTip = "The Teamspeak path to the folder where Teamspeak is located."
        Return control
    End Function

    Private Function __BuildControl__control103() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "        ")
    End Function

    Private Function __BuildControlPageViewServiceSettings() As RadPageView
        Dim control As New RadPageView()
        Me.PageViewServiceSettings = control
        control.SkinID = "RadPageView"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PageViewServiceSettings"
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(Me.__BuildControl__control94())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxTeamSpeakService())
        parser.AddParsedSubObject(Me.__BuildControl__control95())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamSpeakDedicatedServer())
        parser.AddParsedSubObject(Me.__BuildControl__control96())
        parser.AddParsedSubObject(Me.__BuildControlServersTeamSpeakDedicatedServer())
        parser.AddParsedSubObject(Me.__BuildControl__control97())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamSpeakExecutable())
        parser.AddParsedSubObject(Me.__BuildControl__control98())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxTeamSpeakExecutable())
        parser.AddParsedSubObject(Me.__BuildControl__control99())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamSpeakArguments())
        parser.AddParsedSubObject(Me.__BuildControl__control100())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxTeamSpeakArguments())
        parser.AddParsedSubObject(Me.__BuildControl__control101())
        parser.AddParsedSubObject(Me.__BuildControlLabelTeamSpeakWorkingDir())
        parser.AddParsedSubObject(Me.__BuildControl__control102())
        parser.AddParsedSubObject(Me.__BuildControlTextBoxTeamSpeakWorkingDir())
        parser.AddParsedSubObject(Me.__BuildControl__control103())
        Return control
    End Function

    Private Function __BuildControl__control104() As LiteralControl
        Return New LiteralControl(vbCrLf & "    ")
    End Function

    Private Function __BuildControlRadMultiPageTeamSpeakServer() As RadMultiPage
        Dim control As New RadMultiPage()
        Me.RadMultiPageTeamSpeakServer = control
        control.SkinID = "RadMultiPage"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadMultiPageTeamSpeakServer"
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(Me.__BuildControl__control11())
        parser.AddParsedSubObject(Me.__BuildControlPageViewTeamSpeakServer())
        parser.AddParsedSubObject(Me.__BuildControl__control73())
        parser.AddParsedSubObject(Me.__BuildControlPageViewDefaultSettings())
        parser.AddParsedSubObject(Me.__BuildControl__control93())
        parser.AddParsedSubObject(Me.__BuildControlPageViewServiceSettings())
        parser.AddParsedSubObject(Me.__BuildControl__control104())
        Return control
    End Function

    Private Function __BuildControl__control105() As LiteralControl
        Return New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
    End Function

    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim control As New SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = control
        control.SkinID = "Panel"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "PanelContainer"
        control.IsHeaderContainer = True
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripTeamSpeakServer())
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        parser.AddParsedSubObject(Me.__BuildControl__control10())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageTeamSpeakServer())
        parser.AddParsedSubObject(Me.__BuildControl__control105())
        Return control
    End Function

    Private Function __BuildControl__control106() As LiteralControl
        Return New LiteralControl(vbCrLf)
    End Function

    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_teamspeakserverdetails_ascx)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
        parser.AddParsedSubObject(Me.__BuildControl__control106())
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
