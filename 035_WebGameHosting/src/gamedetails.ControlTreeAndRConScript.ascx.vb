' Builds the game-details user control and renders the client script that opens the RCon command
' builder dialog. FrameworkInitialize runs the base setup, registers the shared string resource
' and then builds the child control tree. The tree holds two RadScriptBlocks, two literals and a
' panel, added in a fixed order. __RenderRadScriptBlock2 writes a JavaScript function that fills
' in client IDs, the UniqueID and the dialog URL from server controls before opening a fixed-size
' dialog.
Imports Web.GameHosting
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Global.Web.GameHosting.GameDetails

        ''' <summary>
        ''' Shared by every instance of the class and handed to SetStringResourcePointer with offset
        ''' 0 during initialization.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Each Write is bracketed by a Begin/End tracing pair, and the same source path is passed
        ''' on every call. The emitted script sets url, returnval, uniqueid and ajaxman as page
        ''' globals because none of them is declared with var.
        ''' </summary>
        Private Sub __RenderRadScriptBlock2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254301, 90, True})
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function ConfigureRConCommands() {" & vbCrLf & "        url = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254391, 101, False})
            ' ResolveUrl turns the app-relative "~/" path into one the browser can request. The
            ' query string then gets the hidden field's client ID as items, so the builder page
            ' can find the field that holds the commands.
            __w.Write(Me.ResolveUrl("~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/RConBuilder.aspx"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254492, 7, True})
            __w.Write("?items=")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254499, 41, False})
            __w.Write(HiddenFieldRConCommands.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254540, 21, True})
            __w.Write("';" & vbCrLf & "    returnval = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254561, 55, False})
            __w.Write(DialogLinkButtonConfigureRConCommands.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254616, 31, True})
            ' The literal "ReturnValue" is appended to the button's ClientID. For a ClientID of
            ' "x_Btn", the script gets returnval = 'x_BtnReturnValue'.
            __w.Write("ReturnValue';" & vbCrLf & "    uniqueid = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254647, 55, False})
            __w.Write(DialogLinkButtonConfigureRConCommands.UniqueID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254702, 8, True})
            __w.Write("';" & vbCrLf & "    ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254710, 114, False})
            ' ajaxman gets the manager's ClientID only when the manager exists and has EnableAJAX
            ' set. If there is no manager, the Nothing check stops the EnableAJAX access from
            ' being evaluated, and the script writes ajaxman = null.
            If Me.SolneZaPage.DefaultAjaxManager IsNot Nothing AndAlso Me.SolneZaPage.DefaultAjaxManager.EnableAJAX Then
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254824, 17, True})
                __w.Write(vbCrLf & "    ajaxman = '")
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254841, 48, False})
                __w.Write(Me.SolneZaPage.DefaultAjaxManager.ClientID)
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254889, 8, True})
                __w.Write("';" & vbCrLf & "    ")
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                ' This Begin, like the one at the end of the Else branch, is closed by the shared
                ' End call after End If. Removing that End call would leave either branch's
                ' tracing unbalanced.
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254897, 9, False})
            Else
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254906, 27, True})
                __w.Write(vbCrLf & "    ajaxman = null;" & vbCrLf & "    ")
                Me.__PageInspector_EndRenderTracing(New Object() {__w})
                Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254933, 11, False})
            End If
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/GameDetails.ascx", 254944, 122, True})
            ' The dialog always opens under the name 'GridSettings' at 800 by 510, whichever
            ' branch set ajaxman.
            __w.Write(vbCrLf & "        OpenDialogWithCustomSize('GridSettings', url, returnval, uniqueid, ajaxman, null, 800, 510);" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamedetails_ascx)
            Dim radScriptBlock1 As RadScriptBlock = Me.__BuildControlRadScriptBlock1()
            Dim literal2 As LiteralControl
            Dim panelContainer As SolneZa.SDK.Web.UI.Panel
            Dim literal1573 As LiteralControl
            Dim radScriptBlock2 As RadScriptBlock
            ' Children are attached through IParserAccessor.AddParsedSubObject. Their order below
            ' becomes the control collection order and so the render order: script block, literal,
            ' panel, literal, script block.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(radScriptBlock1)
            literal2 = Me.__BuildControl__control2()
            parser.AddParsedSubObject(literal2)
            panelContainer = Me.__BuildControlPanelContainer()
            parser.AddParsedSubObject(panelContainer)
            literal1573 = Me.__BuildControl__control1573()
            parser.AddParsedSubObject(literal1573)
            radScriptBlock2 = Me.__BuildControlRadScriptBlock2()
            parser.AddParsedSubObject(radScriptBlock2)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, then the string resource is registered, and only
            ' after that is the tree built. Building the tree before registering the resource
            ' would leave the child builders without it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
