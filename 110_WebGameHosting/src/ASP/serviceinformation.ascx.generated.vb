' Builds part of a user control's server control tree by hand. Each builder method creates one
' control or literal and sets its skin, ID and properties. Where a matching field exists, it
' stores the new control there, attaches children in order through
' IParserAccessor.AddParsedSubObject, hands a five-element array to __PageInspector_SetTraceData
' and returns the control. Parents call their child builders in markup order, so the sequence of
' AddParsedSubObject calls is the render order. The tree holds a commands row with Start, Restart
' and Stop link buttons, a Notes row inside a placeholder, a message cell, table and div markup,
' and the first part of the players meter. ServiceInformation's OnLoad later writes to the fields
' filled here (LabelNotes, LabelCurrentPlayers, MeterPlayersBar), so these builders must run
' before it.
Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP

    Partial Public Class interface_gamehosting_usercontrols_serviceinformation_ascx
        Inherits Global.Web.GameHosting.ServiceInformation

        ''' <summary>
        ''' Returns a literal of a line break plus indentation, which keeps the rendered HTML laid
        ''' out like the markup it came from; it is used as the only child of the FieldName cell in
        ''' the commands row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control73() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            ' Every builder shown fills the array the same way: slot 0 is the new control, slot 1
            ' is Nothing, slots 2 and 3 are fixed integers, and slot 4 is True for LiteralControl
            ' builders and False for every other control.
            traceData(2) = 12062
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the left cell of the TRServiceCommands row; it holds only whitespace, so that
        ''' column renders empty beside the command buttons.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control72() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' The class is set through IAttributeAccessor, so it is emitted as a plain HTML class
            ' attribute, not as a server-side property.
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literal As LiteralControl = __BuildControl__control73()
            ' Adding the child through IParserAccessor mirrors how parsed markup attaches content,
            ' so the literal renders inside the td in the position given.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 12040
            traceData(3) = 57
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control75() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 12150
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the icon shown inside the Start link button; the caller adds it before LabelStart
        ''' so the image renders to the left of the text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlImageStart() As SolneZa.SDK.Web.UI.Image
            Dim img As New SolneZa.SDK.Web.UI.Image()
            ' The field is assigned before any property is set, so code using ImageStart always
            ' sees the same instance that ends up in the tree.
            ImageStart = img
            img.SkinID = "ImageStart"
            ' The skin is applied after SkinID is set, because ApplyStyleSheetSkin reads SkinID to
            ' choose the skin; properties set afterwards, such as ID, are not overwritten by it.
            img.ApplyStyleSheetSkin(Me.Page)
            img.ID = "ImageStart"
            Dim traceData(4) As Object
            traceData(0) = img
            traceData(1) = Nothing
            traceData(2) = 12370
            traceData(3) = 71
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return img
        End Function

        ''' <summary>
        ''' Builds the text part of the Start button. No SkinID is set, so ApplyStyleSheetSkin can
        ''' only apply the default skin for this control type.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLabelStart() As SolneZa.SDK.Web.UI.Label
            Dim lbl As New SolneZa.SDK.Web.UI.Label()
            LabelStart = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "LabelStart"
            ' Text is set after the skin is applied, so "Start" wins over any text the skin might
            ' supply.
            lbl.Text = "Start"
            Dim traceData(4) As Object
            traceData(0) = lbl
            traceData(1) = Nothing
            traceData(2) = 12441
            traceData(3) = 81
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return lbl
        End Function

        ''' <summary>
        ''' Builds the Start command button from its image and label children; Restart and Stop are
        ''' built the same way, with different IDs, command names and images.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLinkButtonStart() As SolneZa.SDK.Web.UI.LinkButton
            Dim button As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonStart = button
            ' All three command buttons share the "LinkButton" skin; only their child images use
            ' different SkinIDs.
            button.SkinID = "LinkButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "LinkButtonStart"
            ' CommandName is what tells the three buttons apart, because all of them raise Click
            ' into the same LinkButtonClick handler; a handler can read the sender's CommandName
            ' to choose Start, Restart or Stop.
            button.CommandName = "Start"
            ' Set to False for all three buttons, as written in the markup.
            button.DisableOnSubmit = False
            ' The image is built and added before the label is built, which keeps the child order
            ' image then text.
            Dim childImage As SolneZa.SDK.Web.UI.Image = __BuildControlImageStart()
            Dim childLabel As SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(childImage)
            childLabel = __BuildControlLabelStart()
            parser.AddParsedSubObject(childLabel)
            ' Removing the handler before adding it means that running this builder again on the
            ' same instance leaves exactly one subscription, so one click never calls
            ' LinkButtonClick twice.
            RemoveHandler button.Click, AddressOf Me.LinkButtonClick
            AddHandler button.Click, AddressOf Me.LinkButtonClick
            Dim traceData(4) As Object
            traceData(0) = button
            traceData(1) = Nothing
            traceData(2) = 12184
            traceData(3) = 362
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control76() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 12546
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the icon for the Restart button with the "ImageRestart" skin and stores it in the
        ''' Image1 field under that name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlImage1() As SolneZa.SDK.Web.UI.Image
            Dim img As New SolneZa.SDK.Web.UI.Image()
            Image1 = img
            img.SkinID = "ImageRestart"
            img.ApplyStyleSheetSkin(Me.Page)
            img.ID = "Image1"
            Dim traceData(4) As Object
            traceData(0) = img
            traceData(1) = Nothing
            traceData(2) = 12770
            traceData(3) = 69
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return img
        End Function

        ''' <summary>
        ''' Builds the Restart text label; as with LabelStart, it gets only the default skin, and
        ''' its text is set after the skin.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLabelRestart() As SolneZa.SDK.Web.UI.Label
            Dim lbl As New SolneZa.SDK.Web.UI.Label()
            LabelRestart = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "LabelRestart"
            lbl.Text = "Restart"
            Dim traceData(4) As Object
            traceData(0) = lbl
            traceData(1) = Nothing
            traceData(2) = 12840
            traceData(3) = 85
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return lbl
        End Function

        ''' <summary>
        ''' Builds the Restart command button with CommandName "Restart", adding Image1 then
        ''' LabelRestart, and wires its Click to the shared LinkButtonClick handler.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLinkButtonRestart() As SolneZa.SDK.Web.UI.LinkButton
            Dim button As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonRestart = button
            button.SkinID = "LinkButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "LinkButtonRestart"
            button.CommandName = "Restart"
            button.DisableOnSubmit = False
            Dim childImage As SolneZa.SDK.Web.UI.Image = __BuildControlImage1()
            Dim childLabel As SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(childImage)
            childLabel = __BuildControlLabelRestart()
            parser.AddParsedSubObject(childLabel)
            RemoveHandler button.Click, AddressOf Me.LinkButtonClick
            AddHandler button.Click, AddressOf Me.LinkButtonClick
            Dim traceData(4) As Object
            traceData(0) = button
            traceData(1) = Nothing
            traceData(2) = 12580
            traceData(3) = 369
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control77() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 12949
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the Stop button's icon with the "ImageStop" skin; it is stored in the Image2
        ''' field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlImage2() As SolneZa.SDK.Web.UI.Image
            Dim img As New SolneZa.SDK.Web.UI.Image()
            Image2 = img
            img.SkinID = "ImageStop"
            img.ApplyStyleSheetSkin(Me.Page)
            img.ID = "Image2"
            Dim traceData(4) As Object
            traceData(0) = img
            traceData(1) = Nothing
            traceData(2) = 13167
            traceData(3) = 66
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return img
        End Function

        ''' <summary>
        ''' Builds the Stop text label; its text "Stop" is set after the default skin is applied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLabelStop() As SolneZa.SDK.Web.UI.Label
            Dim lbl As New SolneZa.SDK.Web.UI.Label()
            LabelStop = lbl
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "LabelStop"
            lbl.Text = "Stop"
            Dim traceData(4) As Object
            traceData(0) = lbl
            traceData(1) = Nothing
            traceData(2) = 13234
            traceData(3) = 79
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return lbl
        End Function

        ''' <summary>
        ''' Builds the Stop command button with CommandName "Stop", adding Image2 then LabelStop,
        ''' and wires the same LinkButtonClick handler after removing any earlier subscription.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLinkButtonStop() As SolneZa.SDK.Web.UI.LinkButton
            Dim button As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonStop = button
            button.SkinID = "LinkButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "LinkButtonStop"
            button.CommandName = "Stop"
            button.DisableOnSubmit = False
            Dim childImage As SolneZa.SDK.Web.UI.Image = __BuildControlImage2()
            Dim childLabel As SolneZa.SDK.Web.UI.Label
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(childImage)
            childLabel = __BuildControlLabelStop()
            parser.AddParsedSubObject(childLabel)
            RemoveHandler button.Click, AddressOf Me.LinkButtonClick
            AddHandler button.Click, AddressOf Me.LinkButtonClick
            Dim traceData(4) As Object
            traceData(0) = button
            traceData(1) = Nothing
            traceData(2) = 12983
            traceData(3) = 354
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control78() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 13337
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the right cell of the commands row. Its child order is literal, Start, literal,
        ''' Restart, literal, Stop, literal, so the buttons render left to right with whitespace
        ''' between them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control74() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leadingLiteral As LiteralControl = __BuildControl__control75()
            Dim startButton As SolneZa.SDK.Web.UI.LinkButton
            Dim afterStartLiteral As LiteralControl
            Dim restartButton As SolneZa.SDK.Web.UI.LinkButton
            Dim afterRestartLiteral As LiteralControl
            Dim stopButton As SolneZa.SDK.Web.UI.LinkButton
            Dim trailingLiteral As LiteralControl
            ' Children are added through one IParserAccessor reference right after each is built,
            ' so reordering these pairs reorders the buttons on the page.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            startButton = __BuildControlLinkButtonStart()
            parser.AddParsedSubObject(startButton)
            afterStartLiteral = __BuildControl__control76()
            parser.AddParsedSubObject(afterStartLiteral)
            restartButton = __BuildControlLinkButtonRestart()
            parser.AddParsedSubObject(restartButton)
            afterRestartLiteral = __BuildControl__control77()
            parser.AddParsedSubObject(afterRestartLiteral)
            stopButton = __BuildControlLinkButtonStop()
            parser.AddParsedSubObject(stopButton)
            trailingLiteral = __BuildControl__control78()
            parser.AddParsedSubObject(trailingLiteral)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 12127
            traceData(3) = 1245
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        ''' <summary>
        ''' Fills the cell collection it is given instead of returning a control; the name cell is
        ''' added before the value cell, which fixes the column order of TRServiceCommands.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control71(ByVal __ctrl As HtmlTableCellCollection)
            Dim nameCell As HtmlTableCell = __BuildControl__control72()
            __ctrl.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control74()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Builds the server-side row for the service commands; making it an HtmlTableRow with an
        ''' ID lets the class reach the whole row through TRServiceCommands.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlTRServiceCommands() As HtmlTableRow
            Dim row As New HtmlTableRow()
            ' The field is set before the cells are built, so it refers to the row that receives
            ' them.
            TRServiceCommands = row
            row.ID = "TRServiceCommands"
            ' The row's Cells collection is passed in so __BuildControl__control71 adds both td
            ' elements directly to this row.
            __BuildControl__control71(row.Cells)
            Dim traceData(4) As Object
            traceData(0) = row
            traceData(1) = Nothing
            traceData(2) = 11968
            traceData(3) = 1435
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control79() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 13403
            traceData(3) = 26
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control80() As LiteralControl
            ' Opens a plain HTML row and its first cell; the row tags live in literal text inside
            ' PlaceHolderRecordInformation, not in server controls.
            Dim literal As New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName Top"">" & vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 13711
            traceData(3) = 120
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the caption label for the Notes row; its markup text "Notes:" is replaced by
        ''' ServiceInformation's OnLoad with the "ServiceInformationNotes" resource string whenever
        ''' a service is selected.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLabelNotes() As SolneZa.SDK.Web.UI.Label
            Dim lbl As New SolneZa.SDK.Web.UI.Label()
            LabelNotes = lbl
            lbl.SkinID = "Label"
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "LabelNotes"
            ' With view state off, the text is not carried across postbacks, so the value shown is
            ' whatever is set during the current request.
            lbl.EnableViewState = False
            lbl.Text = "Notes:"
            Dim traceData(4) As Object
            traceData(0) = lbl
            traceData(1) = Nothing
            traceData(2) = 13831
            traceData(3) = 158
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control81() As LiteralControl
            ' Closes the caption cell and opens the value cell; both cells carry the "Top" class
            ' next to the normal field classes, which sets them apart from the other field rows in
            ' this tree.
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue Top"">" & vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 13989
            traceData(3) = 126
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the notes display as a TextBoxLabel that uses the "Label" skin for its label part
        ''' and the "TextArea" skin for its text box part.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlTextBoxLabelNotes() As SolneZa.SDK.Web.UI.TextBoxLabel
            Dim textLabel As New SolneZa.SDK.Web.UI.TextBoxLabel()
            TextBoxLabelNotes = textLabel
            textLabel.ID = "TextBoxLabelNotes"
            textLabel.LabelSkinID = "Label"
            textLabel.TextBoxSkinID = "TextArea"
            ' Multi-line mode together with ReadOnly sets up the notes as a read-only text area.
            textLabel.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            textLabel.ReadOnly = True
            textLabel.HtmlEncode = False
            Dim traceData(4) As Object
            traceData(0) = textLabel
            traceData(1) = Nothing
            traceData(2) = 14115
            traceData(3) = 190
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return textLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control82() As LiteralControl
            ' Closes the value cell and the Notes row that __BuildControl__control80 opened, so
            ' the td and tr tags balance inside the placeholder.
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14305
            traceData(3) = 92
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Wraps the whole Notes row, opening and closing tags included, in a placeholder, so
        ''' however the placeholder handles its children applies to the complete row and leaves no
        ''' partial tr behind.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlPlaceHolderRecordInformation() As SolneZa.SDK.Web.UI.PlaceHolder
            Dim holder As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderRecordInformation = holder
            holder.ID = "PlaceHolderRecordInformation"
            ' The string holds four parenthesized groups and is assigned as-is; this code does not
            ' parse or check it.
            holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,-1,8})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,15,16,1})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,17,16,2})({07405876-e8c2-4b24-a774-4ef57f596384,13,0})"
            Dim openingLiteral As LiteralControl = __BuildControl__control80()
            Dim notesLabel As SolneZa.SDK.Web.UI.Label
            Dim middleLiteral As LiteralControl
            Dim notesTextBoxLabel As SolneZa.SDK.Web.UI.TextBoxLabel
            Dim closingLiteral As LiteralControl
            ' The children go in as opening markup, caption label, middle markup, text box and
            ' closing markup, which gives a valid tr with two td cells only in this order.
            Dim parser As IParserAccessor = holder
            parser.AddParsedSubObject(openingLiteral)
            notesLabel = __BuildControlLabelNotes()
            parser.AddParsedSubObject(notesLabel)
            middleLiteral = __BuildControl__control81()
            parser.AddParsedSubObject(middleLiteral)
            notesTextBoxLabel = __BuildControlTextBoxLabelNotes()
            parser.AddParsedSubObject(notesTextBoxLabel)
            closingLiteral = __BuildControl__control82()
            parser.AddParsedSubObject(closingLiteral)
            Dim traceData(4) As Object
            traceData(0) = holder
            traceData(1) = Nothing
            traceData(2) = 13429
            traceData(3) = 993
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return holder
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control83() As LiteralControl
            ' Opens a full-width row (colspan 2, centered, with the vertical-spacer class) that
            ' holds the Message1 control.
            Dim literal As New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14422
            traceData(3) = 150
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control84() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14638
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the message control inside the centered row; its only child is an indentation
        ''' literal, so any visible content has to come from the control itself at run time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlMessage1() As SolneZa.SDK.Web.UI.Message
            Dim msg As New SolneZa.SDK.Web.UI.Message()
            Message1 = msg
            msg.SkinID = "Message"
            msg.ApplyStyleSheetSkin(Me.Page)
            msg.ID = "Message1"
            Dim literal As LiteralControl = __BuildControl__control84()
            Dim parser As IParserAccessor = msg
            parser.AddParsedSubObject(literal)
            Dim traceData(4) As Object
            traceData(0) = msg
            traceData(1) = Nothing
            traceData(2) = 14572
            traceData(3) = 121
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return msg
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control85() As LiteralControl
            ' Closes the message cell, its row, the table and the enclosing div, then writes a
            ' 25px left-floating spacer div so the next block sits beside the one just closed.
            Dim literal As New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "                <div style=""float: left;width:25px;"">&nbsp;</div>" & vbCrLf & "                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14693
            traceData(3) = 205
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control86() As LiteralControl
            ' Opens a new borderless table with zero spacing and padding, starting with a
            ' one-column spacer row; the players cell built by __BuildControl__control88 follows
            ' it.
            Dim literal As New LiteralControl(vbCrLf & "                    <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""1"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 14995
            traceData(3) = 285
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control89() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                                ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 15373
            traceData(3) = 34
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the players count label with no markup text. ServiceInformation's OnLoad fills it
        ''' only when both the current and maximum player counts are zero or more, for example 6 and
        ''' 24 give "6/24 Players"; otherwise it renders empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlLabelCurrentPlayers() As SolneZa.SDK.Web.UI.Label
            Dim lbl As New SolneZa.SDK.Web.UI.Label()
            LabelCurrentPlayers = lbl
            lbl.SkinID = "Label"
            lbl.ApplyStyleSheetSkin(Me.Page)
            lbl.ID = "LabelCurrentPlayers"
            ' Because view state is off, the count is not kept from earlier requests and shows
            ' only what the current request sets.
            lbl.EnableViewState = False
            Dim traceData(4) As Object
            traceData(0) = lbl
            traceData(1) = Nothing
            traceData(2) = 15407
            traceData(3) = 116
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control90() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 15523
            traceData(3) = 30
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the FieldName cell that holds LabelCurrentPlayers between two indentation
        ''' literals, so the player count sits in the name column of this table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control88() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leadingLiteral As LiteralControl = __BuildControl__control89()
            Dim playersLabel As SolneZa.SDK.Web.UI.Label
            Dim trailingLiteral As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leadingLiteral)
            playersLabel = __BuildControlLabelCurrentPlayers()
            parser.AddParsedSubObject(playersLabel)
            trailingLiteral = __BuildControl__control90()
            parser.AddParsedSubObject(trailingLiteral)
            Dim traceData(4) As Object
            traceData(0) = cell
            traceData(1) = Nothing
            traceData(2) = 15351
            traceData(3) = 207
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control92() As LiteralControl
            ' Writes the opening div with class "Meter"; MeterPlayersBar is built next to go
            ' inside it as the fill bar.
            Dim literal As New LiteralControl(vbCrLf & "                                <div class=""Meter"">")
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 15611
            traceData(3) = 53
            traceData(4) = True
            Me.__PageInspector_SetTraceData(traceData)
            Return literal
        End Function

        ''' <summary>
        ''' Builds the meter's fill bar as a server-side div. ServiceInformation's OnLoad sets its
        ''' style width to the rounded percentage of current over maximum players, for example 6 of
        ''' 24 gives 0.25 and "width: 25%;".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlMeterPlayersBar() As HtmlGenericControl
            Dim bar As New HtmlGenericControl("div")
            MeterPlayersBar = bar
            ' The "Bar" class is set as a plain attribute, while the width is written at run time
            ' into the separate "style" attribute, so the two never overwrite each other.
            CType(bar, IAttributeAccessor).SetAttribute("class", "Bar")
            bar.ID = "MeterPlayersBar"
            Dim traceData(4) As Object
            traceData(0) = bar
            traceData(1) = Nothing
            traceData(2) = 15664
            traceData(3) = 59
            traceData(4) = False
            Me.__PageInspector_SetTraceData(traceData)
            Return bar
        End Function

    End Class

End Namespace
