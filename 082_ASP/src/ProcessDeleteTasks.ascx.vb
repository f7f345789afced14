' Builds the child controls of a user control that shows a small form in table rows: an "Older
' Than" day count that defaults to 90, five task-status check boxes, and an "Optimize task tables"
' option. When the framework calls FrameworkInitialize, __BuildControlTree calls one builder per
' child in markup order and appends each result, so the call order fixes the rendered HTML. Each
' builder stores its named control in the inherited field of the same name, applies the page's
' skin, and then sets defaults. It finally hands the control to an optional trace helper that is
' found once by reflection and skipped when absent.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_processdeletetasks_ascx
    Inherits Global.ProcessDeleteTasks

    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resolved once, when the class is first used. It stays Nothing when the helper type or its
    ''' SetTraceData method cannot be found, which turns every __PageInspector_SetTraceData call
    ''' into a no-op.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Records the application-relative path of the markup this class represents; the control
        ' resolves relative URLs against this path.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ProcessDeleteTasks.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the configured profile is not a DefaultProfile;
            ' a Nothing profile passes through as Nothing.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            ' With False, the framework does not hook up Page_Load-style handlers by method name,
            ' so event handling for this control has to be wired explicitly.
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            ' Throws InvalidCastException when the running application object is not a global_asax
            ' instance.
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        ' Opens the first table row and its label cell. The fragment has no enclosing table tag,
        ' so the host has to place the control inside a table element for valid markup.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
        ' The array goes unchanged to the trace helper; its last element is True in the literal
        ' builders and False in the server-control builders.
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 123, 34, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        ' Both flags are False, so a missing assembly or type yields Nothing instead of an
        ' exception and tracing is simply disabled.
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' GetMethod matches a public method by exact name and gives Nothing if none exists.
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' The Nothing target requires the helper to be a Shared method, and the array must
            ' match its parameters, or Invoke throws.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDeleteLogs() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        ' Assigning the inherited field is how code in ProcessDeleteTasks reaches this label.
        LabelDeleteLogs = label
        label.SkinID = "Label"
        ' SkinID must be set before ApplyStyleSheetSkin, which looks the skin up by that ID in the
        ' page's style sheet theme. Values set after the call, such as ID and Text, win over the
        ' skin's values.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDeleteLogs"
        ' With view state off, a Text change made in code during one request is not kept across a
        ' postback; each request rebuilds the label as "Older Than:".
        label.EnableViewState = False
        label.Text = "Older Than:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 157, 131, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue NoWrap"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 288, 51, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxDeleteDays() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        ' Exposed through the inherited field so ProcessDeleteTasks can read the chosen day count.
        NumericTextBoxDeleteDays = textBox
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxDeleteDays"
        ' Default of 90 days, set after the skin is applied so it overrides any skin value. Value
        ' is a Nullable(Of Double), so the box can also hold no number.
        textBox.Value = New Nullable(Of Double)(90.0R)
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 339, 149, False})
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        ' The non-breaking space keeps the day-count box and the "Days" label from rendering flush
        ' together.
        Dim literal As New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 488, 16, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDeleteDays() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDeleteDays = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDeleteDays"
        label.Text = "Days"
        ' Same as the other labels: with view state off, Text is restored from this builder on
        ' every request.
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 504, 124, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        ' Ends the day-count row and opens the status row with its label cell.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 628, 52, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelStatus() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelStatus = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelStatus"
        label.EnableViewState = False
        label.Text = "Task Status:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 680, 128, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 808, 48, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxNotExecuted() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        ' The five status boxes start in a fixed pattern: NotExecuted and Executing unchecked,
        ' while Completed, Canceled and Error start checked. The inherited fields expose each
        ' choice to ProcessDeleteTasks.
        CheckBoxNotExecuted = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxNotExecuted"
        checkBox.Text = "Not executed"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 856, 101, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        ' Whitespace literals between the check boxes render as a space, so the box captions don't
        ' run together.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 957, 14, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxExecuting() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxExecuting = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxExecuting"
        checkBox.Text = "Executing"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 971, 96, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1067, 14, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCompleted() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCompleted = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCompleted"
        checkBox.Text = "Completed"
        ' Checked by default, like Canceled and Error below.
        checkBox.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 1081, 111, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1192, 14, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCanceled() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCanceled = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCanceled"
        checkBox.Text = "Canceled"
        checkBox.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 1206, 109, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1315, 14, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxError() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxError = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxError"
        checkBox.Text = "Error"
        checkBox.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 1329, 103, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
        ' Closes the status row and adds a third row. Its empty label cell keeps the optimize box
        ' aligned with the value column above.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName""></td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1432, 96, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxOptimize() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxOptimize = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxOptimize"
        checkBox.Text = "Optimize task tables"
        ' Unchecked by default, unlike three of the status boxes.
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 1528, 106, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        ' Closes the last row; the control ends on a row close with no table close, matching its
        ' opening fragment.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1634, 18, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As interface_base_usercontrols_processdeletetasks_ascx)
        ' The order of the AddParsedSubObject calls is the render order. Each literal opens or
        ' closes the cells around its neighbouring control, so moving one call breaks the table
        ' markup.
        Dim literal2 As System.Web.UI.LiteralControl = __BuildControl__control2()
        ' AddParsedSubObject is reached through the IParserAccessor cast, and each call appends
        ' the object to ctrl's child controls; ctrl is the instance itself.
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal2)
        Dim labelDeleteLogsControl As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelDeleteLogs()
        parser.AddParsedSubObject(labelDeleteLogsControl)
        Dim literal3 As System.Web.UI.LiteralControl = __BuildControl__control3()
        parser.AddParsedSubObject(literal3)
        Dim deleteDaysControl As Global.SolneZa.SDK.Web.UI.NumericTextBox = __BuildControlNumericTextBoxDeleteDays()
        parser.AddParsedSubObject(deleteDaysControl)
        Dim literal4 As System.Web.UI.LiteralControl = __BuildControl__control4()
        parser.AddParsedSubObject(literal4)
        Dim labelDeleteDaysControl As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelDeleteDays()
        parser.AddParsedSubObject(labelDeleteDaysControl)
        Dim literal5 As System.Web.UI.LiteralControl = __BuildControl__control5()
        parser.AddParsedSubObject(literal5)
        Dim labelStatusControl As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelStatus()
        parser.AddParsedSubObject(labelStatusControl)
        Dim literal6 As System.Web.UI.LiteralControl = __BuildControl__control6()
        parser.AddParsedSubObject(literal6)
        Dim notExecutedControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxNotExecuted()
        parser.AddParsedSubObject(notExecutedControl)
        Dim literal7 As System.Web.UI.LiteralControl = __BuildControl__control7()
        parser.AddParsedSubObject(literal7)
        Dim executingControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxExecuting()
        parser.AddParsedSubObject(executingControl)
        Dim literal8 As System.Web.UI.LiteralControl = __BuildControl__control8()
        parser.AddParsedSubObject(literal8)
        Dim completedControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxCompleted()
        parser.AddParsedSubObject(completedControl)
        Dim literal9 As System.Web.UI.LiteralControl = __BuildControl__control9()
        parser.AddParsedSubObject(literal9)
        Dim canceledControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxCanceled()
        parser.AddParsedSubObject(canceledControl)
        Dim literal10 As System.Web.UI.LiteralControl = __BuildControl__control10()
        parser.AddParsedSubObject(literal10)
        Dim errorControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxError()
        parser.AddParsedSubObject(errorControl)
        Dim literal11 As System.Web.UI.LiteralControl = __BuildControl__control11()
        parser.AddParsedSubObject(literal11)
        Dim optimizeControl As Global.SolneZa.SDK.Web.UI.CheckBox = __BuildControlCheckBoxOptimize()
        parser.AddParsedSubObject(optimizeControl)
        Dim literal12 As System.Web.UI.LiteralControl = __BuildControl__control12()
        parser.AddParsedSubObject(literal12)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization runs first, and then the child tree is built, so all children exist
        ' before the later lifecycle stages reach them.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
