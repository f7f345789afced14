' Builds and renders one table row for a multi-select field: an optional selection-checkbox cell,
' a label cell, and a list box with item checkboxes inside a value cell. FrameworkInitialize
' builds the child tree once, in the order selection cell, label cell, list box. It then installs
' a render delegate that writes the row markup around those three children, reaching them by
' index. Output depends on CanDisplay and EnableSelection from the base class. Every build and
' render step also reports to optional tracing helpers, which are found by reflection once per
' type and skipped when absent.
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports Web.Base


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_dynamicforms_formviewer_multiselectlist_ascx
    Inherits Web.Base.MultiSelectList

    Private Shared __initialized As Boolean
    ''' <summary>
    ''' The three shared MethodInfo fields are resolved once, when the type initializes. Each is
    ''' Nothing if the helper type cannot be loaded, and that turns the matching wrapper method into
    ''' a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Names the markup file behind this control; the same path, without the tilde, is passed
        ' to every render-tracing call below.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile Property.
    '''</summary>
    Protected ReadOnly Property Profile As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the current profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False means handlers such as Page_Load are not wired up by name, so any event
    ''' handling must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance Property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance As Global.ASP.global_asax
        Get
            ' CType throws if the running application object is not the global_asax type.
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        ' Whitespace literal placed before the checkbox inside the selection cell.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 311, 14, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        ' Passing False for throwOnError makes GetType return Nothing instead of throwing when the
        ' assembly is not available, so pages still run without the tracing helpers.
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' GetMethod also returns Nothing for an unknown name, so the wrappers below must
            ' null-check in either case.
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        ' Invoke with a Nothing target calls the helper as a shared method, and the array elements
        ' become its arguments.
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxSelected() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        ' Stores the new checkbox in the CheckBoxSelected member so other code of the class can
        ' reach it.
        CheckBoxSelected = checkBox
        ' SkinID must be set before ApplyStyleSheetSkin, because the skin is looked up by that ID
        ' when it is applied.
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxSelected"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 325, 78, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 403, 10, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTDSelected() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        TDSelected = cell
        ' The attribute is set through IAttributeAccessor, so the cell emits class="Centered" as a
        ' plain attribute.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        cell.ID = "TDSelected"
        ' Children are added in the order leading literal, checkbox, trailing literal, which is
        ' the order they render in the cell.
        Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
        Dim checkBox As SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxSelected()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control3()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 259, 159, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelMultiSelectList() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelMultiSelectList = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMultiSelectList"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 557, 93, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTDLabel() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        TDLabel = cell
        ' The label cell gets the classes "FieldName Top".
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName Top")
        cell.ID = "TDLabel"
        Dim label As SolneZa.SDK.Web.UI.Label = __BuildControlLabelMultiSelectList()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(label)
        ' The delegate replaces the cell's default child rendering. __RenderTDLabel writes
        ' Controls(0), the label, inside a label element.
        cell.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderTDLabel))
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 449, 54, False})
        Return cell
    End Function

    Private Sub __RenderTDLabel(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 503, 26, True})
        ' These writes produce <label for="…"> around the label. The for value is
        ' RadListBox1.ClientID, which ties the caption to the list box on the client.
        __w.Write(vbCrLf & "            <label for=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 529, 26, False})
        ' RadListBox1 is assigned in __BuildControlRadListBox1, which runs after this cell is
        ' built. Rendering happens only later, so the field is set by then.
        __w.Write(RadListBox1.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 555, 2, True})
        __w.Write(""">")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Controls(0) is the single child added at the AddParsedSubObject call above: the
        ' LabelMultiSelectList label.
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 650, 18, True})
        __w.Write("</label>" & vbCrLf & "        ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 668, 5, False})
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadListBox1() As Telerik.Web.UI.RadListBox
        Dim listBox As New Telerik.Web.UI.RadListBox()
        RadListBox1 = listBox
        listBox.SkinID = "RadListBox"
        listBox.ApplyStyleSheetSkin(Me.Page)
        listBox.ID = "RadListBox1"
        ' CheckBoxes = True shows a checkbox beside each list item, which lets the user pick
        ' several items.
        listBox.CheckBoxes = True
        Me.__PageInspector_SetTraceData(New Object() {listBox, Nothing, 776, 125, False})
        Return listBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_multiselectlist_ascx)
        ' Build order fixes the child indexes the render delegate uses: 0 is the selection cell, 1
        ' the label cell, 2 the list box. Reordering or inserting children here would make the
        ' wrong control render in each slot.
        Dim selectedCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControlTDSelected()
        Dim labelCell As System.Web.UI.HtmlControls.HtmlTableCell
        Dim listBox As Telerik.Web.UI.RadListBox
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The selection cell is always added, even when EnableSelection is False. It simply is not
        ' rendered in that case.
        parser.AddParsedSubObject(selectedCell)
        labelCell = __BuildControlTDLabel()
        parser.AddParsedSubObject(labelCell)
        listBox = __BuildControlRadListBox1()
        parser.AddParsedSubObject(listBox)
        ' The control renders through __Render__control1 instead of rendering its children in
        ' sequence.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 127, 19, False})
        ' When CanDisplay is False, no markup and no children are written; only the tracing calls
        ' run.
        If Me.CanDisplay Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 198, 20, True})
            __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 218, 31, False})
            ' With EnableSelection False the row has only two cells, the label cell and the value
            ' cell. With True, for example, it has three, starting with the centered checkbox
            ' cell.
            If Me.EnableSelection Then
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                parameterContainer.Controls(0).RenderControl(__w)
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 418, 10, True})
                __w.Write(vbCrLf & "        ")
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 428, 11, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' The label cell renders through its own delegate, __RenderTDLabel, which wraps the
            ' label in a label element.
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 673, 103, True})
            ' The list box is wrapped in a FieldValue cell and a container div. The closing tags
            ' are written after the list box renders.
            __w.Write(vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            <div class=""SolneZa_MultiSelectContainer"">" & vbCrLf & "            ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(2).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 901, 48, True})
            __w.Write(vbCrLf & "            </div>" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/DynamicForms/FormViewer/MultiSelectList.ascx", 949, 32, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base class initializes first, then the child tree is built, so the controls exist
        ' before the Init and view-state stages reach them.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
