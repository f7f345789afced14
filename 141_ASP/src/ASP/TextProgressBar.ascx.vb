' Builds the markup of a text progress bar control on top of Web.Base.TextProgressBar. When the
' framework initializes the control, FrameworkInitialize calls __BuildControlTree, which adds four
' children in order: an opening Meter div literal, the Bar div, the Text div and a closing
' literal. The Bar and Text divs are also stored in DivBar and DivText so that other code can
' reach them. Each builder passes its control and four more values to an optional tracing helper.
' That helper is found once by reflection into a shared field, and if it is absent, tracing does
' nothing.
Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_progress_textprogressbar_ascx
    Inherits Web.Base.TextProgressBar

    ''' <summary>
    ''' Set to True by the first constructed instance; in this class it is read only by the
    ''' constructor's own check.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resolved once, when the class is first used; stays Nothing if the helper cannot be loaded,
    ''' which makes every trace call a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Progress/TextProgressBar.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' The cast throws InvalidCastException if the context's profile is not a
            ' DefaultProfile.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' Returning False turns off the automatic binding of handlers by method name (such as
            ' Page_Load) for this control.
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        ' Opens the outer Meter div, which stays open until the literal from
        ' __BuildControl__control3.
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "<div class=""Meter"">")
        ' Five slots: the control, Nothing, two integers and a flag, passed unchanged to the
        ' helper.
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 125
        traceData(3) = 21
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        ' With both flags False, a missing assembly or type returns Nothing instead of throwing,
        ' and the name match is case-sensitive.
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' Can still be Nothing if the type has no public method by that name.
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' A Nothing target invokes the helper as a Shared method.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDivBar() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        ' The field is assigned before the control joins the tree, so DivBar is set by the time
        ' initialization finishes.
        DivBar = ctrl
        ' Going through IAttributeAccessor writes class as a plain HTML attribute.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Bar")
        ctrl.ID = "DivBar"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 146
        traceData(3) = 50
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDivText() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        DivText = ctrl
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Text")
        ctrl.ID = "DivText"
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 196
        traceData(3) = 52
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        ' Closes the Meter div, so that Bar and Text render inside it.
        Dim literal As New Global.System.Web.UI.LiteralControl("</div>")
        Dim traceData(4) As Object
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 248
        traceData(3) = 6
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_progress_textprogressbar_ascx)
        ' The call order below is the render order; reordering would move Bar or Text outside the
        ' Meter div or swap them.
        Dim openLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim barControl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim textControl As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim closeLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(openLiteral)
        barControl = Me.__BuildControlDivBar()
        parser.AddParsedSubObject(barControl)
        textControl = Me.__BuildControlDivText()
        parser.AddParsedSubObject(textControl)
        closeLiteral = Me.__BuildControl__control3()
        parser.AddParsedSubObject(closeLiteral)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs before the child tree is added.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
