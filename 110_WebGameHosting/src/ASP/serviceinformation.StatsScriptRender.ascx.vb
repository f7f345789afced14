' Writes the markup and inline client script for a game service information control, one fragment
' at a time, into the HtmlTextWriter passed to the render method. Literal HTML and JavaScript
' alternate with server values: the selected game's id, the client ids of the auto-refresh
' checkbox, the meter bars and texts, a task panel, a page icon and a tooltip manager, the refresh
' interval and localized messages. Long literal runs come from an embedded resource read by offset
' and length, and shorter ones are inline strings. Each write sits between a begin and an end
' tracing call. A final conditional block adds a script that shows a version-update notification
' when the selected game's recorded version is missing from the service or differs from it.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports System.Web


Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_serviceinformation_ascx
    Inherits Web.GameHosting.ServiceInformation

    ''' <summary>
    ''' Renders the control's content. The child control supplied by parameterContainer goes between
    ''' the hidden game id field and the script block. The writes must stay in this order because
    ''' each expression is spliced into the middle of a JavaScript statement: the literal before it
    ''' opens the statement and the literal after it closes it. Moving or dropping any write leaves
    ''' the emitted script syntactically broken.
    ''' </summary>
    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Each tracing call passes the writer, the source markup path, a start offset, a length,
        ' and a flag. The flag is True around literal text and False around expressions. The
        ' offsets chain: 443 + 32 = 475, which is the start of the next fragment.
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 443, 32, True})
        ' Opens the hidden input's value attribute, which the literal after the game id closes.
        __w.Write(vbCrLf & vbCrLf & "<input type=""hidden"" value=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 475, 67, False})
        ' Id of the currently selected game, written raw into the attribute so client code can
        ' read it by the GameId id, or receive it under the GameId name on post.
        __w.Write(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 542, 32, True})
        __w.Write(""" id=""GameId"" name=""GameId"" />" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Renders only the first child of the container, so the container must hold at least one
        ' control; indexing an empty collection throws.
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 23176, 117, True})
        ' Starts the toggle function. It looks up the auto-refresh checkbox by client id and
        ' schedules the next poll only while auto update isn't flagged as stopped and the box
        ' exists and is checked.
        __w.Write(vbCrLf & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function toggleAutoUpdateCurrentStats(serviceId) {" & vbCrLf & "        var cbx = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 23293, 37, False})
        __w.Write(CheckBoxAutoRefresh.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 23330, 442, True})
        ' Resource runs are consecutive slices of one embedded block. This slice covers 0 to 442,
        ' the next starts at 442 with length 544, and 442 + 544 = 986 starts the one after. If the
        ' block changes, offsets and lengths must be kept in step.
        Me.WriteUTF8ResourceString(__w, 0, 442, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 23772, 37, False})
        __w.Write(CheckBoxAutoRefresh.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 23809, 163, True})
        ' The timeout is built as a string, so serviceId is formatted into the text
        ' "getStatus(<id>)" and evaluated later in global scope.
        __w.Write(""");" & vbCrLf & "        if (!window._autoUpdateStopped && cbx && cbx.checked)" & vbCrLf & "            window._autoUpdateTimeout = setTimeout(String.format(""getStatus({0})"", serviceId), ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 23972, 31, False})
        ' AutoRefreshTime is multiplied into the milliseconds setTimeout expects; for example, 15
        ' becomes a delay of 15000.
        __w.Write(AutoRefreshTime * 1000)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24003, 221, True})
        ' The stop function cancels the pending timeout and sets window._queryCompleted. getStatus
        ' then begins by testing which meters are on the page.
        __w.Write(");" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function stopAutoUpdateCurrentStats(serviceId) {" & vbCrLf & "        clearTimeout(window._autoUpdateTimeout);" & vbCrLf & "        window._queryCompleted = true;" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function getStatus(serviceId) {" & vbCrLf & "        if ($get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24224, 35, False})
        ' getStatus calls the server only when at least one of the bandwidth, memory or CPU meter
        ' bars is present.
        __w.Write(MeterBandwidthBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24259, 12, True})
        __w.Write(""") || $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24271, 32, False})
        __w.Write(MeterMemoryBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24303, 12, True})
        __w.Write(""") || $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24315, 29, False})
        __w.Write(MeterCpuBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24344, 144, True})
        ' getStatusCallBack is passed as both the success and the failure handler, so it runs
        ' whichever way the server call ends.
        __w.Write(""")) {" & vbCrLf & "            SolneZa.CallBacks.ServiceManager.getStatus(serviceId, getStatusCallBack, getStatusCallBack);" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        if ($get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24488, 33, False})
        ' The players bar test continues in the next resource slice.
        __w.Write(MeterPlayersBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 24521, 544, True})
        Me.WriteUTF8ResourceString(__w, 442, 544, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25065, 35, False})
        ' This negated test holds only when none of the three meter bars is present. In that case
        ' the script calls startAutoUpdateCurrentStats and returns before touching any meter.
        __w.Write(MeterBandwidthBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25100, 13, True})
        __w.Write(""") && !$get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25113, 32, False})
        __w.Write(MeterMemoryBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25145, 13, True})
        __w.Write(""") && !$get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25158, 29, False})
        __w.Write(MeterCpuBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25187, 148, True})
        __w.Write(""")) {" & vbCrLf & "                startAutoUpdateCurrentStats(this._ServiceId);" & vbCrLf & "            }" & vbCrLf & "            return;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        var meterbar = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25335, 33, False})
        ' The players bar and its text element feed the meterbar and metertext variables that the
        ' following resource slice uses.
        __w.Write(MeterPlayersBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25368, 35, True})
        __w.Write(""");" & vbCrLf & "        var metertext = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25403, 34, False})
        __w.Write(MeterPlayersText.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 25437, 883, True})
        ' This slice starts at 986 = 442 + 544, directly after the previous one, and runs 883
        ' characters to 1869.
        Me.WriteUTF8ResourceString(__w, 986, 883, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 26320, 35, False})
        ' The same none-of-three test repeats here, with the same restart-and-return behaviour
        ' when all three meters are absent.
        __w.Write(MeterBandwidthBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 26355, 13, True})
        __w.Write(""") && !$get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 26368, 32, False})
        __w.Write(MeterMemoryBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 26400, 13, True})
        __w.Write(""") && !$get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 26413, 29, False})
        __w.Write(MeterCpuBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 26442, 702, True})
        ' This slice runs from 1869 for 702 characters, ending at 2571, where the memory slice
        ' begins.
        Me.WriteUTF8ResourceString(__w, 1869, 702, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27144, 35, False})
        ' For the bandwidth meter, the width is set to "0%" when the bar exists, and its text is
        ' rebuilt from the result.
        __w.Write(MeterBandwidthBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27179, 35, True})
        __w.Write(""");" & vbCrLf & "        var metertext = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27214, 36, False})
        __w.Write(MeterBandwidthText.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27250, 121, True})
        __w.Write(""");" & vbCrLf & "        if (meterbar) {" & vbCrLf & "            meterbar.style.width = ""0%"";" & vbCrLf & "            metertext.innerHTML = String.format(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27371, 35, False})
        ' The localized message is used as a format string with one argument, filled by
        ' getFileSizeFromBytes(result.BandwidthLastSecond). It is inserted unescaped between
        ' double quotes, so it must contain no double quote or line break.
        __w.Write(Message_BandwidthPerSecond)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27406, 97, True})
        __w.Write(""", getFileSizeFromBytes(result.BandwidthLastSecond));" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        var meterbar = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27503, 32, False})
        ' The memory bar and text ids feed the slice that starts at 2571 and runs 806 characters.
        __w.Write(MeterMemoryBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27535, 35, True})
        __w.Write(""");" & vbCrLf & "        var metertext = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27570, 33, False})
        __w.Write(MeterMemoryText.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 27603, 806, True})
        Me.WriteUTF8ResourceString(__w, 2571, 806, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 28409, 29, False})
        ' The CPU bar and text ids feed the slice at 3377 = 2571 + 806, which is 353 characters
        ' long.
        __w.Write(MeterCpuBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 28438, 35, True})
        __w.Write(""");" & vbCrLf & "        var metertext = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 28473, 30, False})
        __w.Write(MeterCpuText.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 28503, 353, True})
        Me.WriteUTF8ResourceString(__w, 3377, 353, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 28856, 27, False})
        ' Client id of the new-task panel, passed into the call that ends this function.
        __w.Write(PanelNewTask.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 28883, 82, True})
        ' Starts the notification function, whose element lookups use idprefix as the client id
        ' prefix of the page icons control.
        __w.Write("');" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function ShowSteamUpdateNotification() {" & vbCrLf & "        var idprefix=""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 28965, 80, False})
        ' Requires a master page holding a PageIcons control with a PageIcons1 child. FindControl
        ' returns Nothing when either is absent, and reading ClientID then throws during render.
        __w.Write(Me.Page.Master.FindControl("PageIcons").FindControl("PageIcons1").ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 29045, 617, True})
        Me.WriteUTF8ResourceString(__w, 3730, 617, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 29662, 71, False})
        ' Client id of the page's tooltip manager, found by id through the utility lookup and used
        ' to create a tooltip on the icon element.
        __w.Write(SolneZa.SDK.Web.Utility.FindControlById("ToolTipManager").ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 29733, 109, True})
        ' A new tooltip is attached to the icon element, given the message text, and shown at
        ' once.
        __w.Write(""");" & vbCrLf & "        var tooltip = tooltipmanager.createToolTip(steamicon.get_element());" & vbCrLf & "        tooltip.set_text(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 29842, 37, False})
        ' The update message is inserted unescaped between double quotes, so it carries the same
        ' no-quote, no-line-break requirement as the bandwidth message.
        __w.Write(Message_SteamUpdateAvailable)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 29879, 54, True})
        __w.Write(""");" & vbCrLf & "        tooltip.show();" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 29933, 693, False})
        ' True when the game has a recorded version and the service either lacks one or holds a
        ' different string. For example, game "1.2" and service "1.1" match, and so does game
        ' "1.2" with no service value. Game "1.2" with service "1.2" doesn't, and a game with no
        ' value never matches.
        If (SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().AppData.HasValue("__TCA:STEAM_API_GAME_VERSION") AndAlso SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService().AppData.HasValue("__TCA:STEAM_API_GAME_VERSION") AndAlso CStr(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().AppData("__TCA:STEAM_API_GAME_VERSION")) <> CStr(SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService().AppData("__TCA:STEAM_API_GAME_VERSION"))) OrElse (SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().AppData.HasValue("__TCA:STEAM_API_GAME_VERSION") AndAlso Not SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService().AppData.HasValue("__TCA:STEAM_API_GAME_VERSION")) Then
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 30626, 132, True})
            ' The load handler removes itself through arguments.callee on first run, so the
            ' notification shows once rather than after every later application load event.
            __w.Write(vbCrLf & "    Sys.Application.add_load(function () { ShowSteamUpdateNotification(); Sys.Application.remove_load(arguments.callee); });" & vbCrLf & "    ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            ' This begin call is paired with the end call after End If. When the condition is
            ' false, the begin made before the test pairs with that same end call instead, so
            ' begin and end calls stay balanced on both paths.
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 30758, 12, False})
        End If
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/GameHosting/UserControls/ServiceInformation.ascx", 30770, 11, True})
        ' Closes the script block opened before the toggle function.
        __w.Write(vbCrLf & "</script>")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub
End Class
End Namespace
