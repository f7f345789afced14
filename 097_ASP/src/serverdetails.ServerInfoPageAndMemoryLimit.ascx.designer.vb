Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_base_usercontrols_serverdetails_ascx
    Inherits Global.Web.Base.ServerDetails
    
    '''<summary>
    '''PlaceHolderDCOptions control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderDCOptions() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderDCOptions = __ctrl
        __ctrl.ID = "PlaceHolderDCOptions"
        __ctrl.Visible = false
        Dim __ctrl__control83 As Global.System.Web.UI.LiteralControl
        __ctrl__control83 = Me.__BuildControl__control83
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl__control83)
        Dim __ctrlLabelDatacenterLicenseConfiguration As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelDatacenterLicenseConfiguration = Me.__BuildControlLabelDatacenterLicenseConfiguration
        __parser.AddParsedSubObject(__ctrlLabelDatacenterLicenseConfiguration)
        Dim __ctrl__control84 As Global.System.Web.UI.LiteralControl
        __ctrl__control84 = Me.__BuildControl__control84
        __parser.AddParsedSubObject(__ctrl__control84)
        Dim __ctrlLabelDCSyncUrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelDCSyncUrl = Me.__BuildControlLabelDCSyncUrl
        __parser.AddParsedSubObject(__ctrlLabelDCSyncUrl)
        Dim __ctrl__control85 As Global.System.Web.UI.LiteralControl
        __ctrl__control85 = Me.__BuildControl__control85
        __parser.AddParsedSubObject(__ctrl__control85)
        Dim __ctrlTextBoxDCSyncUrl As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxDCSyncUrl = Me.__BuildControlTextBoxDCSyncUrl
        __parser.AddParsedSubObject(__ctrlTextBoxDCSyncUrl)
        Dim __ctrl__control86 As Global.System.Web.UI.LiteralControl
        __ctrl__control86 = Me.__BuildControl__control86
        __parser.AddParsedSubObject(__ctrl__control86)
        Dim __ctrlLabelDCDownloadServer As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelDCDownloadServer = Me.__BuildControlLabelDCDownloadServer
        __parser.AddParsedSubObject(__ctrlLabelDCDownloadServer)
        Dim __ctrl__control87 As Global.System.Web.UI.LiteralControl
        __ctrl__control87 = Me.__BuildControl__control87
        __parser.AddParsedSubObject(__ctrl__control87)
        Dim __ctrlTextBoxDCDownloadServer As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxDCDownloadServer = Me.__BuildControlTextBoxDCDownloadServer
        __parser.AddParsedSubObject(__ctrlTextBoxDCDownloadServer)
        Dim __ctrl__control88 As Global.System.Web.UI.LiteralControl
        __ctrl__control88 = Me.__BuildControl__control88
        __parser.AddParsedSubObject(__ctrl__control88)
        Dim __ctrlLabelDCDownloadUser As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelDCDownloadUser = Me.__BuildControlLabelDCDownloadUser
        __parser.AddParsedSubObject(__ctrlLabelDCDownloadUser)
        Dim __ctrl__control89 As Global.System.Web.UI.LiteralControl
        __ctrl__control89 = Me.__BuildControl__control89
        __parser.AddParsedSubObject(__ctrl__control89)
        Dim __ctrlTextBoxDCDownloadUser As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxDCDownloadUser = Me.__BuildControlTextBoxDCDownloadUser
        __parser.AddParsedSubObject(__ctrlTextBoxDCDownloadUser)
        Dim __ctrl__control90 As Global.System.Web.UI.LiteralControl
        __ctrl__control90 = Me.__BuildControl__control90
        __parser.AddParsedSubObject(__ctrl__control90)
        Dim __ctrlLabelDCDownloadPassword As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelDCDownloadPassword = Me.__BuildControlLabelDCDownloadPassword
        __parser.AddParsedSubObject(__ctrlLabelDCDownloadPassword)
        Dim __ctrl__control91 As Global.System.Web.UI.LiteralControl
        __ctrl__control91 = Me.__BuildControl__control91
        __parser.AddParsedSubObject(__ctrl__control91)
        Dim __ctrlTextBoxDCDownloadPassword As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxDCDownloadPassword = Me.__BuildControlTextBoxDCDownloadPassword
        __parser.AddParsedSubObject(__ctrlTextBoxDCDownloadPassword)
        Dim __ctrl__control92 As Global.System.Web.UI.LiteralControl
        __ctrl__control92 = Me.__BuildControl__control92
        __parser.AddParsedSubObject(__ctrl__control92)
        Dim __ctrlLabelInformation As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelInformation = Me.__BuildControlLabelInformation
        __parser.AddParsedSubObject(__ctrlLabelInformation)
        Dim __ctrl__control93 As Global.System.Web.UI.LiteralControl
        __ctrl__control93 = Me.__BuildControl__control93
        __parser.AddParsedSubObject(__ctrl__control93)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 21760, 3446, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control94() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 25206, 139, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''RecordInformation1 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRecordInformation1() As Global.ASP.interface_base_usercontrols_recordinformation_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_recordinformation_ascx
        __ctrl = New Global.ASP.interface_base_usercontrols_recordinformation_ascx
        Me.RecordInformation1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "RecordInformation1"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 25345, 86, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control95() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 25431, 149, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''PageViewServerInformation control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewServerInformation() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView
        __ctrl = New Global.Telerik.Web.UI.RadPageView
        Me.PageViewServerInformation = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewServerInformation"
        __ctrl.Selected = true
        Dim __ctrl__control7 As Global.System.Web.UI.LiteralControl
        __ctrl__control7 = Me.__BuildControl__control7
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl,Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl__control7)
        Dim __ctrlCheckBoxIsMaster As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrlCheckBoxIsMaster = Me.__BuildControlCheckBoxIsMaster
        __parser.AddParsedSubObject(__ctrlCheckBoxIsMaster)
        Dim __ctrl__control8 As Global.System.Web.UI.LiteralControl
        __ctrl__control8 = Me.__BuildControl__control8
        __parser.AddParsedSubObject(__ctrl__control8)
        Dim __ctrlCheckBoxEnabled As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrlCheckBoxEnabled = Me.__BuildControlCheckBoxEnabled
        __parser.AddParsedSubObject(__ctrlCheckBoxEnabled)
        Dim __ctrl__control9 As Global.System.Web.UI.LiteralControl
        __ctrl__control9 = Me.__BuildControl__control9
        __parser.AddParsedSubObject(__ctrl__control9)
        Dim __ctrlCheckBoxDisableUpdates As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrlCheckBoxDisableUpdates = Me.__BuildControlCheckBoxDisableUpdates
        __parser.AddParsedSubObject(__ctrlCheckBoxDisableUpdates)
        Dim __ctrl__control10 As Global.System.Web.UI.LiteralControl
        __ctrl__control10 = Me.__BuildControl__control10
        __parser.AddParsedSubObject(__ctrl__control10)
        Dim __ctrlLabelDatacenter As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelDatacenter = Me.__BuildControlLabelDatacenter
        __parser.AddParsedSubObject(__ctrlLabelDatacenter)
        Dim __ctrl__control11 As Global.System.Web.UI.LiteralControl
        __ctrl__control11 = Me.__BuildControl__control11
        __parser.AddParsedSubObject(__ctrl__control11)
        Dim __ctrlDropDownListDatacenter As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrlDropDownListDatacenter = Me.__BuildControlDropDownListDatacenter
        __parser.AddParsedSubObject(__ctrlDropDownListDatacenter)
        Dim __ctrl__control12 As Global.System.Web.UI.LiteralControl
        __ctrl__control12 = Me.__BuildControl__control12
        __parser.AddParsedSubObject(__ctrl__control12)
        Dim __ctrlLabelPrivateNetwork As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelPrivateNetwork = Me.__BuildControlLabelPrivateNetwork
        __parser.AddParsedSubObject(__ctrlLabelPrivateNetwork)
        Dim __ctrl__control13 As Global.System.Web.UI.LiteralControl
        __ctrl__control13 = Me.__BuildControl__control13
        __parser.AddParsedSubObject(__ctrl__control13)
        Dim __ctrlDropDownListPrivateNetwork As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrlDropDownListPrivateNetwork = Me.__BuildControlDropDownListPrivateNetwork
        __parser.AddParsedSubObject(__ctrlDropDownListPrivateNetwork)
        Dim __ctrl__control14 As Global.System.Web.UI.LiteralControl
        __ctrl__control14 = Me.__BuildControl__control14
        __parser.AddParsedSubObject(__ctrl__control14)
        Dim __ctrlLabelOperatingSystem As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelOperatingSystem = Me.__BuildControlLabelOperatingSystem
        __parser.AddParsedSubObject(__ctrlLabelOperatingSystem)
        Dim __ctrl__control15 As Global.System.Web.UI.LiteralControl
        __ctrl__control15 = Me.__BuildControl__control15
        __parser.AddParsedSubObject(__ctrl__control15)
        Dim __ctrlDropDownListOperatingSystem As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrlDropDownListOperatingSystem = Me.__BuildControlDropDownListOperatingSystem
        __parser.AddParsedSubObject(__ctrlDropDownListOperatingSystem)
        Dim __ctrl__control16 As Global.System.Web.UI.LiteralControl
        __ctrl__control16 = Me.__BuildControl__control16
        __parser.AddParsedSubObject(__ctrl__control16)
        Dim __ctrlLabelMonitorIp As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelMonitorIp = Me.__BuildControlLabelMonitorIp
        __parser.AddParsedSubObject(__ctrlLabelMonitorIp)
        Dim __ctrl__control17 As Global.System.Web.UI.LiteralControl
        __ctrl__control17 = Me.__BuildControl__control17
        __parser.AddParsedSubObject(__ctrl__control17)
        Dim __ctrlTextBoxPrimaryIp As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxPrimaryIp = Me.__BuildControlTextBoxPrimaryIp
        __parser.AddParsedSubObject(__ctrlTextBoxPrimaryIp)
        Dim __ctrl__control18 As Global.System.Web.UI.LiteralControl
        __ctrl__control18 = Me.__BuildControl__control18
        __parser.AddParsedSubObject(__ctrl__control18)
        Dim __ctrlRequiredFieldValidatorPrimaryIp As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        __ctrlRequiredFieldValidatorPrimaryIp = Me.__BuildControlRequiredFieldValidatorPrimaryIp
        __parser.AddParsedSubObject(__ctrlRequiredFieldValidatorPrimaryIp)
        Dim __ctrl__control19 As Global.System.Web.UI.LiteralControl
        __ctrl__control19 = Me.__BuildControl__control19
        __parser.AddParsedSubObject(__ctrl__control19)
        Dim __ctrlRegularExpressionValidatorPrimaryIp As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        __ctrlRegularExpressionValidatorPrimaryIp = Me.__BuildControlRegularExpressionValidatorPrimaryIp
        __parser.AddParsedSubObject(__ctrlRegularExpressionValidatorPrimaryIp)
        Dim __ctrl__control20 As Global.System.Web.UI.LiteralControl
        __ctrl__control20 = Me.__BuildControl__control20
        __parser.AddParsedSubObject(__ctrl__control20)
        Dim __ctrlLabelFirewallIp As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelFirewallIp = Me.__BuildControlLabelFirewallIp
        __parser.AddParsedSubObject(__ctrlLabelFirewallIp)
        Dim __ctrl__control21 As Global.System.Web.UI.LiteralControl
        __ctrl__control21 = Me.__BuildControl__control21
        __parser.AddParsedSubObject(__ctrl__control21)
        Dim __ctrlTextBoxFirewallIp As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxFirewallIp = Me.__BuildControlTextBoxFirewallIp
        __parser.AddParsedSubObject(__ctrlTextBoxFirewallIp)
        Dim __ctrl__control22 As Global.System.Web.UI.LiteralControl
        __ctrl__control22 = Me.__BuildControl__control22
        __parser.AddParsedSubObject(__ctrl__control22)
        Dim __ctrlRegularExpressionValidator1 As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        __ctrlRegularExpressionValidator1 = Me.__BuildControlRegularExpressionValidator1
        __parser.AddParsedSubObject(__ctrlRegularExpressionValidator1)
        Dim __ctrl__control23 As Global.System.Web.UI.LiteralControl
        __ctrl__control23 = Me.__BuildControl__control23
        __parser.AddParsedSubObject(__ctrl__control23)
        Dim __ctrlLabelPrivateNetworkIp As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelPrivateNetworkIp = Me.__BuildControlLabelPrivateNetworkIp
        __parser.AddParsedSubObject(__ctrlLabelPrivateNetworkIp)
        Dim __ctrl__control24 As Global.System.Web.UI.LiteralControl
        __ctrl__control24 = Me.__BuildControl__control24
        __parser.AddParsedSubObject(__ctrl__control24)
        Dim __ctrlTextBoxPrivateNetworkIp As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxPrivateNetworkIp = Me.__BuildControlTextBoxPrivateNetworkIp
        __parser.AddParsedSubObject(__ctrlTextBoxPrivateNetworkIp)
        Dim __ctrl__control25 As Global.System.Web.UI.LiteralControl
        __ctrl__control25 = Me.__BuildControl__control25
        __parser.AddParsedSubObject(__ctrl__control25)
        Dim __ctrlRegularExpressionValidatorPrivateNetworkIp As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        __ctrlRegularExpressionValidatorPrivateNetworkIp = Me.__BuildControlRegularExpressionValidatorPrivateNetworkIp
        __parser.AddParsedSubObject(__ctrlRegularExpressionValidatorPrivateNetworkIp)
        Dim __ctrl__control26 As Global.System.Web.UI.LiteralControl
        __ctrl__control26 = Me.__BuildControl__control26
        __parser.AddParsedSubObject(__ctrl__control26)
        Dim __ctrlLabelSecurePort As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelSecurePort = Me.__BuildControlLabelSecurePort
        __parser.AddParsedSubObject(__ctrlLabelSecurePort)
        Dim __ctrl__control27 As Global.System.Web.UI.LiteralControl
        __ctrl__control27 = Me.__BuildControl__control27
        __parser.AddParsedSubObject(__ctrl__control27)
        Dim __ctrlNumericTextBoxSecurePort As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrlNumericTextBoxSecurePort = Me.__BuildControlNumericTextBoxSecurePort
        __parser.AddParsedSubObject(__ctrlNumericTextBoxSecurePort)
        Dim __ctrl__control28 As Global.System.Web.UI.LiteralControl
        __ctrl__control28 = Me.__BuildControl__control28
        __parser.AddParsedSubObject(__ctrl__control28)
        Dim __ctrlLabelStandardPort As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelStandardPort = Me.__BuildControlLabelStandardPort
        __parser.AddParsedSubObject(__ctrlLabelStandardPort)
        Dim __ctrl__control29 As Global.System.Web.UI.LiteralControl
        __ctrl__control29 = Me.__BuildControl__control29
        __parser.AddParsedSubObject(__ctrl__control29)
        Dim __ctrlNumericTextBoxStandardPort As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrlNumericTextBoxStandardPort = Me.__BuildControlNumericTextBoxStandardPort
        __parser.AddParsedSubObject(__ctrlNumericTextBoxStandardPort)
        Dim __ctrl__control30 As Global.System.Web.UI.LiteralControl
        __ctrl__control30 = Me.__BuildControl__control30
        __parser.AddParsedSubObject(__ctrl__control30)
        Dim __ctrlCompareValidatorMonitorPorts As Global.SolneZa.SDK.Web.UI.CompareValidator
        __ctrlCompareValidatorMonitorPorts = Me.__BuildControlCompareValidatorMonitorPorts
        __parser.AddParsedSubObject(__ctrlCompareValidatorMonitorPorts)
        Dim __ctrl__control31 As Global.System.Web.UI.LiteralControl
        __ctrl__control31 = Me.__BuildControl__control31
        __parser.AddParsedSubObject(__ctrl__control31)
        Dim __ctrlCheckBoxBindAllIps As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrlCheckBoxBindAllIps = Me.__BuildControlCheckBoxBindAllIps
        __parser.AddParsedSubObject(__ctrlCheckBoxBindAllIps)
        Dim __ctrl__control32 As Global.System.Web.UI.LiteralControl
        __ctrl__control32 = Me.__BuildControl__control32
        __parser.AddParsedSubObject(__ctrl__control32)
        Dim __ctrlLabelName As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelName = Me.__BuildControlLabelName
        __parser.AddParsedSubObject(__ctrlLabelName)
        Dim __ctrl__control33 As Global.System.Web.UI.LiteralControl
        __ctrl__control33 = Me.__BuildControl__control33
        __parser.AddParsedSubObject(__ctrl__control33)
        Dim __ctrlTextBoxServerName As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxServerName = Me.__BuildControlTextBoxServerName
        __parser.AddParsedSubObject(__ctrlTextBoxServerName)
        Dim __ctrl__control34 As Global.System.Web.UI.LiteralControl
        __ctrl__control34 = Me.__BuildControl__control34
        __parser.AddParsedSubObject(__ctrl__control34)
        Dim __ctrlPlaceHolderBillingInfo As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrlPlaceHolderBillingInfo = Me.__BuildControlPlaceHolderBillingInfo
        __parser.AddParsedSubObject(__ctrlPlaceHolderBillingInfo)
        Dim __ctrl__control42 As Global.System.Web.UI.LiteralControl
        __ctrl__control42 = Me.__BuildControl__control42
        __parser.AddParsedSubObject(__ctrl__control42)
        Dim __ctrlTRMonitorAffinity As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrlTRMonitorAffinity = Me.__BuildControlTRMonitorAffinity
        __parser.AddParsedSubObject(__ctrlTRMonitorAffinity)
        Dim __ctrl__control51 As Global.System.Web.UI.LiteralControl
        __ctrl__control51 = Me.__BuildControl__control51
        __parser.AddParsedSubObject(__ctrl__control51)
        Dim __ctrlLabelMonitorPriority As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelMonitorPriority = Me.__BuildControlLabelMonitorPriority
        __parser.AddParsedSubObject(__ctrlLabelMonitorPriority)
        Dim __ctrl__control52 As Global.System.Web.UI.LiteralControl
        __ctrl__control52 = Me.__BuildControl__control52
        __parser.AddParsedSubObject(__ctrl__control52)
        Dim __ctrlDropDownListMonitorPriority As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrlDropDownListMonitorPriority = Me.__BuildControlDropDownListMonitorPriority
        __parser.AddParsedSubObject(__ctrlDropDownListMonitorPriority)
        Dim __ctrl__control53 As Global.System.Web.UI.LiteralControl
        __ctrl__control53 = Me.__BuildControl__control53
        __parser.AddParsedSubObject(__ctrl__control53)
        Dim __ctrlTRCustomThumbPrint As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrlTRCustomThumbPrint = Me.__BuildControlTRCustomThumbPrint
        __parser.AddParsedSubObject(__ctrlTRCustomThumbPrint)
        Dim __ctrl__control61 As Global.System.Web.UI.LiteralControl
        __ctrl__control61 = Me.__BuildControl__control61
        __parser.AddParsedSubObject(__ctrl__control61)
        Dim __ctrlLabelLetsEncryptSettings As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelLetsEncryptSettings = Me.__BuildControlLabelLetsEncryptSettings
        __parser.AddParsedSubObject(__ctrlLabelLetsEncryptSettings)
        Dim __ctrl__control62 As Global.System.Web.UI.LiteralControl
        __ctrl__control62 = Me.__BuildControl__control62
        __parser.AddParsedSubObject(__ctrl__control62)
        Dim __ctrlCheckBoxLetsEncryptEnabled As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrlCheckBoxLetsEncryptEnabled = Me.__BuildControlCheckBoxLetsEncryptEnabled
        __parser.AddParsedSubObject(__ctrlCheckBoxLetsEncryptEnabled)
        Dim __ctrl__control63 As Global.System.Web.UI.LiteralControl
        __ctrl__control63 = Me.__BuildControl__control63
        __parser.AddParsedSubObject(__ctrl__control63)
        Dim __ctrlLabelLetsEncryptDomain As Global.SolneZa.SDK.Web.UI.Label
        __ctrlLabelLetsEncryptDomain = Me.__BuildControlLabelLetsEncryptDomain
        __parser.AddParsedSubObject(__ctrlLabelLetsEncryptDomain)
        Dim __ctrl__control64 As Global.System.Web.UI.LiteralControl
        __ctrl__control64 = Me.__BuildControl__control64
        __parser.AddParsedSubObject(__ctrl__control64)
        Dim __ctrlTextBoxLetsEncryptDomain As Global.SolneZa.SDK.Web.UI.TextBox
        __ctrlTextBoxLetsEncryptDomain = Me.__BuildControlTextBoxLetsEncryptDomain
        __parser.AddParsedSubObject(__ctrlTextBoxLetsEncryptDomain)
        Dim __ctrl__control65 As Global.System.Web.UI.LiteralControl
        __ctrl__control65 = Me.__BuildControl__control65
        __parser.AddParsedSubObject(__ctrl__control65)
        Dim __ctrlRegularExpressionValidator2 As Global.SolneZa.SDK.Web.UI.RegularExpressionValidator
        __ctrlRegularExpressionValidator2 = Me.__BuildControlRegularExpressionValidator2
        __parser.AddParsedSubObject(__ctrlRegularExpressionValidator2)
        Dim __ctrl__control66 As Global.System.Web.UI.LiteralControl
        __ctrl__control66 = Me.__BuildControl__control66
        __parser.AddParsedSubObject(__ctrl__control66)
        Dim __ctrlPlaceHolderMySqlPlugin As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrlPlaceHolderMySqlPlugin = Me.__BuildControlPlaceHolderMySqlPlugin
        __parser.AddParsedSubObject(__ctrlPlaceHolderMySqlPlugin)
        Dim __ctrl__control82 As Global.System.Web.UI.LiteralControl
        __ctrl__control82 = Me.__BuildControl__control82
        __parser.AddParsedSubObject(__ctrl__control82)
        Dim __ctrlPlaceHolderDCOptions As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrlPlaceHolderDCOptions = Me.__BuildControlPlaceHolderDCOptions
        __parser.AddParsedSubObject(__ctrlPlaceHolderDCOptions)
        Dim __ctrl__control94 As Global.System.Web.UI.LiteralControl
        __ctrl__control94 = Me.__BuildControl__control94
        __parser.AddParsedSubObject(__ctrl__control94)
        Dim __ctrlRecordInformation1 As Global.ASP.interface_base_usercontrols_recordinformation_ascx
        __ctrlRecordInformation1 = Me.__BuildControlRecordInformation1
        __parser.AddParsedSubObject(__ctrlRecordInformation1)
        Dim __ctrl__control95 As Global.System.Web.UI.LiteralControl
        __ctrl__control95 = Me.__BuildControl__control95
        __parser.AddParsedSubObject(__ctrl__control95)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1935, 23667, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control96() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 25602, 6, true)
        Return __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control97() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 25706, 279, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LabelVirtualServerCheckInterval control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelVirtualServerCheckInterval() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelVirtualServerCheckInterval = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelVirtualServerCheckInterval"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Check Interval:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 25985, 151, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control98() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 26136, 86, true)
        Return __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control99(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)
        __ctrl.AllowRounding = true
    End Sub
    
    '''<summary>
    '''NumericTextBoxVirtualServerCheckInterval control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlNumericTextBoxVirtualServerCheckInterval() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxVirtualServerCheckInterval = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxVirtualServerCheckInterval"
        __ctrl.ToolTip = "The <b>seconds</b> between checks. The default is 1 minute (60 seconds). Set to " & _ 
            "0 to disable. The monitor must be restarted for the change to take effect."
        __ctrl.Value = CType(60,Double)
        __BuildControl__control99(CType(__ctrl.NumberFormat,Global.Telerik.Web.UI.NumberFormatSettings))
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 26222, 417, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control100() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 26639, 100, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LabelMemoryLimitActions control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMemoryLimitActions() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMemoryLimitActions = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelMemoryLimitActions"
        __ctrl.EnableViewState = false
        __ctrl.Text = "Memory Limit Actions:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 26739, 149, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control101() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 26888, 68, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''PlaceHolderMemoryLimitActions control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPlaceHolderMemoryLimitActions() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderMemoryLimitActions = __ctrl
        __ctrl.ID = "PlaceHolderMemoryLimitActions"
        __ctrl.FlagColumns = 4
        __ctrl.ToolTip = "The actions to take when the virtual server is using more memory than assigned."
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 26956, 228, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control102() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 27184, 122, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LabelMemoryLimitUserTemplate control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMemoryLimitUserTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMemoryLimitUserTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = false
        __ctrl.ID = "LabelMemoryLimitUserTemplate"
        __ctrl.Text = "User Mail Template:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 27306, 152, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control103() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 27458, 86, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''DropDownListMemoryLimitUserTemplate control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListMemoryLimitUserTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListMemoryLimitUserTemplate = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListMemoryLimitUserTemplate"
        __ctrl.DataTextField = "Name"
        __ctrl.DataValueField = "UniqueKeyValue"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 27544, 182, false)
        Return __ctrl
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control104() As Global.System.Web.UI.LiteralControl
    
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "            <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    ")
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 27726, 122, true)
        Return __ctrl
        
    End Function
    
    '''<summary>
    '''LabelMemoryLimitAdminTemplate control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMemoryLimitAdminTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMemoryLimitAdminTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = false
        __ctrl.ID = "LabelMemoryLimitAdminTemplate"
        __ctrl.Text = "Admin Mail Template:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 27848, 154, false)
        Return __ctrl
    End Function
    
End Class
End Namespace
