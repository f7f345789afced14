' Builds part of the server-side control tree for a voice-server creation form: a Slots row,
' Startup and Priority rows, and the pieces of an Affinity row. Each builder creates one control,
' stores it in the matching field, sets its ID and properties, and returns it. Row builders fill
' their cells through a helper that adds a name cell before a value cell. Each cell builder adds
' whitespace, then the control, then whitespace, in that order. The Slots row is written as
' literal <tr>/<td> text, while Startup and Priority get HtmlTableRow objects with IDs.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRVoiceServerPort() As HtmlTableRow
        ' The new row goes into TRVoiceServerPort before its cells are built, so code-behind can
        ' reach the whole row through that field, for example to change its Visible setting.
        Dim row As New HtmlTableRow()
        TRVoiceServerPort = row
        row.ID = "TRVoiceServerPort"
        __BuildControl__control262(row.Cells)
        ' Every Function builder here hands its finished control to __PageInspector_SetTraceData
        ' just before returning it. The last array element is True for the literal builders and
        ' False for the others.
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 29885, 867, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control269() As LiteralControl
        ' The Slots row starts here as plain text, not as an HtmlTableRow. It uses the same
        ' FieldName class as the server-built cells so it looks like the other rows. No server
        ' object or ID exists for the row itself, only for the controls inside it.
        Dim literal As New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 30752, 116, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerSlots() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelVoiceServerSlots = label
        ' SkinID must be set before ApplyStyleSheetSkin so the named skin is picked. Properties
        ' assigned afterwards, such as Text, override whatever the skin supplies.
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelVoiceServerSlots"
        ' With view state off, the label's text is not kept across postbacks. Any text that
        ' code-behind assigns must be set again on every request.
        label.EnableViewState = False
        label.Text = "Slots:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 30868, 169, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control270() As LiteralControl
        ' This literal closes the name cell opened by __BuildControl__control269 and opens the
        ' FieldValue cell. The three Slots literals only form valid table markup when they are
        ' emitted in their 269, 270, 273 order.
        Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 31037, 122, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control271(ByVal __ctrl As Telerik.Web.UI.InputClientEvents)
        ' This is the name of a browser-side function that runs when the numeric value changes. A
        ' function with exactly this name has to be available in the page's script.
        __ctrl.OnValueChanged = "voiceServerSlotsChanged"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxVoiceServerSlots() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxVoiceServerSlots = textBox
        ' The skin named NumericTextBoxUInt is applied next, so the box's numeric limits and
        ' format come from the theme rather than from this code.
        textBox.SkinID = "NumericTextBoxUInt"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxVoiceServerSlots"
        ' SelectAll highlights the whole current value when the box gets focus, so typing replaces
        ' the slot count instead of adding to it.
        textBox.SelectionOnFocus = Telerik.Web.UI.SelectionOnFocus.SelectAll
        ' The client events object belongs to the text box. Setting its handler here attaches
        ' voiceServerSlotsChanged before the box is returned.
        __BuildControl__control271(textBox.ClientEvents)
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 31159, 292, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxVoiceServerPrivate() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxVoiceServerPrivate = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxVoiceServerPrivate"
        checkBox.Text = "Private"
        ' The onclick attribute is added through IAttributeAccessor, so it is rendered as raw
        ' markup. Clicking the box calls the browser function voiceServerPrivateSlots with no
        ' arguments.
        DirectCast(checkBox, IAttributeAccessor).SetAttribute("onclick", "voiceServerPrivateSlots();")
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 31451, 177, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control272() As LiteralControl
        ' The non-breaking space keeps the Private check box apart from the warning labels that
        ' follow it on the same line.
        Dim literal As New LiteralControl("&nbsp;" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 31628, 40, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerMinSlotsReminder() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelVoiceServerMinSlotsReminder = label
        ' No SkinID is set, so ApplyStyleSheetSkin uses the theme's default Label skin. The
        ' CssClass assigned afterwards replaces any class that skin sets.
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelVoiceServerMinSlotsReminder"
        label.CssClass = "LabelWarning"
        ' The reminder starts empty and hidden, and view state is off. Code that shows it must set
        ' both Text and Visible on each request where the warning applies.
        label.Text = ""
        label.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 31668, 162, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerMaxSlotsReminder() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        ' The maximum reminder follows the same pattern as the minimum one and shares the
        ' LabelWarning class, so both warnings look the same when shown.
        LabelVoiceServerMaxSlotsReminder = label
        label.ApplyStyleSheetSkin(Me.Page)
        label.EnableViewState = False
        label.ID = "LabelVoiceServerMaxSlotsReminder"
        label.CssClass = "LabelWarning"
        label.Text = ""
        label.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 31830, 162, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control273() As LiteralControl
        ' This closes the value cell and the Slots row, ending the literal markup that
        ' __BuildControl__control269 began.
        Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 31992, 92, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control276() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32181, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerStartup() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelVoiceServerStartup = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelVoiceServerStartup"
        label.EnableViewState = False
        ' The caption text is fixed here. View state is off, so a caption changed at runtime lasts
        ' for one request only.
        label.Text = "Startup:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 32215, 173, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control277() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32388, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control275() As HtmlTableCell
        ' The HtmlTableCell is built for the "td" tag, and its class goes in as a raw attribute.
        ' That gives it the same FieldName styling as the literal cells of the Slots row.
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = __BuildControl__control276()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        ' Children render in the order they are added: leading whitespace, then the label, then
        ' trailing whitespace. Changing the order of these calls changes the rendered layout.
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelVoiceServerStartup()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control277()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 32159, 264, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control279() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32476, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListVoiceServerStartup() As SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListVoiceServerStartup = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListVoiceServerStartup"
        ' The assembly and the enum type are given as strings, so the compiler does not check them
        ' here. A renamed or moved ServiceStartup type would not show up as a build error in this
        ' code.
        dropDown.EnumAssembly = "SolneZa.SDK"
        dropDown.EnumType = "SolneZa.SDK.Resources.Objects.ServiceStartup"
        Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 32510, 278, False})
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control280() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32788, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control278() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' The value cell gets the FieldValue class, matching the second literal cell of the Slots
        ' row, so values line up under one style.
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As LiteralControl = __BuildControl__control279()
        Dim dropDown As SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        dropDown = __BuildControlDropDownListVoiceServerStartup()
        parser.AddParsedSubObject(dropDown)
        literalAfter = __BuildControl__control280()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 32453, 370, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control274(ByVal __ctrl As HtmlTableCellCollection)
        ' The name cell is added before the value cell. Swapping these two calls would swap the
        ' columns for the Startup row.
        Dim nameCell As HtmlTableCell = __BuildControl__control275()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control278()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRVoiceServerStartup() As HtmlTableRow
        Dim row As New HtmlTableRow()
        ' Storing the row in TRVoiceServerStartup, with a fixed ID, lets code-behind show or hide
        ' the Startup caption and dropdown together.
        TRVoiceServerStartup = row
        row.ID = "TRVoiceServerStartup"
        __BuildControl__control274(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 32084, 770, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control283() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 32978, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerPriority() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelVoiceServerPriority = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelVoiceServerPriority"
        label.EnableViewState = False
        label.Text = "Priority:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 33012, 175, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control284() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33187, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control282() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = __BuildControl__control283()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelVoiceServerPriority()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control284()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 32956, 266, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control286() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33275, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListVoiceServerPriority() As SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListVoiceServerPriority = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListVoiceServerPriority"
        dropDown.EnumAssembly = "SolneZa.SDK"
        ' This dropdown draws its entries from a ProcessPriorityClass enum named by the strings
        ' above, not from items listed here. Like the Startup list, it has no compile-time check
        ' on those names.
        dropDown.EnumType = "SolneZa.SDK.Resources.Objects.ProcessPriorityClass"
        Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 33309, 285, False})
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control287() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33594, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control285() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As LiteralControl = __BuildControl__control286()
        Dim dropDown As SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        dropDown = __BuildControlDropDownListVoiceServerPriority()
        parser.AddParsedSubObject(dropDown)
        literalAfter = __BuildControl__control287()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 33252, 377, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control281(ByVal __ctrl As HtmlTableCellCollection)
        ' The same name-then-value order as the Startup row is used here, so both rows keep their
        ' captions in the first column.
        Dim nameCell As HtmlTableCell = __BuildControl__control282()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control285()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRVoiceServerPriority() As HtmlTableRow
        Dim row As New HtmlTableRow()
        ' TRVoiceServerPriority gives code-behind a handle to the whole Priority row, the same way
        ' TRVoiceServerStartup does for Startup.
        TRVoiceServerPriority = row
        row.ID = "TRVoiceServerPriority"
        __BuildControl__control281(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 32880, 780, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control290() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33784, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerAffinity() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelVoiceServerAffinity = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelVoiceServerAffinity"
        label.EnableViewState = False
        label.Text = "Affinity:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 33818, 175, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control291() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 33993, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control289() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        ' The Affinity caption cell follows the same leading-literal, label, trailing-literal
        ' pattern as the Startup and Priority name cells.
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = __BuildControl__control290()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelVoiceServerAffinity()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control291()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 33762, 266, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control293() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 34081, 34, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlVoiceServerAffinity() As interface_base_usercontrols_objectselection_serviceaffinity_ascx
        ' The affinity selector is a separate user control type, created in code and not from
        ' markup.
        Dim affinity As New interface_base_usercontrols_objectselection_serviceaffinity_ascx()
        VoiceServerAffinity = affinity
        ' InitializeAsUserControl attaches the new user control to the page and sets up its own
        ' event wiring. It has to run before the control is used, because a user control created
        ' with New is not initialized otherwise.
        affinity.InitializeAsUserControl(Me.Page)
        ' The ID is set after initialization. Code-behind and client script can refer to the
        ' selector as VoiceServerAffinity.
        affinity.ID = "VoiceServerAffinity"
        Me.__PageInspector_SetTraceData(New Object() {affinity, Nothing, 34115, 63, False})
        Return affinity
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control294() As LiteralControl
        ' This trailing whitespace literal has the same text as those that close the Startup and
        ' Priority value cells, keeping the rendered indentation of the Affinity value cell
        ' consistent with them.
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 34178, 30, True})
        Return literal
    End Function

End Class
End Namespace
