Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_servicemove_ascx
    Inherits Global.Web.GameHosting.ServiceMove

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceMove.ascx"
        If Not __initialized Then
            __initialized = True
        End If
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

    Protected ReadOnly Property ApplicationInstance As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 552, 13, True})
        Return ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabConfig() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Me.TabConfig = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabConfig")
        ctrl.Text = "Configuration"
        ctrl.PageViewID = "PageViewConfig"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 722, 126, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabAdvanced() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Me.TabAdvanced = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabAdvanced")
        ctrl.Text = "Advanced"
        ctrl.PageViewID = "PageViewAdvanced"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 862, 125, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(__ctrl As Global.Telerik.Web.UI.RadTabCollection)
        __ctrl.Add(Me.__BuildControlTabConfig())
        __ctrl.Add(Me.__BuildControlTabAdvanced())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripMove() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStripMove = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStripMove"
        ctrl.MultiPageID = "RadMultiPageMove"
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control3(ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 565, 467, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1032, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1038, 50, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1088, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1215, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1314, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <table cellpadding=""0"" cellspacing=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName""></td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1374, 393, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxShowAllServers() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxShowAllServers = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxShowAllServers"
        ctrl.Text = "Show other operating systems"
        ctrl.AutoPostBack = True
        ctrl.ToolTip = "Addional steps may be required to start the service on a different operating system."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1767, 235, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2002, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMoveTo() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMoveTo = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelMoveTo"
        ctrl.EnableViewState = False
        ctrl.Text = "Move To:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2164, 157, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2321, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlServers1() As interface_base_usercontrols_objectselection_servers_ascx
        Dim ctrl As New interface_base_usercontrols_objectselection_servers_ascx()
        Me.Servers1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "Servers1"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("AddEmptyItem", "true")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("UseDefaultDataSource", "false")
        ctrl.AutoDataBind = False
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2431, 134, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2565, 30, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlServers2() As interface_base_usercontrols_objectselection_servers_ascx
        Dim ctrl As New interface_base_usercontrols_objectselection_servers_ascx()
        Me.Servers2 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "Servers2"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("AddEmptyItem", "true")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("UseDefaultDataSource", "false")
        ctrl.AutoDataBind = False
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2595, 134, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2729, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServerIp() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServerIp = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServerIp"
        ctrl.EnableViewState = False
        ctrl.Text = "Ip Address:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2891, 129, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3020, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListServerIps() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListServerIps = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListServerIps"
        ctrl.DataTextField = "IpAddress"
        ctrl.DataValueField = "IpAddress"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3130, 198, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName""></td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3328, 216, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxKeepOriginal() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxKeepOriginal = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxKeepOriginal"
        ctrl.Text = "Keep original service"
        ctrl.ToolTip = "If checked, the original service will not be deleted. You will have one service on each server with the same configuration."
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3544, 247, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3791, 30, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMoveReminder() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMoveReminder = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LabelMoveReminder"
        ctrl.Text = "Prevent Data Loss<br/>If the move task fails, start it again instead of creating a new task or check 'Keep original service'."
        ctrl.HtmlEncode = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3923, 251, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMoveReminder() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.MoveReminder = ctrl
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "StaticValidator")
        ctrl.ID = "MoveReminder"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "padding-top:5px;")
        ctrl.Visible = True
        Dim reminderLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelMoveReminder()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(reminderLabel)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3821, 359, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4180, 247, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelConfig() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelConfig = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelConfig"
        Dim tableStart As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxShowAllServers())
        parser.AddParsedSubObject(Me.__BuildControl__control9())
        parser.AddParsedSubObject(Me.__BuildControlLabelMoveTo())
        parser.AddParsedSubObject(Me.__BuildControl__control10())
        parser.AddParsedSubObject(Me.__BuildControlServers1())
        parser.AddParsedSubObject(Me.__BuildControl__control11())
        parser.AddParsedSubObject(Me.__BuildControlServers2())
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControlLabelServerIp())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControlDropDownListServerIps())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControlCheckBoxKeepOriginal())
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControlMoveReminder())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1324, 3122, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4446, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewConfig() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewConfig = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewConfig"
        ctrl.Selected = True
        Dim leadingText As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingText)
        parser.AddParsedSubObject(Me.__BuildControlPanelConfig())
        parser.AddParsedSubObject(Me.__BuildControl__control17())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1221, 3253, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4474, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4559, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4621, 339, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelScheduleMove() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelScheduleMove = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelScheduleMove"
        ctrl.EnableViewState = False
        ctrl.Text = "Move:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4960, 127, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5087, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonMoveNow() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonMoveNow = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonMoveNow"
        ctrl.Checked = True
        ctrl.GroupName = "MoveSchedule"
        ctrl.Text = "Now"
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5197, 157, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5354, 30, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonMoveTime() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonMoveTime = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonMoveTime"
        ctrl.GroupName = "MoveSchedule"
        ctrl.Text = "At the specified time"
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5384, 161, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5545, 162, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCreateTime() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCreateTime = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCreateTime"
        ctrl.EnableViewState = False
        ctrl.Text = "Move Time:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5707, 130, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5837, 110, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDateTimeMoveTime() As interface_base_usercontrols_objectselection_datetime_ascx
        Dim ctrl As New interface_base_usercontrols_objectselection_datetime_ascx()
        Me.DateTimeMoveTime = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "DateTimeMoveTime"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5947, 53, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "         ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6000, 252, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelAdvanced() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelAdvanced = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelAdvanced"
        Dim tableStart As System.Web.UI.LiteralControl = Me.__BuildControl__control20()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        parser.AddParsedSubObject(Me.__BuildControlLabelScheduleMove())
        parser.AddParsedSubObject(Me.__BuildControl__control21())
        parser.AddParsedSubObject(Me.__BuildControlRadioButtonMoveNow())
        parser.AddParsedSubObject(Me.__BuildControl__control22())
        parser.AddParsedSubObject(Me.__BuildControlRadioButtonMoveTime())
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        parser.AddParsedSubObject(Me.__BuildControlLabelCreateTime())
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControlDateTimeMoveTime())
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4569, 1702, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6271, 6, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewAdvanced() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewAdvanced = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewAdvanced"
        Dim leadingText As System.Web.UI.LiteralControl = Me.__BuildControl__control19()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingText)
        parser.AddParsedSubObject(Me.__BuildControlPanelAdvanced())
        parser.AddParsedSubObject(Me.__BuildControl__control26())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4480, 1819, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6299, 2, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageMove() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageMove = ctrl
        ctrl.SkinID = "RadMultiPage"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageMove"
        ctrl.SelectedIndex = 0
        ctrl.ScrollBars = Global.Telerik.Web.UI.MultiPageScrollBars.Auto
        Dim leadingText As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingText)
        parser.AddParsedSubObject(Me.__BuildControlPageViewConfig())
        parser.AddParsedSubObject(Me.__BuildControl__control18())
        parser.AddParsedSubObject(Me.__BuildControlPageViewAdvanced())
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1098, 5226, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6324, 2, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = ctrl
        ctrl.SkinID = "Panel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelContainer"
        ctrl.IsHeaderContainer = True
        Dim leadingText As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(leadingText)
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripMove())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageMove())
        parser.AddParsedSubObject(Me.__BuildControl__control28())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 459, 5886, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As interface_gamehosting_usercontrols_servicemove_ascx)
        Dim container As Global.SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelContainer()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(container)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
