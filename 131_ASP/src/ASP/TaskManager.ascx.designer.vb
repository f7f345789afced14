Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_taskscheduler_usercontrols_taskmanager_ascx
    Inherits Global.Web.TaskScheduler.TaskManager1

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/TaskScheduler/UserControls/TaskManager.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function taskManagerPageInit() {" & vbCrLf & "        SolneZa.LayoutManager.showPageLoadingCover(""body"");" & vbCrLf & "    }" & vbCrLf & "    if (window.FullScreenMode) {" & vbCrLf & "        taskManagerPageInit();" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 245, 225, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As AjaxUpdatedControl
        Dim updated As New AjaxUpdatedControl()
        updated.ControlID = "LinkButtonApply"
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As AjaxUpdatedControl
        Dim updated As New AjaxUpdatedControl()
        updated.ControlID = "RadSchedulerTasks"
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal ctrl As AjaxUpdatedControlsCollection)
        Dim first As AjaxUpdatedControl = __BuildControl__control6()
        ctrl.Add(first)
        Dim second As AjaxUpdatedControl = __BuildControl__control7()
        ctrl.Add(second)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As AjaxSetting
        Dim setting As New AjaxSetting()
        setting.AjaxControlID = "LinkButtonApply"
        __BuildControl__control5(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As AjaxUpdatedControl
        Dim updated As New AjaxUpdatedControl()
        updated.ControlID = "RadSchedulerTasks"
        Return updated
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal ctrl As AjaxUpdatedControlsCollection)
        Dim first As AjaxUpdatedControl = __BuildControl__control10()
        ctrl.Add(first)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As AjaxSetting
        Dim setting As New AjaxSetting()
        setting.AjaxControlID = "RadSchedulerTasks"
        __BuildControl__control9(setting.UpdatedControls)
        Return setting
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal ctrl As AjaxSettingsCollection)
        Dim first As AjaxSetting = __BuildControl__control4()
        ctrl.Add(first)
        Dim second As AjaxSetting = __BuildControl__control8()
        ctrl.Add(second)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManagerProxy1() As RadAjaxManagerProxy
        Dim proxy As New RadAjaxManagerProxy()
        RadAjaxManagerProxy1 = proxy
        proxy.ID = "RadAjaxManagerProxy1"
        __BuildControl__control3(proxy.AjaxSettings)
        Me.__PageInspector_SetTraceData(New Object() {proxy, Nothing, 470, 693, False})
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1163, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    </div>" & vbCrLf & "    <div style=""overflow:hidden;"" DontChangeOverFlow=""true"">" & vbCrLf & " ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1258, 88, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1508, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1605, 179, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMessage1() As SolneZa.SDK.Web.UI.Message
        Dim message As New SolneZa.SDK.Web.UI.Message()
        Message1 = message
        message.ApplyStyleSheetSkin(Me.Page)
        message.ID = "Message1"
        Me.__PageInspector_SetTraceData(New Object() {message, Nothing, 1784, 51, False})
        Return message
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1835, 122, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelTaskFilter() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelTaskFilter = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelTaskFilter"
        label.EnableViewState = False
        label.Text = "Task Filter:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 1957, 132, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                   ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2089, 85, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxNotExecuted() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxNotExecuted = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxNotExecuted"
        checkBox.Text = "Not executed"
        checkBox.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2174, 116, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                   ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2290, 21, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxExecuting() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxExecuting = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxExecuting"
        checkBox.Text = "Executing"
        checkBox.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2311, 111, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                   ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2422, 21, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCompleted() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCompleted = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCompleted"
        checkBox.Text = "Completed"
        checkBox.Checked = False
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2443, 112, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                   ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2555, 21, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCanceled() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCanceled = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCanceled"
        checkBox.Text = "Canceled"
        checkBox.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2576, 109, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                   ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2685, 21, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxError() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxError = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxError"
        checkBox.Text = "Error"
        checkBox.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 2706, 103, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2809, 41, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2906, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServer() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelServer = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServer"
        label.EnableViewState = False
        label.Text = "Server:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2928, 123, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3051, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServerLabel() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        TRServerLabel = cell
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        cell.ID = "TRServerLabel"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control22())
        parser.AddParsedSubObject(__BuildControlLabelServer())
        parser.AddParsedSubObject(__BuildControl__control23())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 2850, 224, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3074, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3145, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlServers1() As interface_base_usercontrols_objectselection_servers_ascx
        Dim servers As New interface_base_usercontrols_objectselection_servers_ascx()
        Servers1 = servers
        servers.InitializeAsUserControl(Me.Page)
        servers.ID = "Servers1"
        servers.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {servers, Nothing, 3167, 64, False})
        Return servers
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3231, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServers() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        TRServers = cell
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        cell.ID = "TRServers"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control25())
        parser.AddParsedSubObject(__BuildControlServers1())
        parser.AddParsedSubObject(__BuildControl__control26())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 3092, 162, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3254, 62, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelService() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelService = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelService"
        label.EnableViewState = False
        label.Text = "Service:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3316, 125, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3441, 86, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListServices() As SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListServices = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListServices"
        Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 3527, 114, False})
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    &nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3641, 91, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonApply() As SolneZa.SDK.Web.UI.LinkButton
        Dim button As New SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonApply = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonApply"
        button.Text = "[ Apply ]"
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 3732, 98, False})
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3830, 191, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPane1() As RadPane
        Dim pane As New RadPane()
        RadPane1 = pane
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane1"
        pane.Scrolling = SplitterPaneScrolling.None
        pane.Locked = True
        pane.Height = New System.Web.UI.WebControls.Unit(56.0, System.Web.UI.WebControls.UnitType.Pixel)
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(__BuildControl__control14())
        parser.AddParsedSubObject(__BuildControlMessage1())
        parser.AddParsedSubObject(__BuildControl__control15())
        parser.AddParsedSubObject(__BuildControlLabelTaskFilter())
        parser.AddParsedSubObject(__BuildControl__control16())
        parser.AddParsedSubObject(__BuildControlCheckBoxNotExecuted())
        parser.AddParsedSubObject(__BuildControl__control17())
        parser.AddParsedSubObject(__BuildControlCheckBoxExecuting())
        parser.AddParsedSubObject(__BuildControl__control18())
        parser.AddParsedSubObject(__BuildControlCheckBoxCompleted())
        parser.AddParsedSubObject(__BuildControl__control19())
        parser.AddParsedSubObject(__BuildControlCheckBoxCanceled())
        parser.AddParsedSubObject(__BuildControl__control20())
        parser.AddParsedSubObject(__BuildControlCheckBoxError())
        parser.AddParsedSubObject(__BuildControl__control21())
        parser.AddParsedSubObject(__BuildControlTRServerLabel())
        parser.AddParsedSubObject(__BuildControl__control24())
        parser.AddParsedSubObject(__BuildControlTRServers())
        parser.AddParsedSubObject(__BuildControl__control27())
        parser.AddParsedSubObject(__BuildControlLabelService())
        parser.AddParsedSubObject(__BuildControl__control28())
        parser.AddParsedSubObject(__BuildControlDropDownListServices())
        parser.AddParsedSubObject(__BuildControl__control29())
        parser.AddParsedSubObject(__BuildControlLinkButtonApply())
        parser.AddParsedSubObject(__BuildControl__control30())
        Me.__PageInspector_SetTraceData(New Object() {pane, Nothing, 1514, 2525, False})
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4039, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "       ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4125, 9, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal ctrl As TimelineViewSettings)
        ctrl.UserSelectable = False
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal ctrl As SchedulerStrings)
        ctrl.ConfirmDeleteText = "Are you sure you want to delete this task?"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSchedulerTasks() As RadScheduler
        Dim scheduler As New RadScheduler()
        RadSchedulerTasks = scheduler
        scheduler.SkinID = "RadScheduler"
        scheduler.ApplyStyleSheetSkin(Me.Page)
        scheduler.ID = "RadSchedulerTasks"
        scheduler.DataEndField = "FilterTimeUtc"
        scheduler.DataKeyField = "TaskId"
        scheduler.DataStartField = "FilterTimeUtc"
        scheduler.DataSubjectField = "Name"
        scheduler.Height = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Percentage)
        scheduler.SelectedView = SchedulerViewType.DayView
        scheduler.Localization.ConfirmDeleteText = "Are you sure you want to delete this task?"
        scheduler.OnClientAppointmentClick = "OnClientAppointmentClick"
        scheduler.AllowEdit = False
        scheduler.AllowInsert = False
        scheduler.ShowFullTime = True
        scheduler.ShowFooter = False
        scheduler.ShowAllDayRow = False
        __BuildControl__control33(scheduler.TimelineView)
        __BuildControl__control34(scheduler.Localization)
        Me.__PageInspector_SetTraceData(New Object() {scheduler, Nothing, 4134, 646, False})
        Return scheduler
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4780, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPane2() As RadPane
        Dim pane As New RadPane()
        RadPane2 = pane
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPane2"
        pane.Scrolling = SplitterPaneScrolling.None
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(__BuildControl__control32())
        parser.AddParsedSubObject(__BuildControlRadSchedulerTasks())
        parser.AddParsedSubObject(__BuildControl__control35())
        Me.__PageInspector_SetTraceData(New Object() {pane, Nothing, 4045, 759, False})
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4804, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSplitter1() As RadSplitter
        Dim splitter As New RadSplitter()
        RadSplitter1 = splitter
        splitter.SkinID = "RadSplitter"
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter1"
        splitter.Orientation = System.Web.UI.WebControls.Orientation.Horizontal
        splitter.ResizeMode = SplitterResizeMode.EndPane
        splitter.BorderSize = 0
        splitter.VisibleDuringInit = False
        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(__BuildControl__control13())
        parser.AddParsedSubObject(__BuildControlRadPane1())
        parser.AddParsedSubObject(__BuildControl__control31())
        parser.AddParsedSubObject(__BuildControlRadPane2())
        parser.AddParsedSubObject(__BuildControl__control36())
        Me.__PageInspector_SetTraceData(New Object() {splitter, Nothing, 1346, 3482, False})
        Return splitter
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4828, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(__BuildControl__control12())
        parser.AddParsedSubObject(__BuildControlRadSplitter1())
        parser.AddParsedSubObject(__BuildControl__control37())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 1165, 3696, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<script type=""text/javascript"">   " & vbCrLf & "  function OnClientAppointmentClick(sender, eventArgs)" & vbCrLf & "  {" & vbCrLf & "      SolneZa.TaskManager.showTaskDialog(eventArgs.get_appointment().get_id());" & vbCrLf & "  }" & vbCrLf & "</script>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4861, 196, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As interface_taskscheduler_usercontrols_taskmanager_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(__BuildControlRadAjaxManagerProxy1())
        parser.AddParsedSubObject(__BuildControl__control11())
        parser.AddParsedSubObject(__BuildControlPanelContainer())
        parser.AddParsedSubObject(__BuildControl__control38())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
