Option Strict On
Option Explicit On

Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
Public Class interface_gamehosting_usercontrols_servicelogviewer_ascx
    Inherits Global.Web.GameHosting.ServiceLogViewer1

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceLogViewer.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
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

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 330, 21, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters() As Object)
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTabServerLogs() As RadTab
        Dim tab As New RadTab()
        Me.TabServerLogs = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabServerLogs")
        tab.Text = "Server Logs"
        tab.PageViewID = "PageViewServerLogs"
        tab.PostBack = False
        Me.__PageInspector_SetTraceData(New Object() {tab, Nothing, 536, 153, False})
        Return tab
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTabServiceLogs() As RadTab
        Dim tab As New RadTab()
        Me.TabServiceLogs = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabServiceLogs")
        tab.Text = "Service Logs"
        tab.PageViewID = "PageViewServiceLogs"
        tab.PostBack = True
        Me.__PageInspector_SetTraceData(New Object() {tab, Nothing, 707, 155, False})
        Return tab
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As RadTabCollection)
        __ctrl.Add(Me.__BuildControlTabServerLogs())
        __ctrl.Add(Me.__BuildControlTabServiceLogs())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStripLogs() As RadTabStrip
        Dim tabStrip As New RadTabStrip()
        Me.RadTabStripLogs = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripLogs"
        tabStrip.MultiPageID = "RadMultiPageLogs"
        tabStrip.SelectedIndex = 0
        tabStrip.AutoPostBack = True
        Me.__BuildControl__control3(tabStrip.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {tabStrip, Nothing, 351, 564, False})
        Return tabStrip
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 915, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        toolBar.DisableBottomBorder = True
        Me.__PageInspector_SetTraceData(New Object() {toolBar, Nothing, 925, 77, False})
        Return toolBar
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1002, 18, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1119, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                <div style=""overflow:hidden;"" DontChangeOverFlow=""true"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1230, 96, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                       <! -- File links -->" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1947, 103, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As SolneZa.SDK.Web.UI.Image
        Dim image As New SolneZa.SDK.Web.UI.Image()
        image.TemplateControl = Me
        image.ApplyStyleSheetSkin(Me.Page)
        image.ID = "Icon"
        AddHandler image.DataBinding, AddressOf Me.__DataBinding__control13
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 2050, 171, False})
        Return image
    End Function

    Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim image As SolneZa.SDK.Web.UI.Image = CType(sender, SolneZa.SDK.Web.UI.Image)
        Container = CType(image.BindingContainer, GridItem)
        image.ImageUrl = System.Convert.ToString(Me.Eval("IconImage"), System.Globalization.CultureInfo.CurrentCulture)
        image.Visible = Not SolneZa.SDK.Web.Theme.IsMobile() And Not CBool(Me.Eval("IsDirectory"))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2221, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "Name"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control15
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2263, 124, False})
        Return label
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        label.Visible = Not CBool(Me.Eval("IsDirectory"))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2387, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control12())
        parser.AddParsedSubObject(Me.__BuildControl__control13())
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(Me.__BuildControl__control15())
        parser.AddParsedSubObject(Me.__BuildControl__control16())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
        column.HeaderText = "Name"
        column.UniqueName = "Name"
        column.SortExpression = "FullName"
        column.DataField = "FullName"
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2846, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelLength"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control20
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 2888, 98, False})
        Return label
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("Length"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 2986, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control19())
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(Me.__BuildControl__control21())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control18), Nothing)
        column.CurrentFilterFunction = GridKnownFunction.NoFilter
        column.DataField = "Length"
        column.FilterListOptions = GridFilterListOptions.VaryByDataType
        column.ForceExtractValue = GridForceExtractValues.None
        column.HeaderText = "Size"
        column.UniqueName = "Size"
        column.SortExpression = "LengthBytes"
        column.DataType = GetType(Long)
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3468, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCreationTime"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control25
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 3510, 113, False})
        Return label
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("CreationTimeUtc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3623, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control23(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(Me.__BuildControl__control25())
        parser.AddParsedSubObject(Me.__BuildControl__control26())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control23), Nothing)
        column.CurrentFilterFunction = GridKnownFunction.NoFilter
        column.DataField = "CreationTimeUtc"
        column.FilterListOptions = GridFilterListOptions.VaryByDataType
        column.ForceExtractValue = GridForceExtractValues.None
        column.HeaderText = "Created"
        column.UniqueName = "Created"
        column.SortExpression = "CreationTimeUtc"
        column.DataType = GetType(System.DateTime)
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4109, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelLastWriteTime"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control30
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 4151, 115, False})
        Return label
    End Function

    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("LastWriteTimeUtc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4266, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control29())
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(Me.__BuildControl__control31())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control28), Nothing)
        column.CurrentFilterFunction = GridKnownFunction.NoFilter
        column.DataField = "LastWriteTimeUtc"
        column.FilterListOptions = GridFilterListOptions.VaryByDataType
        column.ForceExtractValue = GridForceExtractValues.None
        column.HeaderText = "Modified"
        column.UniqueName = "Modified"
        column.SortExpression = "LastWriteTimeUtc"
        column.DataType = GetType(System.DateTime)
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        <span style=""white-space:nowrap"">" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4561, 117, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As SolneZa.SDK.Web.UI.LinkButton
        Dim button As New SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonDownload"
        button.CommandName = "Download"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control35
        RemoveHandler button.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler button.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler button.Click, AddressOf Me.GridLinkButtonClick
        AddHandler button.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 4678, 318, False})
        Return button
    End Function

    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim button As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(button.BindingContainer, GridItem)
        button.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        button.Text = System.Convert.ToString(Me.Button_Download, System.Globalization.CultureInfo.CurrentCulture)
        button.Visible = Not SolneZa.SDK.Web.Theme.IsMobile()
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4996, 48, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As SolneZa.SDK.Web.UI.LinkButton
        Dim button As New SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonStreamFile"
        button.CommandName = "Stream"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control37
        RemoveHandler button.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler button.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler button.Click, AddressOf Me.GridLinkButtonClick
        AddHandler button.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 5044, 375, False})
        Return button
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim button As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(button.BindingContainer, GridItem)
        button.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        button.Text = System.Convert.ToString(Me.Button_StreamFile, System.Globalization.CultureInfo.CurrentCulture)
        button.Visible = Not SolneZa.SDK.Web.Theme.IsMobile() And Not SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control38() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5419, 48, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As SolneZa.SDK.Web.UI.LinkButton
        Dim button As New SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonStreamFileNewWindow"
        button.CommandName = "StreamNewWindow"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control39
        RemoveHandler button.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler button.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler button.Click, AddressOf Me.GridLinkButtonClick
        AddHandler button.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 5467, 281, False})
        Return button
    End Function

    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim button As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(button.BindingContainer, GridItem)
        button.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        button.Text = System.Convert.ToString(Me.Button_NewWindow, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                        </span>" & vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5748, 93, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control33(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control34())
        parser.AddParsedSubObject(Me.__BuildControl__control35())
        parser.AddParsedSubObject(Me.__BuildControl__control36())
        parser.AddParsedSubObject(Me.__BuildControl__control37())
        parser.AddParsedSubObject(Me.__BuildControl__control38())
        parser.AddParsedSubObject(Me.__BuildControl__control39())
        parser.AddParsedSubObject(Me.__BuildControl__control40())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control33), Nothing)
        column.HeaderText = "Actions"
        column.UniqueName = "Actions"
        column.AllowFiltering = False
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As GridColumnCollection)
        __ctrl.Add(Me.__BuildControl__control10())
        __ctrl.Add(Me.__BuildControl__control17())
        __ctrl.Add(Me.__BuildControl__control22())
        __ctrl.Add(Me.__BuildControl__control27())
        __ctrl.Add(Me.__BuildControl__control32())
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As GridTableView)
        __ctrl.CommandItemDisplay = GridCommandItemDisplay.None
        __ctrl.CurrentResetPageIndexAction = GridResetPageIndexAction.NullAction
        __ctrl.DataKeyNames = New String() {"FullName"}
        __ctrl.AllowPaging = True
        __ctrl.AllowSorting = True
        Me.__BuildControl__control9(__ctrl.Columns)
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control42(ByVal __ctrl As GridScrolling)
        __ctrl.AllowScroll = True
        __ctrl.UseStaticHeaders = True
        __ctrl.SaveScrollPosition = True
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control43(ByVal __ctrl As GridClientEvents)
        __ctrl.OnGridCreated = "GridCreated"
        __ctrl.OnRowMouseOver = "onRowMouseOverNoPointer"
        __ctrl.OnRowMouseOut = "onRowMouseOut"
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control41(ByVal __ctrl As GridClientSettings)
        Me.__BuildControl__control42(__ctrl.Scrolling)
        Me.__BuildControl__control43(__ctrl.ClientEvents)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlLogFiles() As SolneZa.SDK.Web.UI.RadGrid
        Dim grid As New SolneZa.SDK.Web.UI.RadGrid()
        Me.LogFiles = grid
        grid.SkinID = "SimpleGrid"
        grid.ApplyStyleSheetSkin(Me.Page)
        grid.ID = "LogFiles"
        grid.AutoGenerateColumns = False
        grid.GridLines = System.Web.UI.WebControls.GridLines.None
        grid.EnableLinqExpressions = False
        grid.AllowFilteringByColumn = False
        Me.__BuildControl__control8(grid.MasterTableView)
        Me.__BuildControl__control41(grid.ClientSettings)
        Me.__PageInspector_SetTraceData(New Object() {grid, Nothing, 1326, 5102, False})
        Return grid
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6428, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewServerLogs() As RadPageView
        Dim pageView As New RadPageView()
        Me.PageViewServerLogs = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewServerLogs"
        pageView.Selected = True
        Dim parser As IParserAccessor = CType(pageView, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control7())
        parser.AddParsedSubObject(Me.__BuildControlLogFiles())
        parser.AddParsedSubObject(Me.__BuildControl__control44())
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 1133, 5355, False})
        Return pageView
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6488, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6584, 22, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                       <! -- File links -->" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7231, 103, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As SolneZa.SDK.Web.UI.Image
        Dim image As New SolneZa.SDK.Web.UI.Image()
        image.TemplateControl = Me
        image.ApplyStyleSheetSkin(Me.Page)
        image.ID = "Icon"
        AddHandler image.DataBinding, AddressOf Me.__DataBinding__control52
        Me.__PageInspector_SetTraceData(New Object() {image, Nothing, 7334, 171, False})
        Return image
    End Function

    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim image As SolneZa.SDK.Web.UI.Image = CType(sender, SolneZa.SDK.Web.UI.Image)
        Container = CType(image.BindingContainer, GridItem)
        image.ImageUrl = System.Convert.ToString(Me.Eval("IconImage"), System.Globalization.CultureInfo.CurrentCulture)
        image.Visible = Not SolneZa.SDK.Web.Theme.IsMobile() And Not CBool(Me.Eval("IsDirectory"))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7505, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control54() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "Name"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control54
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7547, 124, False})
        Return label
    End Function

    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        label.Visible = Not CBool(Me.Eval("IsDirectory"))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7671, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control50(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control51())
        parser.AddParsedSubObject(Me.__BuildControl__control52())
        parser.AddParsedSubObject(Me.__BuildControl__control53())
        parser.AddParsedSubObject(Me.__BuildControl__control54())
        parser.AddParsedSubObject(Me.__BuildControl__control55())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control50), Nothing)
        column.HeaderText = "Name"
        column.UniqueName = "Name"
        column.SortExpression = "FullName"
        column.DataField = "FullName"
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control58() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8130, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control59() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelLength"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control59
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 8172, 98, False})
        Return label
    End Function

    Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("Length"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control60() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8270, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control57(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control58())
        parser.AddParsedSubObject(Me.__BuildControl__control59())
        parser.AddParsedSubObject(Me.__BuildControl__control60())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control57), Nothing)
        column.CurrentFilterFunction = GridKnownFunction.NoFilter
        column.DataField = "Length"
        column.FilterListOptions = GridFilterListOptions.VaryByDataType
        column.ForceExtractValue = GridForceExtractValues.None
        column.HeaderText = "Size"
        column.UniqueName = "Size"
        column.SortExpression = "LengthBytes"
        column.DataType = GetType(Long)
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control63() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8752, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control64() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelCreationTime"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control64
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 8794, 113, False})
        Return label
    End Function

    Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("CreationTimeUtc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control65() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8907, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control62(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control63())
        parser.AddParsedSubObject(Me.__BuildControl__control64())
        parser.AddParsedSubObject(Me.__BuildControl__control65())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control61() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control62), Nothing)
        column.CurrentFilterFunction = GridKnownFunction.NoFilter
        column.DataField = "CreationTimeUtc"
        column.FilterListOptions = GridFilterListOptions.VaryByDataType
        column.ForceExtractValue = GridForceExtractValues.None
        column.HeaderText = "Created"
        column.UniqueName = "Created"
        column.SortExpression = "CreationTimeUtc"
        column.DataType = GetType(System.DateTime)
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control68() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9393, 42, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control69() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelLastWriteTime"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control69
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 9435, 115, False})
        Return label
    End Function

    Public Sub __DataBinding__control69(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim label As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(label.BindingContainer, GridItem)
        label.Text = System.Convert.ToString(Me.Eval("LastWriteTimeUtc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control70() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9550, 38, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control67(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control68())
        parser.AddParsedSubObject(Me.__BuildControl__control69())
        parser.AddParsedSubObject(Me.__BuildControl__control70())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control66() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control67), Nothing)
        column.CurrentFilterFunction = GridKnownFunction.NoFilter
        column.DataField = "LastWriteTimeUtc"
        column.FilterListOptions = GridFilterListOptions.VaryByDataType
        column.ForceExtractValue = GridForceExtractValues.None
        column.HeaderText = "Modified"
        column.UniqueName = "Modified"
        column.SortExpression = "LastWriteTimeUtc"
        column.DataType = GetType(System.DateTime)
        column.AutoPostBackOnFilter = True
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control73() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                        <span style=""white-space:nowrap"">" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9845, 117, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control74() As SolneZa.SDK.Web.UI.LinkButton
        Dim button As New SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonDownload"
        button.CommandName = "Download"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control74
        RemoveHandler button.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler button.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler button.Click, AddressOf Me.GridLinkButtonClick
        AddHandler button.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 9962, 318, False})
        Return button
    End Function

    Public Sub __DataBinding__control74(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim button As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(button.BindingContainer, GridItem)
        button.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        button.Text = System.Convert.ToString(Me.Button_Download, System.Globalization.CultureInfo.CurrentCulture)
        button.Visible = Not SolneZa.SDK.Web.Theme.IsMobile()
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control75() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10280, 48, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control76() As SolneZa.SDK.Web.UI.LinkButton
        Dim button As New SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonStreamFile"
        button.CommandName = "Stream"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control76
        RemoveHandler button.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler button.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler button.Click, AddressOf Me.GridLinkButtonClick
        AddHandler button.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 10328, 375, False})
        Return button
    End Function

    Public Sub __DataBinding__control76(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim button As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(button.BindingContainer, GridItem)
        button.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        button.Text = System.Convert.ToString(Me.Button_StreamFile, System.Globalization.CultureInfo.CurrentCulture)
        button.Visible = Not SolneZa.SDK.Web.Theme.IsMobile() And Not SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control77() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                        ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10703, 48, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control78() As SolneZa.SDK.Web.UI.LinkButton
        Dim button As New SolneZa.SDK.Web.UI.LinkButton()
        button.TemplateControl = Me
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonStreamFileNewWindow"
        button.CommandName = "StreamNewWindow"
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control78
        RemoveHandler button.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler button.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler button.Click, AddressOf Me.GridLinkButtonClick
        AddHandler button.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 10751, 281, False})
        Return button
    End Function

    Public Sub __DataBinding__control78(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim button As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(button.BindingContainer, GridItem)
        button.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
        button.Text = System.Convert.ToString(Me.Button_NewWindow, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                        </span>" & vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11032, 93, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control72(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control73())
        parser.AddParsedSubObject(Me.__BuildControl__control74())
        parser.AddParsedSubObject(Me.__BuildControl__control75())
        parser.AddParsedSubObject(Me.__BuildControl__control76())
        parser.AddParsedSubObject(Me.__BuildControl__control77())
        parser.AddParsedSubObject(Me.__BuildControl__control78())
        parser.AddParsedSubObject(Me.__BuildControl__control79())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control71() As GridTemplateColumn
        Dim column As New GridTemplateColumn()
        column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control72), Nothing)
        column.HeaderText = "Actions"
        column.UniqueName = "Actions"
        column.AllowFiltering = False
        Return column
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control48(ByVal __ctrl As GridColumnCollection)
        __ctrl.Add(Me.__BuildControl__control49())
        __ctrl.Add(Me.__BuildControl__control56())
        __ctrl.Add(Me.__BuildControl__control61())
        __ctrl.Add(Me.__BuildControl__control66())
        __ctrl.Add(Me.__BuildControl__control71())
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control47(ByVal __ctrl As GridTableView)
        __ctrl.CommandItemDisplay = GridCommandItemDisplay.None
        __ctrl.CurrentResetPageIndexAction = GridResetPageIndexAction.NullAction
        __ctrl.DataKeyNames = New String() {"FullName"}
        __ctrl.AllowPaging = True
        __ctrl.AllowSorting = True
        Me.__BuildControl__control48(__ctrl.Columns)
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control81(ByVal __ctrl As GridScrolling)
        __ctrl.AllowScroll = True
        __ctrl.UseStaticHeaders = True
        __ctrl.SaveScrollPosition = True
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control82(ByVal __ctrl As GridClientEvents)
        __ctrl.OnGridCreated = "GridCreated"
        __ctrl.OnRowMouseOver = "onRowMouseOverNoPointer"
        __ctrl.OnRowMouseOut = "onRowMouseOut"
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control80(ByVal __ctrl As GridClientSettings)
        Me.__BuildControl__control81(__ctrl.Scrolling)
        Me.__BuildControl__control82(__ctrl.ClientEvents)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlServiceFiles() As SolneZa.SDK.Web.UI.RadGrid
        Dim grid As New SolneZa.SDK.Web.UI.RadGrid()
        Me.ServiceFiles = grid
        grid.SkinID = "SimpleGrid"
        grid.ApplyStyleSheetSkin(Me.Page)
        grid.ID = "ServiceFiles"
        grid.AutoGenerateColumns = False
        grid.GridLines = System.Web.UI.WebControls.GridLines.None
        grid.EnableLinqExpressions = False
        grid.AllowFilteringByColumn = False
        Me.__BuildControl__control47(grid.MasterTableView)
        Me.__BuildControl__control80(grid.ClientSettings)
        Me.__PageInspector_SetTraceData(New Object() {grid, Nothing, 6606, 5106, False})
        Return grid
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control83() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11712, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewServiceLogs() As RadPageView
        Dim pageView As New RadPageView()
        Me.PageViewServiceLogs = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewServiceLogs"
        Dim parser As IParserAccessor = CType(pageView, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control46())
        parser.AddParsedSubObject(Me.__BuildControlServiceFiles())
        parser.AddParsedSubObject(Me.__BuildControl__control83())
        Me.__PageInspector_SetTraceData(New Object() {pageView, Nothing, 6502, 5246, False})
        Return pageView
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11748, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPageLogs() As RadMultiPage
        Dim multiPage As New RadMultiPage()
        Me.RadMultiPageLogs = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageLogs"
        multiPage.SelectedIndex = 0
        Dim parser As IParserAccessor = CType(multiPage, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        parser.AddParsedSubObject(Me.__BuildControlPageViewServerLogs())
        parser.AddParsedSubObject(Me.__BuildControl__control45())
        parser.AddParsedSubObject(Me.__BuildControlPageViewServiceLogs())
        parser.AddParsedSubObject(Me.__BuildControl__control84())
        Me.__PageInspector_SetTraceData(New Object() {multiPage, Nothing, 1020, 10757, False})
        Return multiPage
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    " & vbCrLf & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11777, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As IParserAccessor = CType(panel, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControlRadTabStripLogs())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        parser.AddParsedSubObject(Me.__BuildControlRadMultiPageLogs())
        parser.AddParsedSubObject(Me.__BuildControl__control85())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 237, 11569, False})
        Return panel
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control86() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11806, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control87() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function GridCreated(sender, args) {" & vbCrLf & "        SolneZa.LayoutManager.addHeaderResizeScript(""resizeGridToMaxHeight('"" + sender.get_id() + ""')"");" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11868, 201, True})
        Return literal
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlRadScriptBlock1() As RadScriptBlock
        Dim scriptBlock As New RadScriptBlock()
        Me.RadScriptBlock1 = scriptBlock
        scriptBlock.ID = "RadScriptBlock1"
        Dim parser As IParserAccessor = CType(scriptBlock, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control87())
        Me.__PageInspector_SetTraceData(New Object() {scriptBlock, Nothing, 11808, 286, False})
        Return scriptBlock
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_servicelogviewer_ascx)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
        parser.AddParsedSubObject(Me.__BuildControl__control86())
        parser.AddParsedSubObject(Me.__BuildControlRadScriptBlock1())
    End Sub

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
