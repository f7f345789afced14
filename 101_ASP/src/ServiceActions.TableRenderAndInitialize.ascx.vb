' Produces this user control's HTML and sets up its control tree. FrameworkInitialize runs the
' base setup, registers __stringResource and builds the child controls into this instance. The
' render method then writes fourteen children of the given container in a fixed index order, with
' literal whitespace and row markup between them. An outer table element surrounds most of the
' children only when the selected theme is MVC. Each literal write sits inside a matching pair of
' begin and end tracing calls.
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK
Imports SolneZa.GameHosting.SDK

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
    Inherits Global.Web.GameHosting.ServiceActions

    ''' <summary>
    ''' The container must hold at least fourteen children, indexed 0 through 13, because each index
    ''' is read directly. A shorter collection makes the indexer throw partway through, after
    ''' earlier markup has already been written to __w.
    ''' </summary>
    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Opens a tracing segment that the End call after the If closes. This keeps begin and end
        ' calls paired whether or not the theme branch runs.
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 476, 56, False})
        ' The opening table tag is written only here. The closing tag further down relies on the
        ' same check giving the same answer later in this call. Otherwise the output would have an
        ' unmatched tag.
        If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
            ' Inside the branch, the outer segment is closed and a new one is opened for the table
            ' literal. A third segment is then opened so that the shared End call after the If
            ' still has exactly one segment to close.
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 532, 11, True})
            __w.Write(vbCrLf & "<table>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 543, 11, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Children 0 through 11 are rendered back to back. Each pair is separated by a newline and
        ' four spaces of indentation.
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 1388, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 3252, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(2).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 7076, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(3).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 10902, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(4).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 13540, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(5).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 16853, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(6).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 17764, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(7).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 20577, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(8).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 21529, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(9).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 24746, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(10).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 26945, 6, True})
        __w.Write(vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(11).RenderControl(__w)
        ' Child 12 gets its own row with a single centered cell that spans two columns. This row
        ' markup is written in both themes, so outside MVC it appears without an enclosing table
        ' from this control.
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31087, 67, True})
        __w.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""Centered"" colspan=""2"">" & vbCrLf & "            ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(12).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31241, 28, True})
        __w.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31269, 56, False})
        ' This mirrors the earlier theme check so that the closing tag matches the opening one. It
        ' uses the same three-segment pattern to keep the trace calls balanced.
        If SolneZa.SDK.Web.Theme.SelectedThemeIsMVC() Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31325, 12, True})
            __w.Write(vbCrLf & "</table>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceActions.ascx", 31337, 12, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Child 13 is the last one written. In the MVC theme it falls after the closing table tag,
        ' so it sits outside the table.
        parameterContainer.Controls(13).RenderControl(__w)
    End Sub

    ''' <summary>
    ''' The base initialization runs first. Then __stringResource is registered at offset 0, and
    ''' only after that is the child control tree built into this control, the tree that later
    ''' supplies the children being rendered.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
