' Renders a blank spacer block inside an HTML table for a form viewer. When CanDisplay is true, it
' writes three rows: a vertical spacer row, an empty centred cell spanning 3 columns if
' EnableSelection is set (otherwise 2), and a second spacer row. FrameworkInitialize installs
' __Render__control1 as the render delegate, so that method produces all of the control's output.
' Each chunk of output is wrapped in paired begin and end tracing calls. These go through helper
' methods that are looked up once by reflection, and the calls do nothing when the helpers cannot
' be found.
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Web.DynamicForms
Imports System.Web.UI.WebControls
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formviewer_blankrow_ascx
        Inherits Web.Base.BlankRow

        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Resolved once for the type when shared fields initialise. If this is Nothing, every
        ''' begin-tracing call becomes a no-op.
        ''' </summary>
        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")

        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Gives the control the virtual path of its markup file.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops the framework from wiring event handlers to methods by their
        ''' names.
        ''' </summary>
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
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_blankrow_ascx)
            ' With a render delegate set, output comes from __Render__control1 and not from
            ' rendering child controls.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' This Begin is closed at 53 when CanDisplay is true and at 65 otherwise. In both
            ' branches the begin and end calls stay balanced.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx", 113, 19, False})
            If Me.CanDisplay Then
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx", 184, 131, True})
                ' Stops inside the colspan attribute's opening quote, so the next write supplies
                ' its value.
                __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_MediumVerticalSpacer""></td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""Centered Top"" colspan=""")
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx", 315, 33, False})
                ' For example, EnableSelection True writes colspan="3" and False writes
                ' colspan="2". IIf returns an Object, which is written as its text form.
                __w.Write(IIf(Me.EnableSelection, 3, 2))
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx", 348, 107, True})
                ' Closes the attribute and the cell, then writes the second spacer row.
                __w.Write(""">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_MediumVerticalSpacer""></td>" & vbCrLf & "    </tr>" & vbCrLf)
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                ' Left open on purpose and closed by the End call after the If block.
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/BlankRow.ascx", 455, 32, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' Passing False for throwOnError makes a missing assembly or type return Nothing
            ' instead of raising an exception.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod also returns Nothing for an unknown name, which disables that helper.
                Return helperType.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                ' Invoked with no target instance, as a shared method.
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialisation runs first, then the render delegate is installed before any
            ' rendering happens.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
