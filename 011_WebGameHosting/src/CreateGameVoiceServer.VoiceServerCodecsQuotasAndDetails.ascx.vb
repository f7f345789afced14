' Builds the lower part of a voice-server creation form in code: the codecs row, the upload and
' download quota rows, and the placeholder that gathers every voice-server detail row into one
' block that can be hidden. Each builder creates one control, stores it in the matching class
' field where there is one, sets its properties, passes it to __PageInspector_SetTraceData and
' returns it. Parent builders then attach the children in render order with AddParsedSubObject or
' HtmlTableCellCollection.Add. Each row follows one pattern: a name cell holding a label between
' whitespace literals, then a value cell holding the input. PlaceHolderVoiceServerDetails starts
' hidden, so none of its rows render until code makes it visible, and TRCodecs is also hidden on
' its own.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

    Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
        Inherits Global.Web.GameHosting.CreateGameVoiceServer1

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this builder and every builder below by
        ''' default, so stopping inside one needs an explicit breakpoint.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control314(ByVal __ctrl As HtmlTableCellCollection)
            ' The cell added first renders as the left column, so swapping these two Add calls
            ' would swap the name and value columns of the create-using row.
            Dim firstCell As HtmlTableCell = Me.__BuildControl__control315()
            __ctrl.Add(firstCell)
            Dim secondCell As HtmlTableCell = Me.__BuildControl__control318()
            __ctrl.Add(secondCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRVoiceCreateUsing() As HtmlTableRow
            Dim __ctrl As HtmlTableRow
            __ctrl = New HtmlTableRow()
            ' The field is assigned before ID and cells are set, so it refers to the same instance
            ' that ends up in the control tree.
            Me.TRVoiceCreateUsing = __ctrl
            __ctrl.ID = "TRVoiceCreateUsing"
            ' Cells are built straight into the row's own Cells collection, so the row owns them
            ' once this returns.
            Me.__BuildControl__control314(__ctrl.Cells)
            ' Every builder ends by passing its finished control and a fixed argument array to
            ' __PageInspector_SetTraceData, so the call comes after all properties are set.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35968, 1067, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderCreateVoiceServerSettings() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder
            __ctrl = New SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderCreateVoiceServerSettings = __ctrl
            __ctrl.ID = "PlaceHolderCreateVoiceServerSettings"
            ' This placeholder is built with no children and with view state off, so anything
            ' placed into it has to be added again on every request, postbacks included, or it
            ' disappears.
            __ctrl.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37061, 185, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control323() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Whitespace literals like this one reproduce the line break and indentation of the
            ' markup around a control; they only change the emitted HTML text, and they must move
            ' together with the control they surround.
            __ctrl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37377, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelServiceCodecs() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            Me.LabelServiceCodecs = __ctrl
            __ctrl.SkinID = "Label"
            ' SkinID is set before ApplyStyleSheetSkin so the page's style sheet theme applies the
            ' "Label" skin; properties assigned afterwards, such as ID and Text, win over anything
            ' the skin supplies.
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelServiceCodecs"
            ' With view state off, a Text changed at run time is not restored on postback; the
            ' label falls back to "Codecs:" unless code sets it again on each request.
            __ctrl.EnableViewState = False
            __ctrl.Text = "Codecs:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37411, 150, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control324() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37561, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control322() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            ' IAttributeAccessor writes the class attribute verbatim onto the td; the extra "Top"
            ' class sets this name cell apart from the plain "FieldName" cells of the quota rows.
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName Top")
            Dim leadingLiteral As LiteralControl = Me.__BuildControl__control323()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As LiteralControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' AddParsedSubObject appends in call order, and that is the render order: leading
            ' whitespace, the Codecs label, then trailing whitespace.
            __parser.AddParsedSubObject(leadingLiteral)
            label = Me.__BuildControlLabelServiceCodecs()
            __parser.AddParsedSubObject(label)
            trailingLiteral = Me.__BuildControl__control324()
            __parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37351, 245, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control326() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37649, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderCodecs() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder
            __ctrl = New SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderCodecs = __ctrl
            __ctrl.ID = "PlaceHolderCodecs"
            ' FlagColumns is set to 2, and the placeholder gets no children here, so whatever it
            ' displays has to be added to PlaceHolderCodecs at run time; unlike the settings
            ' placeholder, it keeps view state enabled.
            __ctrl.FlagColumns = 2
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37683, 80, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control327() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37763, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control325() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            ' Value cells take "FieldValue", the same class as the quota rows, so all value
            ' columns share one style rule.
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As LiteralControl = Me.__BuildControl__control326()
            Dim placeHolder As SolneZa.SDK.Web.UI.PlaceHolder
            Dim trailingLiteral As LiteralControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(leadingLiteral)
            placeHolder = Me.__BuildControlPlaceHolderCodecs()
            __parser.AddParsedSubObject(placeHolder)
            trailingLiteral = Me.__BuildControl__control327()
            __parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37626, 172, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control321(ByVal __ctrl As HtmlTableCellCollection)
            ' Name cell first, value cell second, as in every row this form builds.
            Dim firstCell As HtmlTableCell = Me.__BuildControl__control322()
            __ctrl.Add(firstCell)
            Dim secondCell As HtmlTableCell = Me.__BuildControl__control325()
            __ctrl.Add(secondCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRCodecs() As HtmlTableRow
            Dim __ctrl As HtmlTableRow
            __ctrl = New HtmlTableRow()
            Me.TRCodecs = __ctrl
            __ctrl.ID = "TRCodecs"
            ' TRCodecs starts hidden even inside the details placeholder, so showing the codecs
            ' field needs both this row and PlaceHolderVoiceServerDetails made visible; a hidden
            ' parent suppresses rendering of all its children.
            __ctrl.Visible = False
            Me.__BuildControl__control321(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37272, 557, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control330() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37945, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelVoiceServerUploadQuota() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            ' LabelVoiceServerUploadQuota exposes the label so its text can be changed at run
            ' time, but because view state is off below, such a change has to be repeated on every
            ' request.
            Me.LabelVoiceServerUploadQuota = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelVoiceServerUploadQuota"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Upload Quota:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37979, 165, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control331() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38144, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control329() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            ' Plain "FieldName", without the "Top" class that the codecs name cell carries.
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As LiteralControl = Me.__BuildControl__control330()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As LiteralControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(leadingLiteral)
            label = Me.__BuildControlLabelVoiceServerUploadQuota()
            __parser.AddParsedSubObject(label)
            trailingLiteral = Me.__BuildControl__control331()
            __parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37923, 256, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control333() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38232, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxVoiceServerUploadQuota() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            ' Unlike the slots field, which uses NumericTextBox, the upload quota is a plain
            ' TextBox reached through this field, so whatever reads its Text has to parse any
            ' number out of it.
            Me.TextBoxVoiceServerUploadQuota = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxVoiceServerUploadQuota"
            ' MaxLength 255 limits how many characters the browser lets the user type into the
            ' box; view state is left on here, unlike on the labels.
            __ctrl.MaxLength = 255
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38266, 142, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control334() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38408, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control332() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As LiteralControl = Me.__BuildControl__control333()
            Dim textBox As SolneZa.SDK.Web.UI.TextBox
            Dim trailingLiteral As LiteralControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Same three-part order as the other cells, with the text box in the middle so it
            ' lines up under the value column.
            __parser.AddParsedSubObject(leadingLiteral)
            textBox = Me.__BuildControlTextBoxVoiceServerUploadQuota()
            __parser.AddParsedSubObject(textBox)
            trailingLiteral = Me.__BuildControl__control334()
            __parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38209, 234, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control328(ByVal __ctrl As HtmlTableCellCollection)
            Dim firstCell As HtmlTableCell = Me.__BuildControl__control329()
            __ctrl.Add(firstCell)
            ' The value cell is added second so the quota box renders to the right of its label.
            Dim secondCell As HtmlTableCell = Me.__BuildControl__control332()
            __ctrl.Add(secondCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRUploadQuota() As HtmlTableRow
            Dim __ctrl As HtmlTableRow
            __ctrl = New HtmlTableRow()
            Me.TRUploadQuota = __ctrl
            ' TRUploadQuota is visible by default, unlike TRCodecs, so it shows whenever the
            ' details placeholder does.
            __ctrl.ID = "TRUploadQuota"
            Me.__BuildControl__control328(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 37855, 619, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control337() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38592, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelVoiceServerDownloadQuota() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label
            __ctrl = New SolneZa.SDK.Web.UI.Label()
            ' The download label mirrors the upload label: "Label" skin, view state off and fixed
            ' text, reached through LabelVoiceServerDownloadQuota.
            Me.LabelVoiceServerDownloadQuota = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelVoiceServerDownloadQuota"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Download Quota:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38626, 169, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control338() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38795, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control336() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            ' Plain "FieldName" again, matching the upload quota row.
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As LiteralControl = Me.__BuildControl__control337()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As LiteralControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(leadingLiteral)
            label = Me.__BuildControlLabelVoiceServerDownloadQuota()
            __parser.AddParsedSubObject(label)
            trailingLiteral = Me.__BuildControl__control338()
            __parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38570, 260, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control340() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38883, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxVoiceServerDownloadQuota() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.TextBox
            __ctrl = New SolneZa.SDK.Web.UI.TextBox()
            ' Same setup as the upload box ("TextBox" skin, 255-character cap), but read through
            ' its own field, TextBoxVoiceServerDownloadQuota.
            Me.TextBoxVoiceServerDownloadQuota = __ctrl
            __ctrl.SkinID = "TextBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxVoiceServerDownloadQuota"
            __ctrl.MaxLength = 255
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38917, 144, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control341() As LiteralControl
            Dim __ctrl As LiteralControl
            __ctrl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 39061, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control339() As HtmlTableCell
            Dim __ctrl As HtmlTableCell
            __ctrl = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As LiteralControl = Me.__BuildControl__control340()
            Dim textBox As SolneZa.SDK.Web.UI.TextBox
            Dim trailingLiteral As LiteralControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(leadingLiteral)
            textBox = Me.__BuildControlTextBoxVoiceServerDownloadQuota()
            __parser.AddParsedSubObject(textBox)
            trailingLiteral = Me.__BuildControl__control341()
            __parser.AddParsedSubObject(trailingLiteral)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38860, 236, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control335(ByVal __ctrl As HtmlTableCellCollection)
            Dim firstCell As HtmlTableCell = Me.__BuildControl__control336()
            __ctrl.Add(firstCell)
            ' The download value cell goes in second, matching the column order of every other
            ' row.
            Dim secondCell As HtmlTableCell = Me.__BuildControl__control339()
            __ctrl.Add(secondCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRDownloadQuota() As HtmlTableRow
            Dim __ctrl As HtmlTableRow
            __ctrl = New HtmlTableRow()
            Me.TRDownloadQuota = __ctrl
            ' TRDownloadQuota, like TRUploadQuota, has no Visible setting, so it depends only on
            ' the details placeholder.
            __ctrl.ID = "TRDownloadQuota"
            Me.__BuildControl__control335(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 38500, 627, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control342() As LiteralControl
            Dim __ctrl As LiteralControl
            ' This literal carries a raw spacer row spanning both columns; because it is plain
            ' text rather than a server control, it cannot be hidden on its own and shows whenever
            ' PlaceHolderVoiceServerDetails does.
            __ctrl = New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 39127, 195, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderVoiceServerDetails() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim __ctrl As SolneZa.SDK.Web.UI.PlaceHolder
            __ctrl = New SolneZa.SDK.Web.UI.PlaceHolder()
            Me.PlaceHolderVoiceServerDetails = __ctrl
            __ctrl.ID = "PlaceHolderVoiceServerDetails"
            ' Starting hidden turns off every row attached below with one switch; the fields of
            ' the individual rows still exist and can be filled or toggled while the block is
            ' hidden.
            __ctrl.Visible = False
            ' The server-types row is built before the other locals are assigned, but its place on
            ' the page comes from the order of the AddParsedSubObject calls below, not from the
            ' order in which locals are declared.
            Dim rowServerTypes As HtmlTableRow = Me.__BuildControlTRVoiceServerTypes()
            Dim slotsEndLiteral As LiteralControl
            Dim labelMinSlots As SolneZa.SDK.Web.UI.Label
            Dim labelMaxSlots As SolneZa.SDK.Web.UI.Label
            Dim remindersEndLiteral As LiteralControl
            Dim rowStartup As HtmlTableRow
            Dim rowPriority As HtmlTableRow
            Dim rowAffinity As HtmlTableRow
            Dim rowBranded As HtmlTableRow
            Dim rowStartServer As HtmlTableRow
            Dim rowBillingId As HtmlTableRow
            Dim rowLicenseAgreement As HtmlTableRow
            Dim rowCreateUsing As HtmlTableRow
            Dim placeHolderSettings As SolneZa.SDK.Web.UI.PlaceHolder
            Dim rowCodecs As HtmlTableRow
            Dim rowUploadQuota As HtmlTableRow
            Dim rowDownloadQuota As HtmlTableRow
            Dim spacerLiteral As LiteralControl
            Dim rowServerIp As HtmlTableRow
            Dim rowServerPort As HtmlTableRow
            Dim slotsStartLiteral As LiteralControl
            Dim labelSlots As SolneZa.SDK.Web.UI.Label
            Dim slotsMiddleLiteral As LiteralControl
            Dim numericTextBoxSlots As SolneZa.SDK.Web.UI.NumericTextBox
            Dim checkBoxPrivate As SolneZa.SDK.Web.UI.CheckBox
            ' All children go through this one parser accessor, so the sequence of calls below is
            ' exactly the top-to-bottom order of the form.
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(rowServerTypes)
            rowLicenseAgreement = Me.__BuildControlTRVoiceLicenseAgreement()
            __parser.AddParsedSubObject(rowLicenseAgreement)
            rowServerIp = Me.__BuildControlTRVoiceServerIp()
            __parser.AddParsedSubObject(rowServerIp)
            rowServerPort = Me.__BuildControlTRVoiceServerPort()
            __parser.AddParsedSubObject(rowServerPort)
            ' The slots field has no row builder of its own: literal fragments surround the slots
            ' label, NumericTextBoxVoiceServerSlots and CheckBoxVoiceServerPrivate, so moving any
            ' one of these pieces separates it from the markup text around it.
            slotsStartLiteral = Me.__BuildControl__control269()
            __parser.AddParsedSubObject(slotsStartLiteral)
            labelSlots = Me.__BuildControlLabelVoiceServerSlots()
            __parser.AddParsedSubObject(labelSlots)
            slotsMiddleLiteral = Me.__BuildControl__control270()
            __parser.AddParsedSubObject(slotsMiddleLiteral)
            numericTextBoxSlots = Me.__BuildControlNumericTextBoxVoiceServerSlots()
            __parser.AddParsedSubObject(numericTextBoxSlots)
            checkBoxPrivate = Me.__BuildControlCheckBoxVoiceServerPrivate()
            __parser.AddParsedSubObject(checkBoxPrivate)
            slotsEndLiteral = Me.__BuildControl__control272()
            __parser.AddParsedSubObject(slotsEndLiteral)
            ' The minimum and maximum slot reminder labels follow directly after the slots inputs
            ' and come before the next literal fragment.
            labelMinSlots = Me.__BuildControlLabelVoiceServerMinSlotsReminder()
            __parser.AddParsedSubObject(labelMinSlots)
            labelMaxSlots = Me.__BuildControlLabelVoiceServerMaxSlotsReminder()
            __parser.AddParsedSubObject(labelMaxSlots)
            remindersEndLiteral = Me.__BuildControl__control273()
            __parser.AddParsedSubObject(remindersEndLiteral)
            ' Startup, priority, affinity, branded, start-server and billing-id rows follow in
            ' this order, each built and attached as a finished row.
            rowStartup = Me.__BuildControlTRVoiceServerStartup()
            __parser.AddParsedSubObject(rowStartup)
            rowPriority = Me.__BuildControlTRVoiceServerPriority()
            __parser.AddParsedSubObject(rowPriority)
            rowAffinity = Me.__BuildControlTRVoiceServerAffinity()
            __parser.AddParsedSubObject(rowAffinity)
            rowBranded = Me.__BuildControlTRVoiceServerBranded()
            __parser.AddParsedSubObject(rowBranded)
            rowStartServer = Me.__BuildControlTRStartVoiceServer()
            __parser.AddParsedSubObject(rowStartServer)
            rowBillingId = Me.__BuildControlTRVoiceServerBillingId()
            __parser.AddParsedSubObject(rowBillingId)
            ' The create-using row comes just before the empty settings placeholder, so content
            ' added to that placeholder at run time appears right beneath it.
            rowCreateUsing = Me.__BuildControlTRVoiceCreateUsing()
            __parser.AddParsedSubObject(rowCreateUsing)
            placeHolderSettings = Me.__BuildControlPlaceHolderCreateVoiceServerSettings()
            __parser.AddParsedSubObject(placeHolderSettings)
            ' The codecs row and the two quota rows come last among the inputs, after the settings
            ' placeholder.
            rowCodecs = Me.__BuildControlTRCodecs()
            __parser.AddParsedSubObject(rowCodecs)
            rowUploadQuota = Me.__BuildControlTRUploadQuota()
            __parser.AddParsedSubObject(rowUploadQuota)
            rowDownloadQuota = Me.__BuildControlTRDownloadQuota()
            __parser.AddParsedSubObject(rowDownloadQuota)
            ' The spacer literal is attached last so the blank row separates this whole block from
            ' whatever follows the placeholder.
            spacerLiteral = Me.__BuildControl__control342()
            __parser.AddParsedSubObject(spacerLiteral)
            ' The placeholder is passed on only after all of its children are attached.
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27342, 12005, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control343() As LiteralControl
            Dim __ctrl As LiteralControl
            ' Emits the closing tbody and table tags, so wherever this literal is attached is
            ' where the table ends; every row has to be attached before it.
            __ctrl = New LiteralControl(vbCrLf & "                </tbody>" & vbCrLf & "            </table>" & vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 39347, 58, True})
            Return __ctrl
        End Function

    End Class

End Namespace
