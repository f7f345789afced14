Imports System.Web
Imports System.Web.Caching
Imports System.Web.Profile
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()>  _
Public Class interface_base_usercontrols_dynamicforms_formviewer_header_ascx
    Inherits Web.Base.Header
    
    Private Shared __initialized As Boolean
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx"
        If (Not (interface_base_usercontrols_dynamicforms_formviewer_header_ascx.__initialized)) Then
            interface_base_usercontrols_dynamicforms_formviewer_header_ascx.__initialized = true
        End If
    End Sub
    
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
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
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelHeader() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelHeader = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelHeader"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 360, 84, false)
        Return __ctrl
    End Function
    
    Private Shared Function __PageInspector_LoadHelper(helperName As String) As System.Reflection.MethodInfo
        Dim asm = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", false, false)
        If asm IsNot Nothing Then
            Return asm.GetMethod(helperName)
        End If
        Return Nothing
    End Function
    
    Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    
    Private Sub __PageInspector_SetTraceData(ParamArray parameters() As Object)
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub
    
    Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    
    Private Sub __PageInspector_BeginRenderTracing(ParamArray parameters() As Object)
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub
    
    Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")
    
    Private Sub __PageInspector_EndRenderTracing(ParamArray parameters() As Object)
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControlTree(ByVal __ctrl As Global.ASP.interface_base_usercontrols_dynamicforms_formviewer_header_ascx)
        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl1 = Me.__BuildControlLabelHeader()
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl1)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
    End Sub
    
    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx", 109, 19, false)
        If CanDisplay Then
            Me.__PageInspector_EndRenderTracing(__w)
            Me.__PageInspector_BeginRenderTracing(__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx", 180, 131, true)
            __w.Write(ChrW(13)&ChrW(10)&"    <tr>"&ChrW(13)&ChrW(10)&"        <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"SolneZa_MediumVerticalSpacer"&Global.Microsoft.VisualBasic.ChrW(34)&"></td>"&ChrW(13)&ChrW(10)&"    </tr>"&ChrW(13)&ChrW(10)&"    <tr>"&ChrW(13)&ChrW(10)&"       "& _ 
                " <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"Centered Top"&Global.Microsoft.VisualBasic.ChrW(34)&" colspan="&Global.Microsoft.VisualBasic.ChrW(34)&"")
            Me.__PageInspector_EndRenderTracing(__w)
            Me.__PageInspector_BeginRenderTracing(__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx", 311, 33, false)
            __w.Write(IIf(EnableSelection, 3, 2))
            Me.__PageInspector_EndRenderTracing(__w)
            Me.__PageInspector_BeginRenderTracing(__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx", 344, 16, true)
            __w.Write(""&Global.Microsoft.VisualBasic.ChrW(34)&">"&ChrW(13)&ChrW(10)&"            ")
            Me.__PageInspector_EndRenderTracing(__w)
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx", 444, 105, true)
            __w.Write(ChrW(13)&ChrW(10)&"        </td>"&ChrW(13)&ChrW(10)&"    </tr>"&ChrW(13)&ChrW(10)&"    <tr>"&ChrW(13)&ChrW(10)&"        <td class="&Global.Microsoft.VisualBasic.ChrW(34)&"SolneZa"& _ 
                "_MediumVerticalSpacer"&Global.Microsoft.VisualBasic.ChrW(34)&"></td>"&ChrW(13)&ChrW(10)&"    </tr>"&ChrW(13)&ChrW(10)&"")
            Me.__PageInspector_EndRenderTracing(__w)
            Me.__PageInspector_BeginRenderTracing(__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/Header.ascx", 549, 32, false)
        End If
        Me.__PageInspector_EndRenderTracing(__w)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
