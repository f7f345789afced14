' Builds this user control's child tree once, when the framework initializes it.
' FrameworkInitialize runs the base setup, then builds a skinned panel depth-first: an empty div
' literal, a div with overflow:hidden that wraps a widget-container user control between
' whitespace literals, and a trailing line break. Each built control is passed to an optional
' trace helper found by reflection. If that helper cannot be loaded, the shared MethodInfo stays
' Nothing and every trace call does nothing.
Imports System.Reflection
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_home_ascx
    Inherits Web.Base.Home1

    ''' <summary>
    ''' Shared by all instances. The first constructor call sets it to True and it stays True
    ''' afterward.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resolved once, when the shared fields of the class are initialized. Nothing here means the
    ''' helper type or method was not found.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        ' App-relative path of this control, which the framework uses when it resolves relative
        ' references made from the control.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Home.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the current profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            ' Returning False stops the framework from wiring handlers automatically by method
            ' name, such as Page_Load.
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<div></div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 285, 15, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        ' With throwOnError set to False, a missing assembly or type returns Nothing instead of
        ' throwing, so the control still runs without the tracing library.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' GetMethod returns Nothing when no public method has that name.
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' The target is Nothing because the helper method is called as a shared method.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 359, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlWidgetContainerHome() As interface_base_usercontrols_widgetcontainer_ascx
        Dim container As New interface_base_usercontrols_widgetcontainer_ascx()
        ' Stores the instance in the WidgetContainerHome member so other code can reach it.
        ' InitializeAsUserControl attaches it to the page before its ID is set.
        WidgetContainerHome = container
        container.InitializeAsUserControl(Me.Page)
        container.ID = "WidgetContainerHome"
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 428, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDivDetail() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DivDetail = div
        ' Set through IAttributeAccessor, so the style is kept as a raw attribute string.
        CType(div, IAttributeAccessor).SetAttribute("style", "overflow:hidden")
        div.ID = "DivDetail"
        Dim leadingLiteral As LiteralControl = __BuildControl__control3()
        Dim container As interface_base_usercontrols_widgetcontainer_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = CType(div, IParserAccessor)
        ' Children are added in markup order (leading whitespace, container, trailing break), and
        ' they render in that same order.
        parser.AddParsedSubObject(leadingLiteral)
        container = __BuildControlWidgetContainerHome()
        parser.AddParsedSubObject(container)
        trailingLiteral = __BuildControl__control4()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {div, Nothing, 300, 136, False})
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 436, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        ' SkinID must be set before ApplyStyleSheetSkin so the page's stylesheet theme applies the
        ' "Panel" skin. The ID and IsHeaderContainer values set afterward are not overwritten by
        ' that skin.
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim leadingLiteral As LiteralControl = __BuildControl__control2()
        Dim div As HtmlGenericControl
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = CType(panel, IParserAccessor)
        parser.AddParsedSubObject(leadingLiteral)
        div = __BuildControlDivDetail()
        parser.AddParsedSubObject(div)
        trailingLiteral = __BuildControl__control5()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 192, 265, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_home_ascx)
        ' The panel is the only direct child added to this control, and every other built control
        ' sits inside it.
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(panel)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization runs first, then the tree is built, so the children exist before
        ' later lifecycle stages run.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
