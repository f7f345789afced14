Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
    Public Class interface_gamehosting_usercontrols_apisettings_ascx
        Inherits Web.GameHosting.ApiSettings

        Private Shared __initialized As Boolean

        Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ApiSettings.ascx"
            If (interface_gamehosting_usercontrols_apisettings_ascx.__initialized = False) Then
                interface_gamehosting_usercontrols_apisettings_ascx.__initialized = True
            End If
        End Sub

        Protected ReadOnly Property [Profile]() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return false
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance,global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
            Dim __ctrl As Global.Telerik.Web.UI.RadAjaxManagerProxy
            __ctrl = New Global.Telerik.Web.UI.RadAjaxManagerProxy()
            Me.RadAjaxManager1 = __ctrl
            __ctrl.ID = "RadAjaxManager1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 126, 138, False})
            Return __ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
            Dim helperClass As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If (Not (helperClass) Is Nothing) Then
                Return helperClass.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
            If (Not (__PageInspector_SetTraceDataMethod) Is Nothing) Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 264, 2, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 339, 229, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelServerSelection() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelServerSelection = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelServerSelection"
            __ctrl.Text = "Server Selection:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 568, 186, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 754, 60, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlDropDownListServerSelection() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListServerSelection = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListServerSelection"
            __ctrl.EnumAssembly = "SolneZa.GameHosting.SDK"
            __ctrl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.ServerSelectionMethod"
            __ctrl.ToolTip = "The method used to determine where the game and voice server will be installed.<p><b>Server with less slots</b>: The server with the least number of slots will be used.</p><p><b>Round robin</b>: The server with the longest time since the last game or voice server installation will be used.</p><p><b>CPU load balancing: </b>The server with the lowest peak CPU usage will be used.</p><p><b>Memory load balancing: </b>The server with the lowest peak memory usage will be used.</p>"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 814, 785, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName Top"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1599, 106, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelServers() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelServers = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelServers"
            __ctrl.Text = "Servers:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1705, 147, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1852, 64, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlListBoxServers() As Global.SolneZa.SDK.Web.UI.ListBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.ListBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.ListBox()
            Me.ListBoxServers = __ctrl
            __ctrl.SkinID = "ListBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "min-width:300px")
            __ctrl.ID = "ListBoxServers"
            __ctrl.DataTextField = "Name"
            __ctrl.DataValueField = "ServerId"
            __ctrl.SelectionMode = Global.System.Web.UI.WebControls.ListSelectionMode.Multiple
            __ctrl.Rows = 8
            __ctrl.ToolTip = "Select the servers where the game and voice servers will be created. If you select [All Servers] new servers will be selected automatically."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1916, 410, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2326, 102, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelTeamspeakServerSelection() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelTeamspeakServerSelection = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelTeamspeakServerSelection"
            __ctrl.Text = "Teamspeak Selection:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2428, 176, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2604, 64, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlDropDownListTeamspeakServerSelection() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListTeamspeakServerSelection = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListTeamspeakServerSelection"
            __ctrl.EnumAssembly = "SolneZa.GameHosting.SDK"
            __ctrl.EnumType = "SolneZa.GameHosting.SDK.Resources.Objects.ServerSelectionMethod"
            __ctrl.ToolTip = "The method used to determine where the Teamspeak voice server will be installed.<p><b>Server with less slots</b>: The Teamspeak server with the least number of slots will be used.</p><p><b>Round robin</b>: The Teamspeak server with the longest time since the last Teamspeak voice server installation will be used.</p><p>"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2668, 636, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName Top"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3304, 106, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelTeamspeakServers() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelTeamspeakServers = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelTeamspeakServers"
            __ctrl.Text = "Teamspeak Servers:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3410, 166, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3576, 64, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlListBoxTeamspeakServers() As Global.SolneZa.SDK.Web.UI.ListBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.ListBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.ListBox()
            Me.ListBoxTeamspeakServers = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "min-width:300px")
            __ctrl.ID = "ListBoxTeamspeakServers"
            __ctrl.DataTextField = "NameWithVersion"
            __ctrl.DataValueField = "TeamSpeakId"
            __ctrl.SelectionMode = Global.System.Web.UI.WebControls.ListSelectionMode.Multiple
            __ctrl.Rows = 8
            __ctrl.ToolTip = "Select the Teamspeak servers where the virtual servers will be created. If you select [All Teamspeak Servers] new Teamspeak servers will be selected automatically."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3640, 440, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4080, 158, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlCheckBoxFailIfServiceDoesNotExist() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxFailIfServiceDoesNotExist = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxFailIfServiceDoesNotExist"
            __ctrl.Checked = True
            __ctrl.Text = "Fail if delete command is sent for a service that does not exist"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4238, 182, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">" & vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4420, 158, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlCheckBoxFailIfServiceDoesNotExistSuspend() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxFailIfServiceDoesNotExistSuspend = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxFailIfServiceDoesNotExistSuspend"
            __ctrl.Checked = True
            __ctrl.Text = "Fail if suspend command is sent for a service that does not exist"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4578, 190, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4768, 159, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlPanelAdminSettings() As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
            __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelAdminSettings = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelAdminSettings"
            __ctrl.Visible = False
            Dim __ctrl1 As Global.System.Web.UI.LiteralControl
            __ctrl1 = Me.__BuildControl__control3()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
            __ctrl2 = Me.__BuildControlLabelServerSelection()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As Global.System.Web.UI.LiteralControl
            __ctrl3 = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl4 = Me.__BuildControlDropDownListServerSelection()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As Global.System.Web.UI.LiteralControl
            __ctrl5 = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.Label
            __ctrl6 = Me.__BuildControlLabelServers()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As Global.System.Web.UI.LiteralControl
            __ctrl7 = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.ListBox
            __ctrl8 = Me.__BuildControlListBoxServers()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As Global.System.Web.UI.LiteralControl
            __ctrl9 = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.Label
            __ctrl10 = Me.__BuildControlLabelTeamspeakServerSelection()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As Global.System.Web.UI.LiteralControl
            __ctrl11 = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl12 = Me.__BuildControlDropDownListTeamspeakServerSelection()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As Global.System.Web.UI.LiteralControl
            __ctrl13 = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(__ctrl13)
            Dim __ctrl14 As Global.SolneZa.SDK.Web.UI.Label
            __ctrl14 = Me.__BuildControlLabelTeamspeakServers()
            __parser.AddParsedSubObject(__ctrl14)
            Dim __ctrl15 As Global.System.Web.UI.LiteralControl
            __ctrl15 = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(__ctrl15)
            Dim __ctrl16 As Global.SolneZa.SDK.Web.UI.ListBox
            __ctrl16 = Me.__BuildControlListBoxTeamspeakServers()
            __parser.AddParsedSubObject(__ctrl16)
            Dim __ctrl17 As Global.System.Web.UI.LiteralControl
            __ctrl17 = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl17)
            Dim __ctrl18 As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl18 = Me.__BuildControlCheckBoxFailIfServiceDoesNotExist()
            __parser.AddParsedSubObject(__ctrl18)
            Dim __ctrl19 As Global.System.Web.UI.LiteralControl
            __ctrl19 = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl19)
            Dim __ctrl20 As Global.SolneZa.SDK.Web.UI.CheckBox
            __ctrl20 = Me.__BuildControlCheckBoxFailIfServiceDoesNotExistSuspend()
            __parser.AddParsedSubObject(__ctrl20)
            Dim __ctrl21 As Global.System.Web.UI.LiteralControl
            __ctrl21 = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(__ctrl21)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 266, 4680, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4946, 2, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5024, 229, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelGameServerPackage() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelGameServerPackage = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelGameServerPackage"
            __ctrl.Text = "Default Package for Game Services:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5253, 205, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5458, 60, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlDropDownListGameServerPackage() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListGameServerPackage = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListGameServerPackage"
            __ctrl.DataValueField = "UserPackageId"
            __ctrl.DataTextField = "PackageName"
            __ctrl.ToolTip = "The package used when creating a game service."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5518, 257, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5775, 84, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelVoiceServerPackage() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelVoiceServerPackage = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelVoiceServerPackage"
            __ctrl.Text = "Default Package for Voice Services:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5859, 207, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6066, 60, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlDropDownListVoiceServerPackage() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListVoiceServerPackage = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListVoiceServerPackage"
            __ctrl.DataValueField = "UserPackageId"
            __ctrl.DataTextField = "PackageName"
            __ctrl.ToolTip = "The package used when creating a voice service."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6126, 259, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldName"">")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6385, 84, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlLabelTeamSpeakServerPackage() As Global.SolneZa.SDK.Web.UI.Label
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
            __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
            Me.LabelTeamSpeakServerPackage = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelTeamSpeakServerPackage"
            __ctrl.Text = "Default Package for Teamspeak Services:"
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6469, 215, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td class=""FieldValue"">" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6684, 60, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlDropDownListTeamSpeakServerPackage() As Global.SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListTeamSpeakServerPackage = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListTeamSpeakServerPackage"
            __ctrl.DataValueField = "UserPackageId"
            __ctrl.DataTextField = "PackageName"
            __ctrl.ToolTip = "The package used when creating a Teamspeak service."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6744, 267, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
            Dim __ctrl As Global.System.Web.UI.LiteralControl
            __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7011, 159, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlPanelResellerSettings() As Global.SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
            __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelResellerSettings = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelResellerSettings"
            __ctrl.Visible = False
            Dim __ctrl1 As Global.System.Web.UI.LiteralControl
            __ctrl1 = Me.__BuildControl__control15()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
            __ctrl2 = Me.__BuildControlLabelGameServerPackage()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As Global.System.Web.UI.LiteralControl
            __ctrl3 = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl4 = Me.__BuildControlDropDownListGameServerPackage()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As Global.System.Web.UI.LiteralControl
            __ctrl5 = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.Label
            __ctrl6 = Me.__BuildControlLabelVoiceServerPackage()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As Global.System.Web.UI.LiteralControl
            __ctrl7 = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(__ctrl7)
            Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl8 = Me.__BuildControlDropDownListVoiceServerPackage()
            __parser.AddParsedSubObject(__ctrl8)
            Dim __ctrl9 As Global.System.Web.UI.LiteralControl
            __ctrl9 = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(__ctrl9)
            Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.Label
            __ctrl10 = Me.__BuildControlLabelTeamSpeakServerPackage()
            __parser.AddParsedSubObject(__ctrl10)
            Dim __ctrl11 As Global.System.Web.UI.LiteralControl
            __ctrl11 = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(__ctrl11)
            Dim __ctrl12 As Global.SolneZa.SDK.Web.UI.DropDownList
            __ctrl12 = Me.__BuildControlDropDownListTeamSpeakServerPackage()
            __parser.AddParsedSubObject(__ctrl12)
            Dim __ctrl13 As Global.System.Web.UI.LiteralControl
            __ctrl13 = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(__ctrl13)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4948, 2241, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_apisettings_ascx)
            Dim __ctrl1 As Global.Telerik.Web.UI.RadAjaxManagerProxy
            __ctrl1 = Me.__BuildControlRadAjaxManager1()
            Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Global.System.Web.UI.LiteralControl
            __ctrl2 = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As Global.SolneZa.SDK.Web.UI.Panel
            __ctrl3 = Me.__BuildControlPanelAdminSettings()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Global.System.Web.UI.LiteralControl
            __ctrl4 = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As Global.SolneZa.SDK.Web.UI.Panel
            __ctrl5 = Me.__BuildControlPanelResellerSettings()
            __parser.AddParsedSubObject(__ctrl5)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
