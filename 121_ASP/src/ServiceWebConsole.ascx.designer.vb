Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_servicewebconsole_ascx
    Inherits Global.Web.GameHosting.ServiceWebConsole1

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceWebConsole.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return DirectCast(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 317, 6, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <iframe src="""" style=""height:100%;width:100%;border:0;"" id=""IFrameOutput1"" scrolling=""yes""></iframe>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 404, 116, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPaneTop() As RadPane
        Dim pane As New RadPane()
        Me.RadPaneTop = pane
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPaneTop"
        pane.BorderWidth = New Unit(0.0R, UnitType.Pixel)
        pane.Scrolling = SplitterPaneScrolling.None
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(Me.__BuildControl__control3())
        Me.__PageInspector_SetTraceData(New Object() {pane, Nothing, 323, 215, False})
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 538, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        <iframe src="""" style=""height:100%;width:100%;border:0;"" id=""IFrameInput1"" scrolling=""no""></iframe>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 640, 114, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPaneBottom() As RadPane
        Dim pane As New RadPane()
        Me.RadPaneBottom = pane
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPaneBottom"
        pane.Height = New Unit(50.0R, UnitType.Pixel)
        pane.BorderWidth = New Unit(0.0R, UnitType.Pixel)
        pane.Scrolling = SplitterPaneScrolling.None
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(Me.__BuildControl__control5())
        Me.__PageInspector_SetTraceData(New Object() {pane, Nothing, 544, 228, False})
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 772, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSplitter1() As RadSplitter
        Dim splitter As New RadSplitter()
        Me.RadSplitter1 = splitter
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter1"
        splitter.Orientation = System.Web.UI.WebControls.Orientation.Horizontal
        splitter.Height = New Unit(100.0R, UnitType.Percentage)
        splitter.Width = New Unit(100.0R, UnitType.Percentage)
        splitter.ResizeMode = SplitterResizeMode.AdjacentPane
        splitter.ResizeWithBrowserWindow = True
        splitter.BorderSize = 0
        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(Me.__BuildControl__control2())
        parser.AddParsedSubObject(Me.__BuildControlRadPaneTop())
        parser.AddParsedSubObject(Me.__BuildControl__control4())
        parser.AddParsedSubObject(Me.__BuildControlRadPaneBottom())
        parser.AddParsedSubObject(Me.__BuildControl__control6())
        Me.__PageInspector_SetTraceData(New Object() {splitter, Nothing, 139, 657, False})
        Return splitter
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<script language=""javascript"" type=""text/javascript""> " & vbCrLf & "    window.onbeforeunload = function () {  " & vbCrLf & "        // This function does nothing.  It won't spawn a confirmation dialog   " & vbCrLf & "        // But it will ensure that the page is not cached by the browser." & vbCrLf & "    }" & vbCrLf & "</script>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 796, 275, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_servicewebconsole_ascx)
        Dim splitter As RadSplitter = Me.__BuildControlRadSplitter1()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(splitter)
        parser.AddParsedSubObject(Me.__BuildControl__control7())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
