' Builds and renders a user control that shows a grid of virtual server objects together with a
' popup panel for creating a new one. FrameworkInitialize starts the work by calling
' __BuildControlTree, which adds the grid and the panel. The panel builder then calls each child
' builder in markup order, interleaving literal HTML fragments with a label, a server selector, a
' New link button and a Cancel link. Each builder stores its control in the member field of the
' same name, so base-class code can reach it. Each builder also hands the control to an optional
' trace helper that is found once by reflection. The render delegate writes fixed markup around
' the two children, picking them by index, and then emits a script that refers to the panel's
' client id.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_virtualservers_ascx
    Inherits Global.Web.Base.VirtualServers

    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resolved once when the class is first used. If the helper type or method can't be found, the
    ''' field stays Nothing and the matching wrapper below does nothing, so pages work the same
    ''' without the helper.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")

    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    ''' <summary>
    ''' Setting AppRelativeVirtualPath gives the framework the control's location for resolving
    ''' relative paths.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/VirtualServers.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType returns Nothing for a missing profile but throws if the context holds a
            ' profile of another type.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic wiring of handlers by method name. Handlers in the base
    ''' class must therefore be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            ' Throws an InvalidCastException if the running application object is not of type
            ' global_asax.
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Assigns the field first, then runs the nested control's own initialization against the
    ''' hosting page, and only then sets its properties. The data source is named by a type-name
    ''' string rather than a type reference. Adding new items is enabled and grouping is disabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlGridVirtualServers() As interface_base_usercontrols_grid_grid_ascx
        Dim ctrl As interface_base_usercontrols_grid_grid_ascx = New interface_base_usercontrols_grid_grid_ascx()
        GridVirtualServers = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "GridVirtualServers"
        ctrl.DataSourceClass = "SolneZa.SDK.Objects.VirtualServer"
        ctrl.CanAddNew = True
        ctrl.EnableGrouping = False
        ' The array is passed to the helper unchanged. Its elements and count must match the
        ' helper's parameters, or Invoke throws.
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 337, 149, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' GetType is called with throwOnError False, so a missing assembly or type yields Nothing
    ''' instead of an exception. GetMethod likewise yields Nothing when no public method has the
    ''' given name.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Passing Nothing as the target invokes the helper as a shared method.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Opens the table and the first field-name cell. The tags are only balanced once all five
    ''' literals are added in the order used by the panel builder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 607, 326, True})
        Return literal
    End Function

    ''' <summary>
    ''' SkinID is set before ApplyStyleSheetSkin so the named skin is the one applied. Properties
    ''' assigned afterwards take precedence over the skin's values.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelServer() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelServer = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServer"
        ctrl.Text = "Server:"
        ' With view state off, the caption is rebuilt by this builder on every request instead of
        ' being restored from the page's state.
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 933, 123, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1056, 98, True})
        Return literal
    End Function

    ''' <summary>
    ''' With AutoPostBack False, changing the selection alone causes no round trip. The chosen value
    ''' is only sent when something else posts the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlServers() As interface_base_usercontrols_objectselection_servers_ascx
        Dim ctrl As interface_base_usercontrols_objectselection_servers_ascx = New interface_base_usercontrols_objectselection_servers_ascx()
        Servers = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "Servers"
        ctrl.AutoPostBack = False
        ctrl.ShowVirtualServers = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1154, 91, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""Centered"" colspan=""2"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1245, 294, True})
        Return literal
    End Function

    ''' <summary>
    ''' Clicking this button triggers only the validators in the "NewVirtualServer" group, so other
    ''' validators on the page don't block it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLinkButtonNew() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton = New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonNew = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonNew"
        ctrl.Text = "[ New ]"
        ctrl.ValidationGroup = "NewVirtualServer"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1539, 151, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1690, 26, True})
        Return literal
    End Function

    ''' <summary>
    ''' Runs purely on the client. The link calls the script function written at the end of the
    ''' render method, so there is no server round trip.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHyperLinkCancel() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As Global.SolneZa.SDK.Web.UI.HyperLink = New Global.SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkCancel = ctrl
        ctrl.SkinID = "HyperLinkCommand"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkCancel"
        ctrl.NavigateUrl = "javascript: void ShowNewVirtualServerDialog();"
        ctrl.Text = "[ Cancel ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1716, 215, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1931, 228, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds the nine panel children in a fixed sequence, alternating literals and controls. The
    ''' panel has no render delegate, so the children render in exactly the order they are added
    ''' here. ApplyStyleSheetSkin is called without a SkinID, so only the default skin for the panel
    ''' type applies.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelNewVirtualServer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        PanelNewVirtualServer = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelNewVirtualServer"
        ctrl.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
        Dim literal2 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim labelServerCtrl As Global.SolneZa.SDK.Web.UI.Label
        Dim literal3 As System.Web.UI.LiteralControl
        Dim serversCtrl As interface_base_usercontrols_objectselection_servers_ascx
        Dim literal4 As System.Web.UI.LiteralControl
        Dim linkButtonNewCtrl As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim literal5 As System.Web.UI.LiteralControl
        Dim hyperLinkCancelCtrl As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim literal6 As System.Web.UI.LiteralControl
        ' AddParsedSubObject appends each child to the panel's Controls collection. Reordering
        ' these calls reorders the emitted HTML and would unbalance the table tags.
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal2)
        labelServerCtrl = Me.__BuildControlLabelServer()
        parser.AddParsedSubObject(labelServerCtrl)
        literal3 = Me.__BuildControl__control3()
        parser.AddParsedSubObject(literal3)
        serversCtrl = Me.__BuildControlServers()
        parser.AddParsedSubObject(serversCtrl)
        literal4 = Me.__BuildControl__control4()
        parser.AddParsedSubObject(literal4)
        linkButtonNewCtrl = Me.__BuildControlLinkButtonNew()
        parser.AddParsedSubObject(linkButtonNewCtrl)
        literal5 = Me.__BuildControl__control5()
        parser.AddParsedSubObject(literal5)
        hyperLinkCancelCtrl = Me.__BuildControlHyperLinkCancel()
        parser.AddParsedSubObject(hyperLinkCancelCtrl)
        literal6 = Me.__BuildControl__control6()
        parser.AddParsedSubObject(literal6)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 494, 1684, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' The grid is added first, at index 0, and the panel second, at index 1. The render delegate
    ''' reads exactly those indexes, so inserting a child before them or swapping these two calls
    ''' would render the wrong control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_virtualservers_ascx)
        Dim gridCtrl As interface_base_usercontrols_grid_grid_ascx = Me.__BuildControlGridVirtualServers()
        Dim panelCtrl As Global.SolneZa.SDK.Web.UI.Panel
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(gridCtrl)
        panelCtrl = Me.__BuildControlPanelNewVirtualServer()
        parser.AddParsedSubObject(panelCtrl)
        ' Replaces default child rendering with __Render__control1. From here on the children
        ' appear only where that method explicitly renders them.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    ''' <summary>
    ''' Writes an opening div, the grid, some whitespace and the panel, then closes the div. It then
    ''' emits a script defining ShowNewVirtualServerDialog, which passes the panel's client id to
    ''' the fade call. Each fixed write is wrapped in a Begin/End trace pair; these are no-ops when
    ''' the helper is missing.
    ''' </summary>
    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/VirtualServers.ascx", 278, 59, True})
        __w.Write(vbCrLf & "<div style=""width:100%;height:100%;position:relative;"">" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Controls(0) is the grid added first in __BuildControlTree.
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/VirtualServers.ascx", 486, 8, True})
        __w.Write(vbCrLf & vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Controls(1) is the panel holding the selector and buttons.
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/VirtualServers.ascx", 2178, 124, True})
        __w.Write(vbCrLf & "</div>" & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function ShowNewVirtualServerDialog() {" & vbCrLf & "        SolneZa.LayoutManager.fade('")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/VirtualServers.ascx", 2302, 36, False})
        ' ClientID is read at render time, so it reflects the final naming-container prefix. When
        ' this control sits inside another naming container, the script therefore targets the
        ' panel's prefixed id rather than the plain "PanelNewVirtualServer".
        __w.Write(PanelNewVirtualServer.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/VirtualServers.ascx", 2338, 21, True})
        __w.Write("');" & vbCrLf & "    }" & vbCrLf & "</script>")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    ''' <summary>
    ''' The base initialization runs first, then the child tree is built. This sets every child
    ''' field before the control's own Init and Load handlers run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
