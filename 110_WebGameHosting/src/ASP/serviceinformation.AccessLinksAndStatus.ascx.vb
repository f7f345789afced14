Imports Web.GameHosting
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Net
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI
Imports SolneZa.GameHosting.SDK.Objects

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_serviceinformation_ascx
    Inherits Global.Web.GameHosting.ServiceInformation

    ''' <summary>
    ''' This class builds the control tree for ServiceInformation. Each builder creates one control,
    ''' assigns the matching field where there is one, sets its properties and returns it to its
    ''' parent.
    ''' </summary>
    <DebuggerNonUserCode>
    Private Function __BuildControl__control47() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7995, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control48() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8086, 128, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelFtp() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        ' The field is assigned before anything else so the Protected WithEvents field in
        ' ServiceInformation points at this exact instance. Without the assignment the field stays
        ' Nothing and any code that sets the label through it fails.
        LabelFtp = label
        label.SkinID = "Label"
        ' SkinID has to be set first because ApplyStyleSheetSkin picks the skin by that ID.
        ' Properties set after this call, such as Text, win over any skin values.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFtp"
        ' The caption is fixed text rebuilt on every request, so keeping it in view state would
        ' only make the page larger.
        label.EnableViewState = False
        label.Text = "FTP:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 8214, 158, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control49() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8372, 134, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlHyperLinkFtpDisplay() As SolneZa.SDK.Web.UI.HyperLink
        Dim link As New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkFtpDisplay = link
        link.SkinID = "HyperLink"
        link.ApplyStyleSheetSkin(Me.Page)
        link.ID = "HyperLinkFtpDisplay"
        ' Opening the link in a new window keeps this panel page open while the user follows it.
        link.Target = "_blank"
        Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 8506, 161, False})
        Return link
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control50() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8667, 100, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderFtpAccess() As SolneZa.SDK.Web.UI.PlaceHolder
        ' The placeholder wraps the whole table row, including its tr tags, so hiding it removes
        ' the row entirely instead of leaving an empty cell.
        Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderFtpAccess = holder
        holder.ID = "PlaceHolderFtpAccess"
        Dim parser As System.Web.UI.IParserAccessor = holder
        ' Children render in the order added. The literals open the row and the first cell, the
        ' label fills it, the next literal closes it and opens the value cell, and the last
        ' literal closes the row. Reordering these calls produces broken table markup.
        parser.AddParsedSubObject(__BuildControl__control48())
        parser.AddParsedSubObject(__BuildControlLabelFtp())
        parser.AddParsedSubObject(__BuildControl__control49())
        parser.AddParsedSubObject(__BuildControlHyperLinkFtpDisplay())
        parser.AddParsedSubObject(__BuildControl__control50())
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 8021, 771, False})
        Return holder
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control51() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8792, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control52() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8992, 128, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelServer() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        ' The field must be assigned here even though the row may be hidden, so code can still
        ' reach the link without checking for Nothing.
        LabelServer = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServer"
        label.EnableViewState = False
        label.Text = "Server:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 9120, 164, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control53() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9284, 134, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlHyperLinkServer() As SolneZa.SDK.Web.UI.HyperLink
        Dim link As New SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkServer = link
        link.SkinID = "HyperLink"
        link.ApplyStyleSheetSkin(Me.Page)
        link.ID = "HyperLinkServer"
        ' The host link also opens in a new window, for the same reason as the file-transfer link.
        link.Target = "_blank"
        Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 9418, 157, False})
        Return link
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control54() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9575, 100, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderServer() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderServer = holder
        holder.ID = "PlaceHolderServer"
        ' The host-machine row sits inside this placeholder, so a single permission rule governs
        ' the label and the link together. The rule is kept as one literal string of two
        ' parenthesized groups, and an edit to it changes who sees the row.
        holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({07405876-e8c2-4b24-a774-4ef57f596384,1,16})"
        Dim parser As System.Web.UI.IParserAccessor = holder
        parser.AddParsedSubObject(__BuildControl__control52())
        parser.AddParsedSubObject(__BuildControlLabelServer())
        parser.AddParsedSubObject(__BuildControl__control53())
        parser.AddParsedSubObject(__BuildControlHyperLinkServer())
        parser.AddParsedSubObject(__BuildControl__control54())
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 8818, 882, False})
        Return holder
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control55() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9700, 26, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control56() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9800, 128, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelFastDownload() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelFastDownload = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFastDownload"
        label.EnableViewState = False
        label.Text = "Fast Downloads:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 9928, 178, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control57() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10106, 134, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlHyperLinkFastDownloadDisplay() As SolneZa.SDK.Web.UI.HyperLink
        Dim link As New SolneZa.SDK.Web.UI.HyperLink()
        ' The fast-download link is assigned to its field at creation, like the file-transfer
        ' link, so code can set its address and text.
        HyperLinkFastDownloadDisplay = link
        link.SkinID = "HyperLink"
        link.ApplyStyleSheetSkin(Me.Page)
        link.ID = "HyperLinkFastDownloadDisplay"
        ' The fast-download link opens in a new window as well, so all three links behave the
        ' same.
        link.Target = "_blank"
        Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 10240, 170, False})
        Return link
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control58() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10410, 100, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderFastDownloadAccess() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderFastDownloadAccess = holder
        ' The fast-download row is wrapped in its own placeholder, with no permission string, so
        ' it can be shown or hidden apart from the file-transfer row.
        holder.ID = "PlaceHolderFastDownloadAccess"
        Dim parser As System.Web.UI.IParserAccessor = holder
        parser.AddParsedSubObject(__BuildControl__control56())
        parser.AddParsedSubObject(__BuildControlLabelFastDownload())
        parser.AddParsedSubObject(__BuildControl__control57())
        parser.AddParsedSubObject(__BuildControlHyperLinkFastDownloadDisplay())
        parser.AddParsedSubObject(__BuildControl__control58())
        Me.__PageInspector_SetTraceData(New Object() {holder, Nothing, 9726, 809, False})
        Return holder
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control59() As System.Web.UI.LiteralControl
        ' Unlike the rows above, the status row is plain literal markup with no placeholder or
        ' server-side row around it. This control gives it no switch of its own to hide it.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10535, 116, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelServiceStatus() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelServiceStatus = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServiceStatus"
        label.EnableViewState = False
        label.Text = "Status:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 10651, 167, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control60() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 10818, 122, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelServiceStatusDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelServiceStatusDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServiceStatusDisplay"
        ' The status label gets its enum as a type name and an assembly name in plain strings. A
        ' rename or move of that enum is therefore not caught at build time, and these strings
        ' must be changed with it.
        label.EnumAssembly = "SolneZa.SDK"
        label.EnumType = "SolneZa.SDK.Resources.Objects.ServiceStatus"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 10940, 217, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control61() As System.Web.UI.LiteralControl
        ' This whitespace sits between the status and process id labels, so both render side by
        ' side in one value cell.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11157, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelServicePid() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelServicePid = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        ' No text is set here, so the process id shows only what is assigned through
        ' LabelServicePid. View state stays on, so an assigned value survives a postback without
        ' being set again.
        label.ID = "LabelServicePid"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 11191, 88, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control62() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11279, 92, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control65() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11459, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelStartedOn() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelStartedOn = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelStartedOn"
        label.EnableViewState = False
        label.Text = "Started On:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 11493, 167, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control66() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11660, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control64() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' The class is set as a plain HTML attribute so this cell picks up the same FieldName
        ' styling as the literal cells in the other rows.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control65())
        parser.AddParsedSubObject(__BuildControlLabelStartedOn())
        parser.AddParsedSubObject(__BuildControl__control66())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 11437, 258, False})
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control68() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11748, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlLabelStartedOnDisplay() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelStartedOnDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelStartedOnDisplay"
        ' Like the process id, the start time has no text here and must be assigned through
        ' LabelStartedOnDisplay. View state stays on so the value holds across postbacks.
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 11782, 94, False})
        Return label
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control69() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11876, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control67() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        ' FieldValue matches the class used on the value cells of the literal-built rows, so all
        ' values line up in one styled column.
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(__BuildControl__control68())
        parser.AddParsedSubObject(__BuildControlLabelStartedOnDisplay())
        parser.AddParsedSubObject(__BuildControl__control69())
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 11725, 186, False})
        Return cell
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control63(ByVal cells As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        ' The name cell is added before the value cell, matching the caption-then-value column
        ' order of the other rows.
        cells.Add(__BuildControl__control64())
        cells.Add(__BuildControl__control67())
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlTRStartedOn() As System.Web.UI.HtmlControls.HtmlTableRow
        ' The started-on row is a server-side row with an ID, so it can be hidden as a unit
        ' through TRStartedOn while the other rows stay.
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRStartedOn = row
        row.ID = "TRStartedOn"
        ' HtmlTableRow only holds HtmlTableCell children, so its cells go through row.Cells and no
        ' whitespace literals are placed between them.
        __BuildControl__control63(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 11371, 571, False})
        Return row
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control70() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 11942, 26, True})
        Return literal
    End Function

End Class
End Namespace
