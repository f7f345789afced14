Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_dynamicforms_formviewer_textbox_ascx
    Inherits Global.Web.Base.TextBox1

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    Private Const VirtualPath As String = "/Interface/Base/UserControls/DynamicForms/FormViewer/TextBox.ascx"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/TextBox.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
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

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 296, 14, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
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

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxSelected() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxSelected = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSelected"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 310, 78, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 388, 10, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTDSelected() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        TDSelected = cell
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxSelected()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control3()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 244, 159, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelTextBox() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelTextBox = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelTextBox"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 539, 85, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTDLabel() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        TDLabel = cell
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName Top")
        cell.ID = "TDLabel"
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelTextBox()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(label)
        cell.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderTDLabel))
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 434, 54, False})
        Return cell
    End Function

    Private Sub __RenderTDLabel(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 488, 26, True})
        __w.Write(vbCrLf & "            <label for=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 514, 23, False})
        __w.Write(TextBox1.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 537, 2, True})
        __w.Write(""">")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 624, 18, True})
        __w.Write("</label>" & vbCrLf & "        ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 642, 5, False})
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBox1() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBox1 = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBox1"
        textBox.MaxLength = 255
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 694, 103, False})
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_textbox_ascx)
        Dim selectedCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControlTDSelected()
        Dim labelCell As System.Web.UI.HtmlControls.HtmlTableCell
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(selectedCell)
        labelCell = __BuildControlTDLabel()
        parser.AddParsedSubObject(labelCell)
        textBox = __BuildControlTextBox1()
        parser.AddParsedSubObject(textBox)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 112, 19, False})
        If Me.CanDisplay Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 183, 20, True})
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 203, 31, False})
            If Me.EnableSelection Then
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                parameterContainer.Controls(0).RenderControl(__w)
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 403, 10, True})
                __w.Write(vbCrLf & "        ")
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 413, 11, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 647, 47, True})
            __w.Write(vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(2).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 797, 18, True})
            __w.Write("</td>" & vbCrLf & "    </tr>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, VirtualPath, 815, 32, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
