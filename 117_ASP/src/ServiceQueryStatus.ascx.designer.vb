Option Strict On
Option Explicit On

Namespace ASP
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_servicequerystatus_ascx
        Inherits Global.Web.GameHosting.ServiceQueryStatus1

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceQueryStatus.ascx"
            If Not __initialized Then
                __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return DirectCast(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
            Dim ctrl As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
            Me.RadAjaxManager1 = ctrl
            ctrl.ID = "RadAjaxManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Global.Telerik.Web.UI.RadCodeBlock
            Dim ctrl As New Global.Telerik.Web.UI.RadCodeBlock()
            Me.RadCodeBlock1 = ctrl
            ctrl.ID = "RadCodeBlock1"
            ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderRadCodeBlock1))
            Return ctrl
        End Function

        Private Sub __RenderRadCodeBlock1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
            __w.Write(vbCrLf & "            <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "                function splitValues() {" & vbCrLf & "                    var protocols = $get('")
            __w.Write(Me.DropDownListQueryProtocol.ClientID)
            __w.Write("');" & vbCrLf & "                    if (protocols.value != ""ts2"" & protocols.value != ""ts3"") {" & vbCrLf & "                        var host = $get('")
            __w.Write(Me.TextBoxGameServerIp.ClientID)
            __w.Write("');" & vbCrLf & "                        var port = $find('")
            __w.Write(Me.NumericTextBoxQueryPort.ClientID)
            Me.WriteUTF8ResourceString(__w, 0, 381, True)
            __w.Write(Me.DropDownListQueryProtocol.ClientID)
            __w.Write("');" & vbCrLf & "                    if (protocols.value == ""ts2"" | protocols.value == ""ts3"") {" & vbCrLf & "                        var host = $get('")
            __w.Write(Me.TextBoxGameServerIp.ClientID)
            __w.Write("');" & vbCrLf & "                        var port = $find('")
            __w.Write(Me.NumericTextBoxQueryPort.ClientID)
            __w.Write("');" & vbCrLf & "                        var split = host.value.split(':');" & vbCrLf & "                        if (split.length != 2) {" & vbCrLf & "                            host.focus();" & vbCrLf & "                            alert(""")
            __w.Write(Me.Message_TeamspeakHostnameFormat)
            __w.Write(""");" & vbCrLf & "                            return false;" & vbCrLf & "                        }" & vbCrLf & "                    }" & vbCrLf & "                    return true;" & vbCrLf & "                }" & vbCrLf & "            </script>" & vbCrLf & "            ")
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGameServerProtocol() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGameServerProtocol = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGameServerProtocol"
            ctrl.EnableViewState = False
            ctrl.Text = "Query Protocol:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>                    " & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListQueryProtocol() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListQueryProtocol = ctrl
            ctrl.SkinID = "DropDownList"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DropDownListQueryProtocol"
            ctrl.DefaultFocus = True
            ctrl.ToolTip = "Select the type of query used to get the status of the game server."
            ctrl.TabIndex = 1S
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td rowspan=""3"" valign=""middle"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlButtonQuery() As Global.SolneZa.SDK.Web.UI.Button
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
            Me.ButtonQuery = ctrl
            ctrl.SkinID = "OKButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "ButtonQuery"
            ctrl.Text = "Query"
            ctrl.ValidationGroup = "QueryTool"
            ctrl.TabIndex = 4S
            ctrl.OnClientClick = "if(!validateQuery())return;"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGameServerIp() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGameServerIp = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGameServerIp"
            ctrl.EnableViewState = False
            ctrl.Text = "IP or Hostname:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxGameServerIp() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxGameServerIp = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxGameServerIp"
            ctrl.ToolTip = "Enter the game server's IP or hostname. <br/><b>To query Teamspeak virtual servers use this format: IP_OR_HOSTNAME:TELNET_PORT</b>"
            ctrl.TabIndex = 2S
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "splitValues();")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <div class=""Validator"">" & vbCrLf & "                            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorGameServerIp() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            Me.RequiredFieldValidatorGameServerIp = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RequiredFieldValidatorGameServerIp"
            ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ctrl.ControlToValidate = "TextBoxGameServerIp"
            ctrl.ValidationGroup = "QueryTool"
            ctrl.ErrorMessage = "The game server's IP is required."
            ctrl.SetFocusOnError = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGameServerQueryPort() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGameServerQueryPort = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGameServerQueryPort"
            ctrl.EnableViewState = False
            ctrl.Text = "Query Port:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxQueryPort() As Global.SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxQueryPort = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxQueryPort"
            ctrl.ToolTip = "Enter the game server's query port. <br/><b>To query Teamspeak virtual servers enter the port used to join the server.</b>"
            ctrl.TabIndex = 3S
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelQueryTool() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelQueryTool = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelQueryTool"
            ctrl.Visible = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControlRadCodeBlock1())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControlLabelGameServerProtocol())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            parser.AddParsedSubObject(Me.__BuildControlDropDownListQueryProtocol())
            parser.AddParsedSubObject(Me.__BuildControl__control7())
            parser.AddParsedSubObject(Me.__BuildControlButtonQuery())
            parser.AddParsedSubObject(Me.__BuildControl__control8())
            parser.AddParsedSubObject(Me.__BuildControlLabelGameServerIp())
            parser.AddParsedSubObject(Me.__BuildControl__control9())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxGameServerIp())
            parser.AddParsedSubObject(Me.__BuildControl__control10())
            parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorGameServerIp())
            parser.AddParsedSubObject(Me.__BuildControl__control11())
            parser.AddParsedSubObject(Me.__BuildControlLabelGameServerQueryPort())
            parser.AddParsedSubObject(Me.__BuildControl__control12())
            parser.AddParsedSubObject(Me.__BuildControlNumericTextBoxQueryPort())
            parser.AddParsedSubObject(Me.__BuildControl__control13())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabCurrentActivity() As Global.Telerik.Web.UI.RadTab
            Dim ctrl As New Global.Telerik.Web.UI.RadTab()
            Me.TabCurrentActivity = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Current Activity"
            ctrl.PageViewID = "PageViewPlayers"
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabCurrentActivity")
            ctrl.Selected = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabVariables() As Global.Telerik.Web.UI.RadTab
            Dim ctrl As New Global.Telerik.Web.UI.RadTab()
            Me.TabVariables = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Server Variables"
            ctrl.PageViewID = "PageViewVariables"
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabVariables")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabHistoricalData() As Global.Telerik.Web.UI.RadTab
            Dim ctrl As New Global.Telerik.Web.UI.RadTab()
            Me.TabHistoricalData = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Text = "Graphs/History"
            ctrl.PageViewID = "PageViewHistoricalData"
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabHistoricalData")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
            __ctrl.Add(Me.__BuildControlTabCurrentActivity())
            __ctrl.Add(Me.__BuildControlTabVariables())
            __ctrl.Add(Me.__BuildControlTabHistoricalData())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStripQueryStatus() As Global.Telerik.Web.UI.RadTabStrip
            Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
            Me.RadTabStripQueryStatus = ctrl
            ctrl.SkinID = "RadTabStrip"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadTabStripQueryStatus"
            ctrl.MultiPageID = "RadMultiPageQueryStatus"
            ctrl.SelectedIndex = 2
            Me.__BuildControl__control15(ctrl.Tabs)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div style=""width:100%;position:relative;"">" & vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
            Me.TabToolBar1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "TabToolBar1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""FieldName"">" & vbCrLf & "                                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelRConCommand() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelRConCommand = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRConCommand"
            ctrl.Text = "Command:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""FieldValue"">" & vbCrLf & "                                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxRConCommand() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxRConCommand = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxRConCommand"
            ctrl.ToolTip = "Enter the command that you want to execute."
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "if(event.keyCode == 13){RConCommandEnter();event.cancelBubble = true;event.cancel = true;event.returnValue=false;return false;}")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        <div class=""Validator"">")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidatorRConCommand() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
            Me.RequiredFieldValidatorRConCommand = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RequiredFieldValidatorRConCommand"
            ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
            ctrl.ControlToValidate = "TextBoxRConCommand"
            ctrl.ValidationGroup = "RConCommand"
            ctrl.ErrorMessage = "The command is required."
            ctrl.SetFocusOnError = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelRConPassword() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelRConPassword = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelRConPassword"
            ctrl.Text = "Password:"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControl__control25())
            parser.AddParsedSubObject(Me.__BuildControlLabelRConPassword())
            parser.AddParsedSubObject(Me.__BuildControl__control26())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxRConPassword() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxRConPassword = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxRConPassword"
            ctrl.ToolTip = "Enter the rcon password."
            ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeydown", "if(event.keyCode == 13){RConCommandEnter();event.cancelBubble = true;event.cancel = true;event.returnValue=false;return false;}")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxSaveRConPassword() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxSaveRConPassword = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxSaveRConPassword"
            ctrl.Text = "Save"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControl__control28())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxRConPassword())
            parser.AddParsedSubObject(Me.__BuildControl__control29())
            parser.AddParsedSubObject(Me.__BuildControlCheckBoxSaveRConPassword())
            parser.AddParsedSubObject(Me.__BuildControl__control30())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control24())
            __ctrl.Add(Me.__BuildControl__control27())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRRConPassword() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRRConPassword = row
            row.ID = "TRRConPassword"
            Me.__BuildControl__control23(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td colspan=""2"" class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonExecuteCommand() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonExecuteCommand = ctrl
            ctrl.SkinID = "LinkButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LinkButtonExecuteCommand"
            ctrl.Text = "[ Execute ]"
            ctrl.ValidationGroup = "RConCommand"
            ctrl.DisableOnSubmit = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkCancel() As Global.SolneZa.SDK.Web.UI.HyperLink
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLinkCancel = ctrl
            ctrl.SkinID = "HyperLinkCommand"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "HyperLinkCancel"
            ctrl.NavigateUrl = "javascript: void ShowRConDialog();"
            ctrl.Text = "[ Cancel ]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td align=""center"">" & vbCrLf & "                            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMessageRCon() As Global.SolneZa.SDK.Web.UI.Message
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Message()
            Me.MessageRCon = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "MessageRCon"
            ctrl.UseToolTip = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "                ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelRConContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelRConContainer = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelRConContainer"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control19())
            parser.AddParsedSubObject(Me.__BuildControlLabelRConCommand())
            parser.AddParsedSubObject(Me.__BuildControl__control20())
            parser.AddParsedSubObject(Me.__BuildControlTextBoxRConCommand())
            parser.AddParsedSubObject(Me.__BuildControl__control21())
            parser.AddParsedSubObject(Me.__BuildControlRequiredFieldValidatorRConCommand())
            parser.AddParsedSubObject(Me.__BuildControl__control22())
            parser.AddParsedSubObject(Me.__BuildControlTRRConPassword())
            parser.AddParsedSubObject(Me.__BuildControl__control31())
            parser.AddParsedSubObject(Me.__BuildControlLinkButtonExecuteCommand())
            parser.AddParsedSubObject(Me.__BuildControl__control32())
            parser.AddParsedSubObject(Me.__BuildControlHyperLinkCancel())
            parser.AddParsedSubObject(Me.__BuildControl__control33())
            parser.AddParsedSubObject(Me.__BuildControlMessageRCon())
            parser.AddParsedSubObject(Me.__BuildControl__control34())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelRCon() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelRCon = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelRCon"
            ctrl.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
            ctrl.Visible = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control18())
            parser.AddParsedSubObject(Me.__BuildControlPanelRConContainer())
            parser.AddParsedSubObject(Me.__BuildControl__control35())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""4"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelName() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelName = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelName"
            ctrl.EnableViewState = False
            ctrl.Text = "Name:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"" colspan=""3"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelNameDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelNameDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelNameDisplay"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelMap() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelMap = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelMap"
            ctrl.EnableViewState = False
            ctrl.Text = "Map:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelMapDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelMapDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelMapDisplay"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTDMapDisplay() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            Me.TDMapDisplay = cell
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            cell.ID = "TDMapDisplay"
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControl__control41())
            parser.AddParsedSubObject(Me.__BuildControlLabelMapDisplay())
            parser.AddParsedSubObject(Me.__BuildControl__control42())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGameType() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGameType = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGameType"
            ctrl.EnableViewState = False
            ctrl.Text = "Game Type:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGameTypeDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGameTypeDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGameTypeDisplay"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelPlayers() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelPlayers = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelPlayers"
            ctrl.EnableViewState = False
            ctrl.Text = "Players:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelMaxPlayers() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelMaxPlayers = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelMaxPlayers"
            ctrl.EnableViewState = False
            ctrl.Text = "Max Players:"
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelPlayersDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelPlayersDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelPlayersDisplay"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelPublicPrivate() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelPublicPrivate = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelPublicPrivate"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSpectators() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelSpectators = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelSpectators"
            ctrl.EnableViewState = False
            ctrl.Text = "Spectators:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelSpectatorsDisplay() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelSpectatorsDisplay = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelSpectatorsDisplay"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""4"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelStatusSummary() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelStatusSummary = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelStatusSummary"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control37())
            parser.AddParsedSubObject(Me.__BuildControlLabelName())
            parser.AddParsedSubObject(Me.__BuildControl__control38())
            parser.AddParsedSubObject(Me.__BuildControlLabelNameDisplay())
            parser.AddParsedSubObject(Me.__BuildControl__control39())
            parser.AddParsedSubObject(Me.__BuildControlLabelMap())
            parser.AddParsedSubObject(Me.__BuildControl__control40())
            parser.AddParsedSubObject(Me.__BuildControlTDMapDisplay())
            parser.AddParsedSubObject(Me.__BuildControl__control43())
            parser.AddParsedSubObject(Me.__BuildControlLabelGameType())
            parser.AddParsedSubObject(Me.__BuildControl__control44())
            parser.AddParsedSubObject(Me.__BuildControlLabelGameTypeDisplay())
            parser.AddParsedSubObject(Me.__BuildControl__control45())
            parser.AddParsedSubObject(Me.__BuildControlLabelPlayers())
            parser.AddParsedSubObject(Me.__BuildControl__control46())
            parser.AddParsedSubObject(Me.__BuildControlLabelMaxPlayers())
            parser.AddParsedSubObject(Me.__BuildControl__control47())
            parser.AddParsedSubObject(Me.__BuildControlLabelPlayersDisplay())
            parser.AddParsedSubObject(Me.__BuildControl__control48())
            parser.AddParsedSubObject(Me.__BuildControlLabelPublicPrivate())
            parser.AddParsedSubObject(Me.__BuildControl__control49())
            parser.AddParsedSubObject(Me.__BuildControlLabelSpectators())
            parser.AddParsedSubObject(Me.__BuildControl__control50())
            parser.AddParsedSubObject(Me.__BuildControlLabelSpectatorsDisplay())
            parser.AddParsedSubObject(Me.__BuildControl__control51())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""display:block;"">" & vbCrLf & "    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control55(ByVal __ctrl As Global.Telerik.Web.UI.GridGroupingSettings)
            __ctrl.CaseSensitive = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control59(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(30.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control60(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As Global.Telerik.Web.UI.GridBoundColumn
            Dim column As New Global.Telerik.Web.UI.GridBoundColumn()
            column.DataField = "Name"
            column.HeaderText = "Player"
            column.UniqueName = "Name"
            column.HeaderStyle.Width = New Global.System.Web.UI.WebControls.Unit(30.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control59(column.HeaderStyle)
            Me.__BuildControl__control60(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control62(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As Global.Telerik.Web.UI.GridBoundColumn
            Dim column As New Global.Telerik.Web.UI.GridBoundColumn()
            column.DataField = "Score"
            column.HeaderText = "Score"
            column.UniqueName = "Score"
            column.HeaderStyle.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control62(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control64(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(50.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As Global.Telerik.Web.UI.GridBoundColumn
            Dim column As New Global.Telerik.Web.UI.GridBoundColumn()
            column.DataField = "Ping"
            column.HeaderText = "Ping"
            column.UniqueName = "Ping"
            column.HeaderStyle.Width = New Global.System.Web.UI.WebControls.Unit(50.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control64(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control57(ByVal __ctrl As Global.Telerik.Web.UI.GridColumnCollection)
            __ctrl.Add(Me.__BuildControl__control58())
            __ctrl.Add(Me.__BuildControl__control61())
            __ctrl.Add(Me.__BuildControl__control63())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As Global.Telerik.Web.UI.GridTableView)
            __ctrl.CommandItemDisplay = Global.Telerik.Web.UI.GridCommandItemDisplay.None
            __ctrl.CurrentResetPageIndexAction = Global.Telerik.Web.UI.GridResetPageIndexAction.SetPageIndexToFirst
            __ctrl.DataKeyNames = New String() {"Name"}
            Me.__BuildControl__control57(__ctrl.Columns)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control66(ByVal __ctrl As Global.Telerik.Web.UI.GridScrolling)
            __ctrl.AllowScroll = True
            __ctrl.UseStaticHeaders = True
            __ctrl.SaveScrollPosition = True
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(ByVal __ctrl As Global.Telerik.Web.UI.GridClientEvents)
            __ctrl.OnGridCreated = "GridCreated"
            __ctrl.OnRowMouseOver = "onRowMouseOverNoPointer"
            __ctrl.OnRowMouseOut = "onRowMouseOut"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control65(ByVal __ctrl As Global.Telerik.Web.UI.GridClientSettings)
            Me.__BuildControl__control66(__ctrl.Scrolling)
            Me.__BuildControl__control67(__ctrl.ClientEvents)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlGridPlayers() As Global.SolneZa.SDK.Web.UI.RadGrid
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadGrid()
            Me.GridPlayers = ctrl
            ctrl.SkinID = "SimpleGrid"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "GridPlayers"
            ctrl.AutoGenerateColumns = False
            ctrl.GridLines = Global.System.Web.UI.WebControls.GridLines.None
            ctrl.EnableLinqExpressions = False
            ctrl.AllowFilteringByColumn = False
            ctrl.AllowSorting = False
            Me.__BuildControl__control55(ctrl.GroupingSettings)
            Me.__BuildControl__control56(ctrl.MasterTableView)
            Me.__BuildControl__control65(ctrl.ClientSettings)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewPlayers() As Global.Telerik.Web.UI.RadPageView
            Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
            Me.PageViewPlayers = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewPlayers"
            ctrl.Selected = True
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow:hidden;")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control54())
            parser.AddParsedSubObject(Me.__BuildControlGridPlayers())
            parser.AddParsedSubObject(Me.__BuildControl__control68())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control69() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control72(ByVal __ctrl As Global.Telerik.Web.UI.GridPdfSettings)
            __ctrl.FontType = Global.Telerik.Web.Apoc.Render.Pdf.FontType.Subset
            __ctrl.PaperSize = Global.Telerik.Web.UI.GridPaperSize.Letter
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control73(ByVal __ctrl As Global.Telerik.Web.UI.GridExcelSettings)
            __ctrl.Format = Global.Telerik.Web.UI.GridExcelExportFormat.Html
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control74(ByVal __ctrl As Global.Telerik.Web.UI.GridCsvSettings)
            __ctrl.ColumnDelimiter = Global.Telerik.Web.UI.GridCsvDelimiter.Comma
            __ctrl.RowDelimiter = Global.Telerik.Web.UI.GridCsvDelimiter.NewLine
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control71(ByVal __ctrl As Global.Telerik.Web.UI.GridExportSettings)
            Me.__BuildControl__control72(__ctrl.Pdf)
            Me.__BuildControl__control73(__ctrl.Excel)
            Me.__BuildControl__control74(__ctrl.Csv)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control77(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As Global.Telerik.Web.UI.GridExpandColumn
            Dim column As New Global.Telerik.Web.UI.GridExpandColumn()
            column.CurrentFilterFunction = Global.Telerik.Web.UI.GridKnownFunction.NoFilter
            column.FilterListOptions = Global.Telerik.Web.UI.GridFilterListOptions.VaryByDataType
            column.Resizable = False
            column.Visible = False
            Me.__BuildControl__control77(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control79(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As Global.Telerik.Web.UI.GridRowIndicatorColumn
            Dim column As New Global.Telerik.Web.UI.GridRowIndicatorColumn()
            column.CurrentFilterFunction = Global.Telerik.Web.UI.GridKnownFunction.NoFilter
            column.FilterListOptions = Global.Telerik.Web.UI.GridFilterListOptions.VaryByDataType
            column.Visible = False
            Me.__BuildControl__control79(column.HeaderStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control82(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control83(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As Global.Telerik.Web.UI.GridBoundColumn
            Dim column As New Global.Telerik.Web.UI.GridBoundColumn()
            column.DataField = "Key"
            column.HeaderText = "Name"
            column.UniqueName = "Name"
            column.HeaderStyle.Width = New Global.System.Web.UI.WebControls.Unit(20.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control82(column.HeaderStyle)
            Me.__BuildControl__control83(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelValue"
            ctrl.HtmlEncode = True
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control87
            Return ctrl
        End Function

        Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As Global.System.EventArgs)
            Dim target As Global.SolneZa.SDK.Web.UI.Label = DirectCast(sender, Global.SolneZa.SDK.Web.UI.Label)
            Dim container As Global.Telerik.Web.UI.GridItem = DirectCast(target.BindingContainer, Global.Telerik.Web.UI.GridItem)
            target.Text = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(container, "DataItem.Value"), Global.System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control88() As Global.System.Web.UI.LiteralControl
            Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control85(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control86())
            parser.AddParsedSubObject(Me.__BuildControl__control87())
            parser.AddParsedSubObject(Me.__BuildControl__control88())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control89(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(80.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control90(ByVal __ctrl As Global.System.Web.UI.WebControls.TableItemStyle)
            __ctrl.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As Global.Telerik.Web.UI.GridTemplateColumn
            Dim column As New Global.Telerik.Web.UI.GridTemplateColumn()
            column.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control85), Nothing)
            column.DataField = "Value"
            column.HeaderText = "Value"
            column.UniqueName = "Value2"
            column.HeaderStyle.Width = New Global.System.Web.UI.WebControls.Unit(80.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
            Me.__BuildControl__control89(column.HeaderStyle)
            Me.__BuildControl__control90(column.ItemStyle)
            Return column
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control80(ByVal __ctrl As Global.Telerik.Web.UI.GridColumnCollection)
            __ctrl.Add(Me.__BuildControl__control81())
            __ctrl.Add(Me.__BuildControl__control84())
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control92(ByVal __ctrl As Global.Telerik.Web.UI.GridPopUpSettings)
            __ctrl.ScrollBars = Global.System.Web.UI.WebControls.ScrollBars.None
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control91(ByVal __ctrl As Global.Telerik.Web.UI.GridEditFormSettings)
            Me.__BuildControl__control92(__ctrl.PopUpSettings)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control75(ByVal __ctrl As Global.Telerik.Web.UI.GridTableView)
            __ctrl.CommandItemDisplay = Global.Telerik.Web.UI.GridCommandItemDisplay.None
            __ctrl.CurrentResetPageIndexAction = Global.Telerik.Web.UI.GridResetPageIndexAction.SetPageIndexToFirst
            __ctrl.Dir = Global.Telerik.Web.UI.GridTableTextDirection.LTR
            __ctrl.Frame = Global.Telerik.Web.UI.GridTableFrame.Border
            __ctrl.TableLayout = Global.Telerik.Web.UI.GridTableLayout.Auto
            __ctrl.ExpandCollapseColumn = Me.__BuildControl__control76()
            __ctrl.RowIndicatorColumn = Me.__BuildControl__control78()
            Me.__BuildControl__control80(__ctrl.Columns)
            Me.__BuildControl__control91(__ctrl.EditFormSettings)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control94(ByVal __ctrl As Global.Telerik.Web.UI.GridScrolling)
            __ctrl.AllowScroll = True
            __ctrl.UseStaticHeaders = True
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control95(ByVal __ctrl As Global.Telerik.Web.UI.GridClientEvents)
            __ctrl.OnGridCreated = "GridCreated"
            __ctrl.OnRowMouseOver = "onRowMouseOverNoPointer"
            __ctrl.OnRowMouseOut = "onRowMouseOut"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control93(ByVal __ctrl As Global.Telerik.Web.UI.GridClientSettings)
            Me.__BuildControl__control94(__ctrl.Scrolling)
            Me.__BuildControl__control95(__ctrl.ClientEvents)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlGridVariables() As Global.SolneZa.SDK.Web.UI.RadGrid
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadGrid()
            Me.GridVariables = ctrl
            ctrl.SkinID = "SimpleGrid"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "GridVariables"
            ctrl.AutoGenerateColumns = False
            ctrl.GridLines = Global.System.Web.UI.WebControls.GridLines.None
            ctrl.EnableLinqExpressions = False
            ctrl.AllowFilteringByColumn = False
            ctrl.AllowSorting = False
            Me.__BuildControl__control71(ctrl.ExportSettings)
            Me.__BuildControl__control75(ctrl.MasterTableView)
            Me.__BuildControl__control93(ctrl.ClientSettings)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewVariables() As Global.Telerik.Web.UI.RadPageView
            Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
            Me.PageViewVariables = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewVariables"
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow:hidden;")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control70())
            parser.AddParsedSubObject(Me.__BuildControlGridVariables())
            parser.AddParsedSubObject(Me.__BuildControl__control96())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""4"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGraphDate() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGraphDate = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGraphDate"
            ctrl.EnableViewState = False
            ctrl.Text = "Date:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td class=""FieldValue"" colspan=""4"">" & vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonGraphToday() As Global.SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonGraphToday = ctrl
            ctrl.SkinID = "RadioButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonGraphToday"
            ctrl.Text = "Today"
            ctrl.GroupName = "GraphType"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonGraphYesterday() As Global.SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonGraphYesterday = ctrl
            ctrl.SkinID = "RadioButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonGraphYesterday"
            ctrl.Text = "Yesterday"
            ctrl.GroupName = "GraphType"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonGraphLast7() As Global.SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonGraphLast7 = ctrl
            ctrl.SkinID = "RadioButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonGraphLast7"
            ctrl.Text = "Last 7 days"
            ctrl.GroupName = "GraphType"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control103() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonGraphLast30() As Global.SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonGraphLast30 = ctrl
            ctrl.SkinID = "RadioButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonGraphLast30"
            ctrl.Text = "Last 30 days"
            ctrl.GroupName = "GraphType"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonGraphCustomDates() As Global.SolneZa.SDK.Web.UI.RadioButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
            Me.RadioButtonGraphCustomDates = ctrl
            ctrl.SkinID = "RadioButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadioButtonGraphCustomDates"
            ctrl.Text = "Custom"
            ctrl.GroupName = "GraphType"
            ctrl.AutoPostBack = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control105() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGraphFrom() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGraphFrom = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGraphFrom"
            ctrl.EnableViewState = False
            ctrl.Text = "From:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControlLabelGraphFrom())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDateTimeGraphStart() As interface_base_usercontrols_objectselection_datetime_ascx
            Dim ctrl As New interface_base_usercontrols_objectselection_datetime_ascx()
            Me.DateTimeGraphStart = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "DateTimeGraphStart"
            ctrl.AllowOldDates = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControlDateTimeGraphStart())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelGraphTo() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGraphTo = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelGraphTo"
            ctrl.EnableViewState = False
            ctrl.Text = "To: "
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControlLabelGraphTo())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDateTimeGraphEnd() As interface_base_usercontrols_objectselection_datetime_ascx
            Dim ctrl As New interface_base_usercontrols_objectselection_datetime_ascx()
            Me.DateTimeGraphEnd = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "DateTimeGraphEnd"
            ctrl.AllowOldDates = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControl__control111())
            parser.AddParsedSubObject(Me.__BuildControlDateTimeGraphEnd())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("[ View ]")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonViewGraphs() As Global.SolneZa.SDK.Web.UI.LinkButton
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonViewGraphs = ctrl
            ctrl.SkinID = "LinkButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LinkButtonViewGraphs"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control113())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As Global.System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
            DirectCast(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim parser As Global.System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(Me.__BuildControlLinkButtonViewGraphs())
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control106(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control107())
            __ctrl.Add(Me.__BuildControl__control108())
            __ctrl.Add(Me.__BuildControl__control109())
            __ctrl.Add(Me.__BuildControl__control110())
            __ctrl.Add(Me.__BuildControl__control112())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRDateRange() As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRDateRange = row
            row.ID = "TRDateRange"
            row.Visible = False
            Me.__BuildControl__control106(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""4"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                </table>" & vbCrLf & "                ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderGraphs() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderGraphs = ctrl
            ctrl.ID = "PlaceHolderGraphs"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelHistoricalData() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelHistoricalData = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelHistoricalData"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control99())
            parser.AddParsedSubObject(Me.__BuildControlLabelGraphDate())
            parser.AddParsedSubObject(Me.__BuildControl__control100())
            parser.AddParsedSubObject(Me.__BuildControlRadioButtonGraphToday())
            parser.AddParsedSubObject(Me.__BuildControl__control101())
            parser.AddParsedSubObject(Me.__BuildControlRadioButtonGraphYesterday())
            parser.AddParsedSubObject(Me.__BuildControl__control102())
            parser.AddParsedSubObject(Me.__BuildControlRadioButtonGraphLast7())
            parser.AddParsedSubObject(Me.__BuildControl__control103())
            parser.AddParsedSubObject(Me.__BuildControlRadioButtonGraphLast30())
            parser.AddParsedSubObject(Me.__BuildControl__control104())
            parser.AddParsedSubObject(Me.__BuildControlRadioButtonGraphCustomDates())
            parser.AddParsedSubObject(Me.__BuildControl__control105())
            parser.AddParsedSubObject(Me.__BuildControlTRDateRange())
            parser.AddParsedSubObject(Me.__BuildControl__control114())
            parser.AddParsedSubObject(Me.__BuildControlPlaceHolderGraphs())
            parser.AddParsedSubObject(Me.__BuildControl__control115())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl("        " & vbCrLf & "        ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewHistoricalData() As Global.Telerik.Web.UI.RadPageView
            Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
            Me.PageViewHistoricalData = ctrl
            ctrl.SkinID = "RadPageView"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PageViewHistoricalData"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control98())
            parser.AddParsedSubObject(Me.__BuildControlPanelHistoricalData())
            parser.AddParsedSubObject(Me.__BuildControl__control116())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control117() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageQueryStatus() As Global.Telerik.Web.UI.RadMultiPage
            Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
            Me.RadMultiPageQueryStatus = ctrl
            ctrl.SkinID = "RadMultiPage"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "RadMultiPageQueryStatus"
            ctrl.SelectedIndex = 2
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("DontChangeOverFlow", "true")
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control53())
            parser.AddParsedSubObject(Me.__BuildControlPageViewPlayers())
            parser.AddParsedSubObject(Me.__BuildControl__control69())
            parser.AddParsedSubObject(Me.__BuildControlPageViewVariables())
            parser.AddParsedSubObject(Me.__BuildControl__control97())
            parser.AddParsedSubObject(Me.__BuildControlPageViewHistoricalData())
            parser.AddParsedSubObject(Me.__BuildControl__control117())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control118() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf)
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelContainer = ctrl
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelContainer"
            ctrl.IsHeaderContainer = True
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControlPanelQueryTool())
            parser.AddParsedSubObject(Me.__BuildControl__control14())
            parser.AddParsedSubObject(Me.__BuildControlRadTabStripQueryStatus())
            parser.AddParsedSubObject(Me.__BuildControl__control16())
            parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
            parser.AddParsedSubObject(Me.__BuildControl__control17())
            parser.AddParsedSubObject(Me.__BuildControlPanelRCon())
            parser.AddParsedSubObject(Me.__BuildControl__control36())
            parser.AddParsedSubObject(Me.__BuildControlPanelStatusSummary())
            parser.AddParsedSubObject(Me.__BuildControl__control52())
            parser.AddParsedSubObject(Me.__BuildControlRadMultiPageQueryStatus())
            parser.AddParsedSubObject(Me.__BuildControl__control118())
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control119() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim ctrl As New Global.Telerik.Web.UI.RadScriptBlock()
            Me.RadScriptBlock1 = ctrl
            ctrl.ID = "RadScriptBlock1"
            ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderRadScriptBlock1))
            Return ctrl
        End Function

        Private Sub __RenderRadScriptBlock1(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function GridCreated(sender, args) {" & vbCrLf & "        SolneZa.LayoutManager.addHeaderResizeScript(""resizeGridToMaxHeight('"" + sender.get_id() + ""')"");" & vbCrLf & "    }" & vbCrLf & vbCrLf & "function ScrollPageViews(){" & vbCrLf & "    var multipage = $get(""")
            __w.Write(Me.RadMultiPageQueryStatus.ClientID)
            __w.Write(""");" & vbCrLf & "    //var pageview1 = $get(""")
            __w.Write(Me.PageViewPlayers.ClientID)
            __w.Write(""");" & vbCrLf & "    var pageview2 = $get(""")
            __w.Write(Me.PageViewVariables.ClientID)
            Me.WriteUTF8ResourceString(__w, 381, 364, True)
            __w.Write(Me.PanelRCon.ClientID)
            __w.Write("');" & vbCrLf & "    $get(""")
            __w.Write(Me.TextBoxRConCommand.ClientID)
            __w.Write(""").focus();" & vbCrLf & "}" & vbCrLf & vbCrLf & "function RConCommandEnter() {" & vbCrLf & "    window.location.href = $get(""")
            __w.Write(Me.LinkButtonExecuteCommand.ClientID)
            __w.Write(""").href;" & vbCrLf & "}" & vbCrLf & "</script>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control120() As Global.System.Web.UI.LiteralControl
            Return New Global.System.Web.UI.LiteralControl(vbCrLf)
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_servicequerystatus_ascx)
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(Me.__BuildControl__control2())
            parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
            parser.AddParsedSubObject(Me.__BuildControl__control119())
            parser.AddParsedSubObject(Me.__BuildControlRadScriptBlock1())
            parser.AddParsedSubObject(Me.__BuildControl__control120())
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
