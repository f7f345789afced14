' Builds the child controls of a user control for creating game and voice servers, and renders an
' inline client script that refers to the form's controls by their runtime client IDs.
' FrameworkInitialize runs first: it points the control at its UTF-8 string resource and then
' builds the tree in a fixed order (ajax proxy, literal, panel container, literal, script block,
' closing literal). The script render alternates fixed text with ClientID values. Some of the
' fixed text is copied from the string resource by offset and length, and each write is bracketed
' by begin/end tracing calls.
Imports Web.GameHosting
Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
        Inherits Web.GameHosting.CreateGameVoiceServer1

#Region "Methods"

        ''' <summary>
        ''' Emits the client script piece by piece. Fixed fragments end by opening a JavaScript
        ''' string literal, a ClientID is written as that literal's content, and the next fragment
        ''' starts by closing it. Fragments and IDs must therefore keep their exact order, because
        ''' moving or dropping one write leaves the script syntactically broken. ClientID is read at
        ''' render time, so it carries whatever naming-container prefix the control has by then.
        ''' </summary>
        Private Sub __RenderRadScriptBlock(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' The tracing array holds the writer, the source path, a start offset, a length, and a
            ' flag. The flag is True around fixed text and False around ClientID writes. Offsets
            ' run on contiguously: 42814 + 568 = 43382, which is the next start.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 42814, 568, True})
            ' Copies 568 bytes starting at offset 0 of the string resource set up in
            ' FrameworkInitialize, so that pointer must already be assigned before rendering.
            Me.WriteUTF8ResourceString(__w, 0, 568, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43382, 46, False})
            ' Written between a fragment ending in an opening quote and one starting with the
            ' closing quote, this becomes the argument of a client-side lookup.
            __w.Write(CheckBoxGameServerAutomaticPort.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43428, 26, True})
            ' The checkbox is fetched with $get as a DOM element, while the numeric box is fetched
            ' with $find as a client component. That distinction is why the script later calls
            ' disable() and enable() on it rather than setting a disabled property.
            __w.Write("');" & vbCrLf & "        tbx = $find('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43454, 44, False})
            __w.Write(NumericTextBoxGameServerPort.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43498, 184, True})
            ' In the emitted script, a checked automatic-port box disables the port entry and an
            ' unchecked one enables it. The text then opens a slots-changed handler that picks up
            ' the max and min reminder labels with a '#'-prefixed id selector.
            __w.Write("');" & vbCrLf & "        if(cbx.checked)" & vbCrLf & "            tbx.disable();" & vbCrLf & "        else" & vbCrLf & "            tbx.enable();" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function gameServerSlotsChanged(sender, args) {" & vbCrLf & "        labelmax = $('#")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43682, 49, False})
            __w.Write(LabelGameServerMaxSlotsReminder.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43731, 28, True})
            __w.Write("');" & vbCrLf & "        labelmin = $('#")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43759, 49, False})
            __w.Write(LabelGameServerMinSlotsReminder.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 43808, 681, True})
            ' The resource offset continues from the previous copy: 0 + 568 = 568, and this copy
            ' is 681 bytes long.
            Me.WriteUTF8ResourceString(__w, 568, 681, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 44489, 50, False})
            ' The voice-server reminder labels follow the same max-then-min pattern as the
            ' game-server labels above.
            __w.Write(LabelVoiceServerMaxSlotsReminder.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 44539, 28, True})
            __w.Write("');" & vbCrLf & "        labelmin = $('#")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 44567, 50, False})
            __w.Write(LabelVoiceServerMinSlotsReminder.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 44617, 670, True})
            ' The next resource offset is 568 + 681 = 1249, so the three resource copies cover one
            ' contiguous run of the resource.
            Me.WriteUTF8ResourceString(__w, 1249, 670, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45287, 40, False})
            __w.Write(CheckBoxGameServerPrivate.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45327, 25, True})
            __w.Write("');" & vbCrLf & "        rbt = $get('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45352, 52, False})
            __w.Write(RadioButtonGameServerDefaultValues.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45404, 215, True})
            ' The emitted script sets the game password box's disabled flag to the negation of the
            ' private checkbox, so the box is editable only while private is checked. The
            ' assignment runs only when that variable holds a truthy value. The text then starts
            ' the voice-server automatic-port function.
            __w.Write("');" & vbCrLf & "        if(GameServerPrivatePasswordTextBox){" & vbCrLf & "            GameServerPrivatePasswordTextBox.disabled = !cbx.checked;" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function voiceServerAutomaticPort()" & vbCrLf & "    {" & vbCrLf & "        cbx = $get('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45619, 47, False})
            __w.Write(CheckBoxVoiceServerAutomaticPort.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45666, 26, True})
            __w.Write("');" & vbCrLf & "        tbx = $find('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45692, 45, False})
            __w.Write(NumericTextBoxVoiceServerPort.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45737, 175, True})
            ' This mirrors the game-server port toggle for the voice-server controls, then opens
            ' the voice private-slots function.
            __w.Write("');" & vbCrLf & "        if(cbx.checked)" & vbCrLf & "            tbx.disable();" & vbCrLf & "        else" & vbCrLf & "            tbx.enable();" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function voiceServerPrivateSlots()" & vbCrLf & "    {" & vbCrLf & "        cbx = $get('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45912, 41, False})
            __w.Write(CheckBoxVoiceServerPrivate.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45953, 25, True})
            __w.Write("');" & vbCrLf & "        rbt = $get('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 45978, 53, False})
            __w.Write(RadioButtonVoiceServerDefaultValues.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 46031, 229, True})
            ' From here on the script switches to double-quoted literals, so the fragment ends
            ' with an escaped double quote instead of a single one.
            __w.Write("');" & vbCrLf & "        if(VoiceServerPrivatePasswordTextBox)" & vbCrLf & "        {" & vbCrLf & "            VoiceServerPrivatePasswordTextBox.disabled = !cbx.checked;" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function creationTime(enable)" & vbCrLf & "    {" & vbCrLf & "        var sender = $find(""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 46260, 53, False})
            ' Uses the ClientID of the picker nested inside the date-time control, not the outer
            ' control, because the client functions act on the picker component.
            __w.Write(DateTimeCreationTime.DateTimePicker.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 46313, 239, True})
            ' The emitted function chooses between enableDateTime and disableDateTime from its
            ' boolean argument, passing the picker found above and Sys.EventArgs.Empty as the
            ' handler arguments.
            __w.Write(""");" & vbCrLf & "        if(enable)" & vbCrLf & "            enableDateTime(sender, Sys.EventArgs.Empty);" & vbCrLf & "        else" & vbCrLf & "            disableDateTime(sender, Sys.EventArgs.Empty);" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function deletionTime(enable)" & vbCrLf & "    {" & vbCrLf & "        var sender = $find(""")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 46552, 53, False})
            __w.Write(DateTimeDeletionTime.DateTimePicker.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/CreateGameVoiceServer.ascx", 46605, 180, True})
            ' The last fragment closes the deletion-time function and the script element, followed
            ' by two line breaks.
            __w.Write(""");" & vbCrLf & "        if(enable)" & vbCrLf & "            enableDateTime(sender, Sys.EventArgs.Empty);" & vbCrLf & "        else" & vbCrLf & "            disableDateTime(sender, Sys.EventArgs.Empty);" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this member.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control369() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl
            ' A plain literal holding two CR LF pairs, placed after the script block in the tree.
            __ctrl = New System.Web.UI.LiteralControl(vbCrLf & vbCrLf)
            ' The trace length of 4 matches the two CR LF pairs, and the True flag marks it as
            ' fixed text.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 46810, 4, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_creategamevoiceserver_ascx)
            Dim __ctrl1 As Telerik.Web.UI.RadAjaxManagerProxy = Me.__BuildControlRadAjaxManagerProxy1()
            Dim __ctrl2 As System.Web.UI.LiteralControl
            Dim __ctrl3 As SolneZa.SDK.Web.UI.Panel
            Dim __ctrl4 As System.Web.UI.LiteralControl
            Dim __ctrl5 As Telerik.Web.UI.RadScriptBlock
            Dim __ctrl6 As System.Web.UI.LiteralControl
            ' Adding through IParserAccessor lets each control be attached the same way parsed
            ' markup would attach it, rather than through the Controls collection directly.
            Dim __parser As System.Web.UI.IParserAccessor = __ctrl
            ' The ajax proxy is built before the declarations below are filled in, and is the
            ' first child added.
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControl__control69()
            __parser.AddParsedSubObject(__ctrl2)
            ' The panel container is the main form content. The literals on either side of it keep
            ' the whitespace between elements.
            __ctrl3 = Me.__BuildControlPanelContainer()
            __parser.AddParsedSubObject(__ctrl3)
            __ctrl4 = Me.__BuildControl__control368()
            __parser.AddParsedSubObject(__ctrl4)
            ' The script block goes in after the panel, so its ClientID references point at
            ' controls that already exist in the tree when rendering happens.
            __ctrl5 = Me.__BuildControlRadScriptBlock()
            __parser.AddParsedSubObject(__ctrl5)
            __ctrl6 = Me.__BuildControl__control369()
            __parser.AddParsedSubObject(__ctrl6)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Registers the string resource with offset 0 as its base, so the resource offsets
            ' used in the script render (0, 568, 1249) are taken from its start.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' Passes this instance as the root, so every child is added directly under the user
            ' control.
            Me.__BuildControlTree(Me)
        End Sub

#End Region
    End Class
End Namespace
