' Builds the table rows that show CPU, memory and bandwidth meters in the service information
' control, plus the text div and value cell of the players meter. Each row builder creates an
' HtmlTableRow, stores it in its field and sets its ID, then hands the row's Cells collection to a
' helper. That helper adds a name cell first and a value cell second. A name cell wraps a skinned
' label between whitespace literals. A value cell opens a "Meter" div in a literal, adds a Bar div
' and a Text div, and closes the div in a second literal, so the order in which children are added
' must not change.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

    Partial Public Class interface_gamehosting_usercontrols_serviceinformation_ascx
        Inherits Global.Web.GameHosting.ServiceInformation

        ''' <summary>
        ''' Creates the Text div of the players meter and stores it in MeterPlayersText, so the
        ''' class can reach it as a field once the tree is built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMeterPlayersText() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.MeterPlayersText = ctrl
            ' HtmlGenericControl has no CssClass property, so the class is set as a raw attribute
            ' through IAttributeAccessor; it renders as class="Text" on the div.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Text")
            ctrl.ID = "MeterPlayersText"
            ' The array starts with the control, then Nothing and fixed values. Its last flag is
            ' True in the literal builders in this file and False for the labels, divs, cells and
            ' rows.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15723, 61, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the "Meter" div that the players value cell opens in its first literal, then adds
        ''' indentation; it must stay the last child of that cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control93() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15784, 36, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the players value cell, whose children together render as td &gt; div.Meter &gt;
        ''' (Bar div, Text div).
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalStart As LiteralControl = Me.__BuildControl__control92()
            Dim meterBar As HtmlGenericControl
            Dim meterText As HtmlGenericControl
            Dim literalEnd As LiteralControl
            ' AddParsedSubObject appends each child in call order, so the literal markup and the
            ' two divs render in exactly the order of the calls below.
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            ' The opening literal comes first because it writes the raw '<div class="Meter">' tag.
            ' Moving it would leave the Bar and Text divs outside the meter wrapper.
            parser.AddParsedSubObject(literalStart)
            meterBar = Me.__BuildControlMeterPlayersBar()
            parser.AddParsedSubObject(meterBar)
            meterText = Me.__BuildControlMeterPlayersText()
            parser.AddParsedSubObject(meterText)
            ' The closing literal goes last so its "</div>" matches the wrapper opened by the
            ' first literal; adding another child after it would render outside the meter.
            literalEnd = Me.__BuildControl__control93()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 15588, 237, False})
            Return cell
        End Function

        ''' <summary>
        ''' Fills a row's cell collection: the name cell is added before the value cell, so the
        ''' label renders in the first column and the meter in the second.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control87(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = Me.__BuildControl__control88()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control91()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Builds the players row. The field is assigned before the cells are filled, so
        ''' TRCurrentPlayers already refers to the row while its children are being built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRCurrentPlayers() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.TRCurrentPlayers = row
            row.ID = "TRCurrentPlayers"
            ' Passes row.Cells rather than the row itself. The helper only adds HtmlTableCell
            ' objects, which is all that HtmlTableCellCollection accepts.
            Me.__BuildControl__control87(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 15280, 576, False})
            Return row
        End Function

        ''' <summary>
        ''' Returns a whitespace literal made of a newline and row-level indentation; it adds no
        ''' elements, only text between rows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15856, 26, True})
            Return literal
        End Function

        ''' <summary>
        ''' Indentation literal that opens the CPU name cell before its label.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15971, 34, True})
            Return literal
        End Function

        ''' <summary>
        ''' Builds the "CPU:" caption label, stores it in LabelCurrentCpu and gives it a fixed ID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCurrentCpu() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            Me.LabelCurrentCpu = label
            label.SkinID = "Label"
            ' The SkinID is set before ApplyStyleSheetSkin so the "Label" skin is the one applied.
            ' Because Text is set afterwards, the literal caption wins over any text the skin
            ' supplies.
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelCurrentCpu"
            ' With view state off, any change to this label made during a request is not carried
            ' to the next postback and must be applied again on each request.
            label.EnableViewState = False
            label.Text = "CPU:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 16005, 161, False})
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16166, 30, True})
            Return literal
        End Function

        ''' <summary>
        ''' CPU name cell: a "FieldName" td that holds the label between two whitespace literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalStart As LiteralControl = Me.__BuildControl__control97()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            ' Leading whitespace, then the label, then trailing whitespace. Only the label renders
            ' as an element, so the order just keeps the output indented.
            parser.AddParsedSubObject(literalStart)
            label = Me.__BuildControlLabelCurrentCpu()
            parser.AddParsedSubObject(label)
            literalEnd = Me.__BuildControl__control98()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 15949, 252, False})
            Return cell
        End Function

        ''' <summary>
        ''' Writes the raw opening tag of the CPU meter wrapper. The wrapper is plain text, not a
        ''' control, so it has no ID and cannot be reached from code.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                <div class=""Meter"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16254, 53, True})
            Return literal
        End Function

        ''' <summary>
        ''' Creates the CPU meter's Bar div and keeps it in MeterCpuBar. Its ID is what ties this
        ''' div to the field name.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMeterCpuBar() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.MeterCpuBar = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Bar")
            ctrl.ID = "MeterCpuBar"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16307, 55, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the CPU meter's Text div, the sibling that follows the bar inside the same
        ''' wrapper, and keeps it in MeterCpuText.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMeterCpuText() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.MeterCpuText = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Text")
            ctrl.ID = "MeterCpuText"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16362, 57, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Ends the CPU meter wrapper opened by the literal from __BuildControl__control100.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16419, 36, True})
            Return literal
        End Function

        ''' <summary>
        ''' CPU value cell, built the same way as the players value cell: opening literal, bar,
        ''' text, closing literal, in that order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalStart As LiteralControl = Me.__BuildControl__control100()
            Dim meterBar As HtmlGenericControl
            Dim meterText As HtmlGenericControl
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalStart)
            meterBar = Me.__BuildControlMeterCpuBar()
            parser.AddParsedSubObject(meterBar)
            meterText = Me.__BuildControlMeterCpuText()
            parser.AddParsedSubObject(meterText)
            literalEnd = Me.__BuildControl__control101()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16231, 229, False})
            Return cell
        End Function

        ''' <summary>
        ''' Adds the CPU label cell, then the CPU meter cell, to the row's cells.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control95(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = Me.__BuildControl__control96()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control99()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Builds the CPU row with ID "TRCurrentCpu" and keeps it in TRCurrentCpu, so the class can
        ''' reach the whole row through that field.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRCurrentCpu() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.TRCurrentCpu = row
            row.ID = "TRCurrentCpu"
            Me.__BuildControl__control95(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 15882, 609, False})
            Return row
        End Function

        ''' <summary>
        ''' Newline and indentation literal at row depth, the same text as
        ''' __BuildControl__control94.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16491, 26, True})
            Return literal
        End Function

        ''' <summary>
        ''' Indentation literal that opens the memory name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control105() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16609, 34, True})
            Return literal
        End Function

        ''' <summary>
        ''' Memory caption label, built like the CPU label: skin applied first, then the ID, with
        ''' view state off and the text "Memory:".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCurrentMemory() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            Me.LabelCurrentMemory = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelCurrentMemory"
            label.EnableViewState = False
            label.Text = "Memory:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 16643, 167, False})
            Return label
        End Function

        ''' <summary>
        ''' Trailing whitespace after the memory label, closing the cell's content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control106() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16810, 30, True})
            Return literal
        End Function

        ''' <summary>
        ''' Memory name cell, whose children come in the same order as the CPU name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalStart As LiteralControl = Me.__BuildControl__control105()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalStart)
            label = Me.__BuildControlLabelCurrentMemory()
            parser.AddParsedSubObject(label)
            literalEnd = Me.__BuildControl__control106()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16587, 258, False})
            Return cell
        End Function

        ''' <summary>
        ''' Opens the memory meter wrapper; its closing tag is emitted by
        ''' __BuildControl__control109.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                <div class=""Meter"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16898, 53, True})
            Return literal
        End Function

        ''' <summary>
        ''' Memory meter Bar div, kept in MeterMemoryBar.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMeterMemoryBar() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.MeterMemoryBar = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Bar")
            ctrl.ID = "MeterMemoryBar"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16951, 58, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Memory meter Text div, kept in MeterMemoryText and added right after the bar.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMeterMemoryText() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.MeterMemoryText = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Text")
            ctrl.ID = "MeterMemoryText"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17009, 60, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closing tag for the memory meter wrapper followed by indentation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17069, 36, True})
            Return literal
        End Function

        ''' <summary>
        ''' Memory value cell, where the wrapper literals must enclose the bar and text divs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalStart As LiteralControl = Me.__BuildControl__control108()
            Dim meterBar As HtmlGenericControl
            Dim meterText As HtmlGenericControl
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalStart)
            meterBar = Me.__BuildControlMeterMemoryBar()
            parser.AddParsedSubObject(meterBar)
            meterText = Me.__BuildControlMeterMemoryText()
            parser.AddParsedSubObject(meterText)
            literalEnd = Me.__BuildControl__control109()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 16875, 235, False})
            Return cell
        End Function

        ''' <summary>
        ''' Adds the memory name cell, then the memory value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control103(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = Me.__BuildControl__control104()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control107()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Builds the memory row, keeps it in TRCurrentMemory and fills its two cells.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRCurrentMemory() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.TRCurrentMemory = row
            row.ID = "TRCurrentMemory"
            Me.__BuildControl__control103(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 16517, 624, False})
            Return row
        End Function

        ''' <summary>
        ''' Row-depth whitespace literal, the same text as the other row separators.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17141, 26, True})
            Return literal
        End Function

        ''' <summary>
        ''' Indentation literal that opens the bandwidth name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17262, 34, True})
            Return literal
        End Function

        ''' <summary>
        ''' Bandwidth caption label with the text "Bandwidth:", built with the same skin-then-text
        ''' order as the other labels.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCurrentBandwidth() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            Me.LabelCurrentBandwidth = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelCurrentBandwidth"
            label.EnableViewState = False
            label.Text = "Bandwidth:"
            Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 17296, 173, False})
            Return label
        End Function

        ''' <summary>
        ''' Trailing whitespace literal inside the bandwidth name cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17469, 30, True})
            Return literal
        End Function

        ''' <summary>
        ''' Bandwidth name cell: a "FieldName" td holding the label between whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalStart As LiteralControl = Me.__BuildControl__control113()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalStart)
            label = Me.__BuildControlLabelCurrentBandwidth()
            parser.AddParsedSubObject(label)
            literalEnd = Me.__BuildControl__control114()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 17240, 264, False})
            Return cell
        End Function

        ''' <summary>
        ''' Opens the bandwidth meter wrapper, matched by the closing literal from
        ''' __BuildControl__control117.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                <div class=""Meter"">")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17557, 53, True})
            Return literal
        End Function

        ''' <summary>
        ''' Bandwidth meter Bar div, kept in MeterBandwidthBar.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMeterBandwidthBar() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.MeterBandwidthBar = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Bar")
            ctrl.ID = "MeterBandwidthBar"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17610, 61, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Bandwidth meter Text div, kept in MeterBandwidthText.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlMeterBandwidthText() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.MeterBandwidthText = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Text")
            ctrl.ID = "MeterBandwidthText"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17671, 63, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the bandwidth meter wrapper.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control117() As LiteralControl
            Dim literal As New LiteralControl("</div>" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17734, 36, True})
            Return literal
        End Function

        ''' <summary>
        ''' Bandwidth value cell, keeping the same four-step child order as the other meter cells.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalStart As LiteralControl = Me.__BuildControl__control116()
            Dim meterBar As HtmlGenericControl
            Dim meterText As HtmlGenericControl
            Dim literalEnd As LiteralControl
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literalStart)
            meterBar = Me.__BuildControlMeterBandwidthBar()
            parser.AddParsedSubObject(meterBar)
            meterText = Me.__BuildControlMeterBandwidthText()
            parser.AddParsedSubObject(meterText)
            literalEnd = Me.__BuildControl__control117()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 17534, 241, False})
            Return cell
        End Function

        ''' <summary>
        ''' Adds the bandwidth name cell, then the bandwidth value cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control111(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = Me.__BuildControl__control112()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control115()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Builds the bandwidth row, keeps it in TRCurrentBandwidth and fills its cells through
        ''' __BuildControl__control111.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlTRCurrentBandwidth() As HtmlTableRow
            Dim row As New HtmlTableRow()
            Me.TRCurrentBandwidth = row
            row.ID = "TRCurrentBandwidth"
            Me.__BuildControl__control111(row.Cells)
            Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 17167, 639, False})
            Return row
        End Function

    End Class

End Namespace
