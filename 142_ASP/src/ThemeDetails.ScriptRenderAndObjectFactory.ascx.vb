' Renders this user control's markup: three child controls of a container, each followed by a line
' break, then a script block. The script text comes from stored string resource slices, with
' KendoIframe's client ID written between them twice. Every write is wrapped in a begin/end render
' tracing pair. FrameworkInitialize must set the resource pointer before rendering reads those
' slices. A factory class creates instances of the control.
Imports System.Web.UI

Namespace ASP
    Partial Public Class interface_base_usercontrols_themedetails_ascx
        Inherits Web.Base.ThemeDetails

        ''' <summary>
        ''' Requires parameterContainer to hold at least three child controls, because indexes 0 to
        ''' 2 are read directly.
        ''' </summary>
        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            ' Each Begin call is matched by an End call after exactly one write, passing the
            ' writer, source path, a position, a length and a flag.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 481, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 31922, 2, True})
            __w.Write(vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(2).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 32007, 91, True})
            __w.Write(vbCrLf & "<script>" & vbCrLf & "    function ApplySideBarColorFilter() {" & vbCrLf & "        i = document.getElementById(""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 32098, 28, False})
            ' The client ID, not the server ID, is written so document.getElementById in the
            ' script finds the rendered iframe element.
            __w.Write(KendoIframe.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 32126, 649, True})
            ' Writes 649 characters from offset 0 of the resource set in FrameworkInitialize.
            Me.WriteUTF8ResourceString(__w, 0, 649, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 32775, 28, False})
            __w.Write(KendoIframe.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/ThemeDetails.ascx", 32803, 45179, True})
            ' Starts at offset 649, right where the previous slice ended, so the two slices read
            ' adjacent text.
            Me.WriteUTF8ResourceString(__w, 649, 45179, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Has to run before any render, since WriteUTF8ResourceString reads through this
            ' pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace

Namespace __ASP
    Friend Class FastObjectFactory_app_web_themedetails_ascx_db696651
        ''' <summary>
        ''' The private constructor leaves the shared factory method as the only entry point.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Shared Function Create_ASP_interface_base_usercontrols_themedetails_ascx() As Object
            ' The control is returned typed as Object, so callers must cast it.
            Dim control As Object = New ASP.interface_base_usercontrols_themedetails_ascx()
            Return control
        End Function
    End Class
End Namespace
