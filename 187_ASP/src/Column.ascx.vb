' Builds the markup for a form-viewer column user control when the page framework initializes it.
' FrameworkInitialize runs the base setup and then calls __BuildControlTree. That method appends a
' literal block that closes a table, adds a style rule for ConfigTable and opens a new table. It
' then appends the TRTopRow row, which holds one spacer cell spanning two columns. Each built
' control is passed to a trace hook, which does nothing unless its helper method could be found by
' reflection.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Partial Public Class interface_base_usercontrols_dynamicforms_formviewer_column_ascx
    Inherits Column1

    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Resolved once for the type when shared fields initialize, and left as Nothing when the
    ''' helper type cannot be found.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' The runtime uses this path to identify the control and to resolve app-relative URLs
        ' inside it.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer/Column.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "    </table>" & vbCrLf & "<style>" & vbCrLf & "    .ConfigTable {" & vbCrLf & "        float:left;" & vbCrLf & "    }" & vbCrLf & "</style>" & vbCrLf & "    <table  cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table ConfigTable"">          " & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 100, 182, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        ' Because throwOnError is False, GetType returns Nothing instead of throwing when the
        ' assembly or type is absent, so a missing helper only disables tracing.
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' Nothing is passed as the target because the helper is invoked as a shared method,
            ' and the parameter array is forwarded as given.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 325, 52, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control4()
        __ctrl.Add(cell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRTopRow() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        ' TRTopRow is not declared in this class, so assigning it here exposes the row to the
        ' inherited code before its cells are filled.
        Me.TRTopRow = row
        row.ID = "TRTopRow"
        Me.__BuildControl__control3(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 282, 106, False})
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_dynamicforms_formviewer_column_ascx)
        Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim row As System.Web.UI.HtmlControls.HtmlTableRow
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The literal is added before the row so that its table markup renders ahead of the row's
        ' output.
        parser.AddParsedSubObject(literal)
        row = Me.__BuildControlTRTopRow()
        parser.AddParsedSubObject(row)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization completes before the child controls are built and added.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
