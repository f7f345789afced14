Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ServerDetails.ascx (ASP.interface_base_usercontrols_serverdetails_ascx):
    ''' shows the server the query string's serverId names (a new server without one), saves it on the
    ''' tool bar's Save button and deletes it on Delete.
    ''' </summary>
    Public Class ServerDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RequiredFieldValidatorRealm As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TRRealm As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLogOutUrl As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLogOutUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorLogOutUrl As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelWebProxyIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxWebProxyIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelWebProxyIpHeader As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxWebProxyIpHeader As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents Label2 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents CheckBoxWebProxyDebug As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents Label3 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PageViewWebSiteInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents TabServerInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabVirtualServerInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabFirewallInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabWebSiteInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabServerCustomFields As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripServerDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxIsMaster As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDisableUpdates As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelDatacenter As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListDatacenter As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelPrivateNetwork As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListPrivateNetwork As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelOperatingSystem As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListOperatingSystem As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelMonitorIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPrimaryIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorPrimaryIp As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents RegularExpressionValidatorPrimaryIp As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelFirewallIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFirewallIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidator1 As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelPrivateNetworkIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPrivateNetworkIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorPrivateNetworkIp As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelSecurePort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxSecurePort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelStandardPort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxStandardPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents CompareValidatorMonitorPorts As SolneZa.SDK.Web.UI.CompareValidator
        Protected WithEvents CheckBoxBindAllIps As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxServerName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents DropDownListMemoryLimitAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelMaxMemoryDetections As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxMemoryDetections As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMaxMemoryDetectionsActions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderMaxMemoryDetectionsActions As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelMaxMemoryDetectionsUserTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListMaxMemoryDetectionsUserTemplate As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelMaxMemoryDetectionsAdminTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListMaxMemoryDetectionsAdminTemplate As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents RadPageViewVirtualServerInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents CheckBoxWindowsFirewallSupport As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRWindowsFirewall As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelOwnerId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents UsersServerOwner As ASP.interface_base_usercontrols_objectselection_users_ascx
        Protected WithEvents LabelBillingId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxBillingId As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelBillingStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListBillingStatus As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderBillingInfo As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelMonitorAffinity As SolneZa.SDK.Web.UI.Label
        Protected WithEvents MonitorAffinity As ASP.interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Protected WithEvents LabelRestartMonitorForAffinity As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRMonitorAffinity As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelMonitorPriority As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListMonitorPriority As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelCustomThumbPrint As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomThumbPrint As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField1 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField1 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField2 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField2 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField3 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField3 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField4 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField4 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField5 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField5 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField6 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField6 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField7 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField7 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField8 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField8 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField9 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField9 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField10 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField10 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TRCustomThumbPrint As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLetsEncryptSettings As SolneZa.SDK.Web.UI.Label
        Protected WithEvents CheckBoxLetsEncryptEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelLetsEncryptDomain As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLetsEncryptDomain As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidator2 As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelMySqlPluginConfiguration As SolneZa.SDK.Web.UI.Label
        Protected WithEvents CheckBoxMySqlPluginUseDatacenter As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelMySqlPluginServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxMySqlPluginServer As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelMySqlPluginRoot As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxMySqlPluginRoot As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelMySqlPluginPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxMySqlPluginPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelMySqlPluginPhpMyAdmin As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPluginPhpMyAdmin As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderDCOptions As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewServerInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelVirtualServerCheckInterval As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxVirtualServerCheckInterval As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelMemoryLimitActions As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderMemoryLimitActions As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelMemoryLimitUserTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListMemoryLimitUserTemplate As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelMemoryLimitAdminTemplate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents CheckBoxuPnPRouterSupport As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelKeepAlive As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonUseGlobalKeepAlive As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadiotButtonEnableKeepAlive As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonDisableKeepAlive As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents PageViewFirewallInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents CheckBoxEnablePublicWebsite As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TREnableWebsite As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxEnableBasicAuth As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRBasicAuthentication As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelRealm As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxRealm As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField11 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField11 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField12 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField12 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField13 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField13 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField14 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField14 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCustomField15 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomField15 As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PageViewServerCustomFields As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageServerDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents LabelMySqlPluginDbLimit As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMySqlPluginDbLimit As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents Label4 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderLocalMySQLPlugin As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PlaceHolderMySqlPlugin As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelDatacenterLicenseConfiguration As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDCSyncUrl As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDCSyncUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDCDownloadServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDCDownloadServer As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDCDownloadUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDCDownloadUser As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelDCDownloadPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxDCDownloadPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelInformation As SolneZa.SDK.Web.UI.Label

        Private _selectedServer As Server

        ''' <summary>
        ''' The server the query string names (serverId), or a new server when it names none.
        ''' </summary>
        Public Property SelectedServer As Server
            Get
                If _selectedServer Is Nothing Then
                    _selectedServer = SolneZa.SDK.Objects.Server.GetSelectedServer()
                    If _selectedServer Is Nothing Then _selectedServer = New Server()
                End If
                Return _selectedServer
            End Get
            Set(value As Server)
                _selectedServer = value
            End Set
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                FillLists()
                LoadServer(SelectedServer)
            End If
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            Select Case e.Item.Value
                Case "save"
                    Page.Validate()
                    If Page.IsValid Then SaveServer()
                Case "delete"
                    DeleteServer()
            End Select
        End Sub

        ''' <summary>
        ''' Fills the drop-down lists with the values a server can take.
        ''' </summary>
        Protected Sub FillLists()
            DropDownListOperatingSystem.Items.Clear()
            For Each os As SolneZa.SDK.Objects.OperatingSystem In New SolneZa.SDK.Objects.OperatingSystem() {SolneZa.SDK.Objects.OperatingSystem.Windows, SolneZa.SDK.Objects.OperatingSystem.Linux}
                DropDownListOperatingSystem.Items.Add(New ListItem(os.ToString(), CInt(os).ToString()))
            Next
            DropDownListBillingStatus.Items.Clear()
            For Each status As BillingStatus In [Enum].GetValues(GetType(BillingStatus))
                DropDownListBillingStatus.Items.Add(New ListItem(status.ToString(), CInt(status).ToString()))
            Next
            DropDownListMonitorPriority.Items.Clear()
            For Each priority As ProcessPriorityClass In [Enum].GetValues(GetType(ProcessPriorityClass))
                DropDownListMonitorPriority.Items.Add(New ListItem(priority.ToString(), CInt(priority).ToString()))
            Next
            DropDownListDatacenter.Items.Clear()
            For Each dc As Datacenter In Datacenter.GetDatacenters()
                DropDownListDatacenter.Items.Add(New ListItem(dc.Name, dc.DatacenterId.ToString()))
            Next
            DropDownListPrivateNetwork.Items.Clear()
            DropDownListPrivateNetwork.Items.Add(New ListItem(String.Empty, "0"))
            For Each network As PrivateNetwork In PrivateNetwork.GetPrivateNetworks()
                DropDownListPrivateNetwork.Items.Add(New ListItem(network.Name, network.PrivateNetworkId.ToString()))
            Next
            ' The virtual server's mail templates: the custom mail templates, by their keys.
            For Each list In TemplateLists
                list.Items.Clear()
                list.Items.Add(New ListItem(String.Empty, String.Empty))
                For Each template As CustomMailTemplate In CustomMailTemplate.GetCustomMailTemplates(1)
                    list.Items.Add(New ListItem(template.Name, template.UniqueKeyValue))
                Next
            Next
        End Sub

        ''' <summary>
        ''' Shows the server's values in the controls.
        ''' </summary>
        Protected Sub LoadServer(svr As Server)
            TextBoxServerName.Text = svr.Name
            CheckBoxEnabled.Checked = svr.Enabled
            CheckBoxIsMaster.Checked = svr.IsMaster
            CheckBoxDisableUpdates.Checked = svr.DisableUpdates
            TextBoxPrimaryIp.Text = svr.PrimaryIp
            TextBoxFirewallIp.Text = svr.FirewallIp
            TextBoxPrivateNetworkIp.Text = svr.PrivateNetworkIp
            NumericTextBoxStandardPort.Value = svr.StandardPort
            NumericTextBoxSecurePort.Value = svr.SecurePort
            CheckBoxBindAllIps.Checked = svr.BindAllIps
            CheckBoxWindowsFirewallSupport.Checked = svr.WindowsFirewallEnabled
            CheckBoxuPnPRouterSupport.Checked = svr.uPnPPortForwardingEnabled
            CheckBoxEnableBasicAuth.Checked = svr.ControlPanelEnableBasicAuth
            TextBoxRealm.Text = svr.ControlPanelRealm
            TextBoxLogOutUrl.Text = svr.ControlPanelLogOutUrl
            TextBoxBillingId.Text = svr.BillingId
            RadioButtonUseGlobalKeepAlive.Checked = svr.KeepAlive = KeepAlive.UseGlobal
            RadiotButtonEnableKeepAlive.Checked = svr.KeepAlive = KeepAlive.Enabled
            RadioButtonDisableKeepAlive.Checked = svr.KeepAlive = KeepAlive.Disabled
            SelectValue(DropDownListOperatingSystem, CInt(svr.OperatingSystem))
            SelectValue(DropDownListBillingStatus, CInt(svr.BillingStatus))
            SelectValue(DropDownListMonitorPriority, CInt(svr.MonitorPriority))
            SelectValue(DropDownListPrivateNetwork, svr.PrivateNetworkId)
            If svr.RowStatus <> RowStatus.New Then SelectValue(DropDownListDatacenter, svr.DatacenterId)
            For i As Integer = 1 To 15
                CustomFieldBox(i).Text = CStr(CallByName(svr, "CustomField" & i, CallType.Get))
            Next
            TextBoxMySqlPluginServer.Text = svr.MySqlPluginIp
            TextBoxMySqlPluginRoot.Text = svr.MySqlPluginRoot
            TextBoxPluginPhpMyAdmin.Text = svr.MySqlPluginPhpMyAdmin
            CheckBoxMySqlPluginUseDatacenter.Checked = svr.MySqlPluginUseDatacenter
            TextBoxDCSyncUrl.Text = svr.DCSyncUrl
            TextBoxDCDownloadServer.Text = svr.DCDownloadServer
            TextBoxDCDownloadUser.Text = svr.DCDownloadUser
            Dim monitoring As VirtualServerMonitoringOptions = svr.VirtualServerMonitoringOptions
            NumericTextBoxVirtualServerCheckInterval.Value = monitoring.CheckInterval \ 1000
            NumericTextBoxMaxMemoryDetections.Value = monitoring.MemoryLimitMaxDetections
            Dim templateIds As String() = {monitoring.MemoryLimitMailUserTemplateId, monitoring.MemoryLimitMailAdminTemplateId, monitoring.MemoryLimitMaxDetectionsUserTemplateId, monitoring.MemoryLimitMaxDetectionsAdminTemplateId}
            For i As Integer = 0 To TemplateLists.Length - 1
                If TemplateLists(i).Items.FindByValue(templateIds(i)) IsNot Nothing Then TemplateLists(i).SelectedValue = templateIds(i)
            Next
            ' Global settings, read by the SDK's web proxy support.
            TextBoxWebProxyIp.Text = SolneZa.SDK.Utility.GetDatabaseValue("WebProxyIpList", String.Empty)
            TextBoxWebProxyIpHeader.Text = SolneZa.SDK.Utility.GetDatabaseValue("WebProxyIpHeader", String.Empty)
            CheckBoxWebProxyDebug.Checked = SolneZa.SDK.Utility.GetDatabaseValue("WebProxyDebug", "false").Equals("true", StringComparison.InvariantCultureIgnoreCase)
            ' The certificate the server's monitor reads from its settings file, through its web services.
            If svr.RowStatus <> RowStatus.New Then
                Try
                    TextBoxCustomThumbPrint.Text = svr.ServerUtilitiesService.GetMonitorAppSetting("SolneZaCertThumbPrint")
                Catch ex As Exception
                End Try
            End If
            ViewState("CustomThumbPrint") = TextBoxCustomThumbPrint.Text
            If TabToolBar1 IsNot Nothing AndAlso TabToolBar1.ButtonDelete IsNot Nothing Then TabToolBar1.ButtonDelete.Visible = svr.RowStatus <> RowStatus.New
        End Sub

        ''' <summary>
        ''' Copies the values of the controls into the server.
        ''' </summary>
        Protected Sub ApplyServer(svr As Server)
            svr.Name = TextBoxServerName.Text.Trim()
            svr.Enabled = CheckBoxEnabled.Checked
            svr.IsMaster = CheckBoxIsMaster.Checked
            svr.DisableUpdates = CheckBoxDisableUpdates.Checked
            svr.PrimaryIp = TextBoxPrimaryIp.Text.Trim()
            svr.FirewallIp = TextBoxFirewallIp.Text.Trim()
            svr.PrivateNetworkIp = TextBoxPrivateNetworkIp.Text.Trim()
            svr.StandardPort = IntegerValue(NumericTextBoxStandardPort)
            svr.SecurePort = IntegerValue(NumericTextBoxSecurePort)
            svr.BindAllIps = CheckBoxBindAllIps.Checked
            svr.WindowsFirewallEnabled = CheckBoxWindowsFirewallSupport.Checked
            svr.uPnPPortForwardingEnabled = CheckBoxuPnPRouterSupport.Checked
            svr.ControlPanelEnableBasicAuth = CheckBoxEnableBasicAuth.Checked
            svr.ControlPanelRealm = TextBoxRealm.Text
            svr.ControlPanelLogOutUrl = TextBoxLogOutUrl.Text
            svr.BillingId = TextBoxBillingId.Text
            If RadiotButtonEnableKeepAlive.Checked Then
                svr.KeepAlive = KeepAlive.Enabled
            ElseIf RadioButtonDisableKeepAlive.Checked Then
                svr.KeepAlive = KeepAlive.Disabled
            Else
                svr.KeepAlive = KeepAlive.UseGlobal
            End If
            If DropDownListOperatingSystem.SelectedValue <> String.Empty Then svr.OperatingSystem = CType(CInt(DropDownListOperatingSystem.SelectedValue), SolneZa.SDK.Objects.OperatingSystem)
            If DropDownListBillingStatus.SelectedValue <> String.Empty Then svr.BillingStatus = CType(CInt(DropDownListBillingStatus.SelectedValue), BillingStatus)
            If DropDownListMonitorPriority.SelectedValue <> String.Empty Then svr.MonitorPriority = CType(CInt(DropDownListMonitorPriority.SelectedValue), ProcessPriorityClass)
            If DropDownListPrivateNetwork.SelectedValue <> String.Empty Then svr.PrivateNetworkId = CInt(DropDownListPrivateNetwork.SelectedValue)
            If DropDownListDatacenter.SelectedValue <> String.Empty AndAlso Not svr.IsVirtual Then svr.DatacenterId = CInt(DropDownListDatacenter.SelectedValue)
            For i As Integer = 1 To 15
                CallByName(svr, "CustomField" & i, CallType.Let, CustomFieldBox(i).Text)
            Next
            svr.MySqlPluginIp = TextBoxMySqlPluginServer.Text
            svr.MySqlPluginRoot = TextBoxMySqlPluginRoot.Text
            If TextBoxMySqlPluginPassword.Text <> String.Empty Then svr.MySqlPluginPassword = TextBoxMySqlPluginPassword.Text
            svr.MySqlPluginPhpMyAdmin = TextBoxPluginPhpMyAdmin.Text
            svr.MySqlPluginUseDatacenter = CheckBoxMySqlPluginUseDatacenter.Checked
            svr.DCSyncUrl = TextBoxDCSyncUrl.Text
            svr.DCDownloadServer = TextBoxDCDownloadServer.Text
            svr.DCDownloadUser = TextBoxDCDownloadUser.Text
            If TextBoxDCDownloadPassword.Text <> String.Empty Then svr.DCDownloadPassword = TextBoxDCDownloadPassword.Text
            Dim monitoring As VirtualServerMonitoringOptions = svr.VirtualServerMonitoringOptions
            monitoring.CheckInterval = IntegerValue(NumericTextBoxVirtualServerCheckInterval) * 1000
            monitoring.MemoryLimitMaxDetections = IntegerValue(NumericTextBoxMaxMemoryDetections)
            monitoring.MemoryLimitMailUserTemplateId = DropDownListMemoryLimitUserTemplate.SelectedValue
            monitoring.MemoryLimitMailAdminTemplateId = DropDownListMemoryLimitAdminTemplate.SelectedValue
            monitoring.MemoryLimitMaxDetectionsUserTemplateId = DropDownListMaxMemoryDetectionsUserTemplate.SelectedValue
            monitoring.MemoryLimitMaxDetectionsAdminTemplateId = DropDownListMaxMemoryDetectionsAdminTemplate.SelectedValue
            svr.VirtualServerMonitoringOptions = monitoring
        End Sub

        Private ReadOnly Property TemplateLists As SolneZa.SDK.Web.UI.DropDownList()
            Get
                Return {DropDownListMemoryLimitUserTemplate, DropDownListMemoryLimitAdminTemplate, DropDownListMaxMemoryDetectionsUserTemplate, DropDownListMaxMemoryDetectionsAdminTemplate}
            End Get
        End Property

        ''' <summary>
        ''' Saves the values of the controls to the selected server and shows the outcome.
        ''' </summary>
        Protected Function SaveServer() As Boolean
            Try
                ApplyServer(SelectedServer)
                If SelectedServer.ServerId < 1 Then SelectedServer.GenerateKey()
                SelectedServer.Save()
                SolneZa.SDK.Utility.SetDatabaseValue("WebProxyIpList", TextBoxWebProxyIp.Text.Trim())
                SolneZa.SDK.Utility.SetDatabaseValue("WebProxyIpHeader", TextBoxWebProxyIpHeader.Text.Trim())
                SolneZa.SDK.Utility.SetDatabaseValue("WebProxyDebug", CheckBoxWebProxyDebug.Checked.ToString().ToLowerInvariant())
                If TextBoxCustomThumbPrint.Text.Trim() <> CStr(ViewState("CustomThumbPrint")) Then SelectedServer.ServerUtilitiesService.SetMonitorAppSetting("SolneZaCertThumbPrint", TextBoxCustomThumbPrint.Text.Trim())
                ' The dynamic tabs (e.g. the FTP server's settings) save their part of the server.
                If Not DynamicControlCallback(New SolneZa.SDK.Web.UI.DynamicControlCallbackArgs("Save", SelectedServer)) Then Return False
                ShowMessage(SolneZa.SDK.Resources.Objects.Server.Message_Saved, Nothing)
                Return True
            Catch ex As Exception
                ShowMessage(SolneZa.SDK.Resources.Objects.Server.Message_SaveError, ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Deletes the selected server and shows the outcome.
        ''' </summary>
        Protected Function DeleteServer() As Boolean
            Try
                SelectedServer.Delete()
                Return True
            Catch ex As Exception
                ShowMessage(ex.Message, ex)
                Return False
            End Try
        End Function

        Private Sub ShowMessage(text As String, ex As Exception)
            If TabToolBar1 Is Nothing OrElse TabToolBar1.Message Is Nothing Then Return
            If ex Is Nothing Then
                TabToolBar1.Message.ShowMessage(text)
            Else
                TabToolBar1.Message.ShowErrorMessage(text, ex)
            End If
        End Sub

        Private Function CustomFieldBox(index As Integer) As SolneZa.SDK.Web.UI.TextBox
            Return {TextBoxCustomField1, TextBoxCustomField2, TextBoxCustomField3, TextBoxCustomField4, TextBoxCustomField5,
                    TextBoxCustomField6, TextBoxCustomField7, TextBoxCustomField8, TextBoxCustomField9, TextBoxCustomField10,
                    TextBoxCustomField11, TextBoxCustomField12, TextBoxCustomField13, TextBoxCustomField14, TextBoxCustomField15}(index - 1)
        End Function

        Private Shared Sub SelectValue(list As SolneZa.SDK.Web.UI.DropDownList, value As Integer)
            Dim item As ListItem = list.Items.FindByValue(value.ToString())
            If item IsNot Nothing Then list.SelectedValue = item.Value
        End Sub


        Private Shared Function IntegerValue(box As SolneZa.SDK.Web.UI.NumericTextBox) As Integer
            Return CInt(box.Value.GetValueOrDefault())
        End Function

    End Class
End Namespace
