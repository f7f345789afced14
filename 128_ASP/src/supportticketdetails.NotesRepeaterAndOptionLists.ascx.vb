Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Class interface_support_usercontrols_supportticketdetails_ascx
        Inherits Web.Support.SupportTicketDetails

        ''' <summary>
        ''' Builds the support-ticket notes tab and the start of an options table beneath it, and
        ''' binds note fields into the labels of each repeater item; this handler HTML-encodes
        ''' DataItem.Message from the item that owns the label. Control runs from
        ''' __BuildControlPageViewSupportTicketNotes to __BuildControlPanelNotesContainer, which
        ''' adds the private-note row and RepeaterTicketNotes, whose four templates wrap builder
        ''' methods that the Repeater calls once per header, item, alternating item and footer. Each
        ''' builder creates its controls, adds them to a container with
        ''' IParserAccessor.AddParsedSubObject in render order, and reports each new control to
        ''' __PageInspector_SetTraceData. Labels inside items have no text until DataBind raises
        ''' their DataBinding handlers, which read fields of the item's DataItem through
        ''' DataBinder.Eval. Builders for named controls store the instance in the class field of
        ''' the same name, such as RepeaterTicketNotes or DropDownListOptionsStatus, before
        ''' returning it.
        ''' </summary>
        Public Sub __DataBinding__control119(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim messageLabel As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
            item = CType(messageLabel.BindingContainer, RepeaterItem)
            messageLabel.Text = HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(item, "DataItem.Message"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Produces the markup that follows an item's message label: it closes the pre and div,
        ''' then the cell and the row. It must be the last child added to the item, or the table
        ''' rows it closes would wrap later content. DebuggerNonUserCode lets a debugger using Just
        ''' My Code step over this and every other builder marked the same way.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control120() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl("</pre></div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
            ' Setting TemplateControl to this user control ties the literal to it even though it
            ' is created inside a RepeaterItem rather than directly in the control's tree.
            literal.TemplateControl = Me
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            ' The five-slot array always holds the new control first and Nothing second, then two
            ' numbers and a flag; the flag is True for every literal built in these methods and
            ' False for labels, lists, repeaters, panels and page views.
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 16750
            traceData(3) = 88
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Fills one ordinary repeater item. The seven children are added in the order they render:
        ''' opening markup, author label, separator markup, date label, message-opening markup,
        ''' message label, closing markup. Swapping two adds swaps their output and breaks the
        ''' nesting of the pre, td and tr tags the literals open and close.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control113(container As Control)
            Dim openingLiteral As LiteralControl = __BuildControl__control114()
            Dim userLabel As SolneZa.SDK.Web.UI.Label
            Dim middleLiteral As LiteralControl
            Dim dateLabel As SolneZa.SDK.Web.UI.Label
            Dim messageOpenLiteral As LiteralControl
            Dim messageLabel As SolneZa.SDK.Web.UI.Label
            Dim closingLiteral As LiteralControl
            ' Control implements IParserAccessor, so any container the Repeater passes can be
            ' used, and AddParsedSubObject appends the child to that container's Controls.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(openingLiteral)
            userLabel = __BuildControl__control115()
            parser.AddParsedSubObject(userLabel)
            middleLiteral = __BuildControl__control116()
            parser.AddParsedSubObject(middleLiteral)
            dateLabel = __BuildControl__control117()
            parser.AddParsedSubObject(dateLabel)
            messageOpenLiteral = __BuildControl__control118()
            parser.AddParsedSubObject(messageOpenLiteral)
            ' The message label sits between literals that open and close a pre element, so
            ' whatever text it gets is rendered verbatim inside that block.
            messageLabel = __BuildControl__control119()
            parser.AddParsedSubObject(messageLabel)
            closingLiteral = __BuildControl__control120()
            parser.AddParsedSubObject(closingLiteral)
        End Sub

        ''' <summary>
        ''' Opens the first row of an alternating item, using the sub-header row class, and the left
        ''' cell that the author label goes into.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control122() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    <tr class=""SolneZa_GridHeaderSubHeader"">" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
            literal.TemplateControl = Me
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 16896
            traceData(3) = 122
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the author label for an alternating item. It has no fixed text; the handler
        ''' attached here fills it at bind time, so until the repeater is data-bound the label
        ''' renders empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control123() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim userLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            userLabel.TemplateControl = Me
            ' SkinID has to be assigned before ApplyStyleSheetSkin, because the skin is looked up
            ' by that ID; calling them in the other order would apply the default Label skin
            ' instead of the one named "Label".
            userLabel.SkinID = "Label"
            userLabel.ApplyStyleSheetSkin(Me.Page)
            ' RepeaterItem is a naming container, so this ID is unique only within one item;
            ' FindControl("LabelReplyUser") must be called on a RepeaterItem, not on the user
            ' control, to reach a given note's label.
            userLabel.ID = "LabelReplyUser"
            ' The handler is attached per instance, so each item's label binds to its own item's
            ' data when the repeater's DataBind reaches it.
            AddHandler userLabel.DataBinding, AddressOf __DataBinding__control123
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = userLabel
            traceData(1) = Nothing
            traceData(2) = 17018
            traceData(3) = 161
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = userLabel
            Return result
        End Function

        ''' <summary>
        ''' Binds the author label of an alternating item. BindingContainer is cast to RepeaterItem,
        ''' so the label only works inside a repeater item; placed anywhere else the cast throws
        ''' InvalidCastException. DataBinder.Eval resolves "DataItem.OwnerFullDisplayName" by
        ''' reflection at bind time, so renaming that property on the bound note type fails only at
        ''' run time.
        ''' </summary>
        Public Sub __DataBinding__control123(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim userLabel As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
            item = CType(userLabel.BindingContainer, RepeaterItem)
            ' Convert.ToString turns Nothing into an empty string, so a note without an owner name
            ' shows a blank author cell instead of failing.
            userLabel.Text = Convert.ToString(DataBinder.Eval(item, "DataItem.OwnerFullDisplayName"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Closes the author cell and opens a right-aligned cell in the same row, which places the
        ''' date at the far side of the author's name.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control124() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""right"">" & vbCrLf & "                            ")
            literal.TemplateControl = Me
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 17179
            traceData(3) = 105
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the date label for an alternating item, skinned like the author label; its text,
        ''' too, comes only from its DataBinding handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control125() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim dateLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            dateLabel.TemplateControl = Me
            dateLabel.SkinID = "Label"
            dateLabel.ApplyStyleSheetSkin(Me.Page)
            dateLabel.ID = "LabelReplyDate"
            AddHandler dateLabel.DataBinding, AddressOf __DataBinding__control125
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = dateLabel
            traceData(1) = Nothing
            traceData(2) = 17284
            traceData(3) = 150
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = dateLabel
            Return result
        End Function

        ''' <summary>
        ''' Binds the date label from DataItem.CreatedOn of the enclosing RepeaterItem. Formatting
        ''' uses CultureInfo.CurrentCulture, so the same timestamp prints with the date order and
        ''' separators of the request's culture, and a Nothing value prints as an empty string.
        ''' </summary>
        Public Sub __DataBinding__control125(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim dateLabel As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
            item = CType(dateLabel.BindingContainer, RepeaterItem)
            dateLabel.Text = Convert.ToString(DataBinder.Eval(item, "DataItem.CreatedOn"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Closes the date cell and the first row, then opens a second row whose single cell spans
        ''' both columns of the first row (colspan="2"). It ends by opening a pre with pre-wrap, so
        ''' line breaks in the message are kept while long lines still wrap to the cell width.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control126() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr class=""SolneZa_GridAlternatingRow"">" & vbCrLf & "                        <td colspan=""2"">" & vbCrLf & "                            <div class=""TextAreaLargeWrapper""><pre style=""white-space: pre-wrap;"">")
            literal.TemplateControl = Me
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 17434
            traceData(3) = 261
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the message label for an alternating item.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control127() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim messageLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            messageLabel.TemplateControl = Me
            messageLabel.SkinID = "Label"
            messageLabel.ApplyStyleSheetSkin(Me.Page)
            messageLabel.ID = "LabelReplyMessage"
            ' With view state enabled, the text set during binding is saved, so on a postback
            ' where the repeater is not bound again the rebuilt label still shows its note.
            messageLabel.EnableViewState = True
            AddHandler messageLabel.DataBinding, AddressOf __DataBinding__control127
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = messageLabel
            traceData(1) = Nothing
            traceData(2) = 17695
            traceData(3) = 174
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = messageLabel
            Return result
        End Function

        ''' <summary>
        ''' Binds the message label of an alternating item. HtmlEncode makes a note such as "x &lt;
        ''' y &amp; z" render as "x &amp;lt; y &amp;amp; z", so the browser shows the characters
        ''' inside the pre instead of parsing them as tags; the raw text is read from
        ''' DataItem.Message and Nothing becomes an empty string before encoding.
        ''' </summary>
        Public Sub __DataBinding__control127(sender As Object, e As EventArgs)
            Dim item As RepeaterItem
            Dim messageLabel As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
            item = CType(messageLabel.BindingContainer, RepeaterItem)
            messageLabel.Text = HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(item, "DataItem.Message"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Closing markup for an alternating item, identical in text to the one ending an ordinary
        ''' item: it closes the pre and div opened before the message, then the cell and row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control128() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl("</pre></div>" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
            literal.TemplateControl = Me
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 17869
            traceData(3) = 88
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Fills one alternating repeater item, which the Repeater uses for items at odd indexes
        ''' (the second, fourth and so on). The seven children and their order mirror the ordinary
        ''' item, but each is built by its own method, so a change to one layout must be repeated in
        ''' the other to keep the rows aligned.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control121(container As Control)
            Dim openingLiteral As LiteralControl = __BuildControl__control122()
            Dim userLabel As SolneZa.SDK.Web.UI.Label
            Dim middleLiteral As LiteralControl
            Dim dateLabel As SolneZa.SDK.Web.UI.Label
            Dim messageOpenLiteral As LiteralControl
            Dim messageLabel As SolneZa.SDK.Web.UI.Label
            Dim closingLiteral As LiteralControl
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(openingLiteral)
            userLabel = __BuildControl__control123()
            parser.AddParsedSubObject(userLabel)
            middleLiteral = __BuildControl__control124()
            parser.AddParsedSubObject(middleLiteral)
            dateLabel = __BuildControl__control125()
            parser.AddParsedSubObject(dateLabel)
            messageOpenLiteral = __BuildControl__control126()
            parser.AddParsedSubObject(messageOpenLiteral)
            messageLabel = __BuildControl__control127()
            parser.AddParsedSubObject(messageLabel)
            closingLiteral = __BuildControl__control128()
            parser.AddParsedSubObject(closingLiteral)
        End Sub

        ''' <summary>
        ''' Emits the closing table tag after the last item, so it must pair with an opening table
        ''' tag rendered before the first item.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control130() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </table>" & vbCrLf & "                ")
            literal.TemplateControl = Me
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 18017
            traceData(3) = 48
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Footer template: adds only the one closing literal to the footer container.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control129(container As Control)
            Dim closingLiteral As LiteralControl = __BuildControl__control130()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(closingLiteral)
        End Sub

        ''' <summary>
        ''' Builds the notes repeater. Each CompiledTemplateBuilder wraps a builder method that is
        ''' called with a fresh container each time the template is instantiated. Binding three
        ''' notes yields header, item (index 0), alternating item (index 1), item (index 2), footer;
        ''' binding an empty list still renders the header and footer around no rows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRepeaterTicketNotes() As Repeater
            Dim result As Repeater
            Dim repeater As Repeater = New Repeater()
            ' The field is set before the templates are attached, so code in the class that reads
            ' RepeaterTicketNotes reaches this same instance.
            RepeaterTicketNotes = repeater
            repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control109))
            repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control113))
            repeater.AlternatingItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control121))
            repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control129))
            repeater.ID = "RepeaterTicketNotes"
            ' A control with Visible set to False renders nothing, header and footer included, so
            ' the notes list stays off the page until something sets Visible to True; binding it
            ' while hidden still creates the items.
            repeater.Visible = False
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = repeater
            traceData(1) = Nothing
            traceData(2) = 15168
            traceData(3) = 2943
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = repeater
            Return result
        End Function

        ''' <summary>
        ''' Closes the cell, row and table that surround the repeater inside the notes panel.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control131() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 18111
            traceData(3) = 86
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Builds the notes panel. Its children are added in render order: opening markup, the
        ''' private-note row, markup between them, the notes repeater, closing markup, so the
        ''' private-note row always renders above the list of notes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelNotesContainer() As SolneZa.SDK.Web.UI.Panel
            Dim result As SolneZa.SDK.Web.UI.Panel
            Dim panel As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
            PanelNotesContainer = panel
            ' No SkinID is set, so ApplyStyleSheetSkin applies the theme's default Panel skin, if
            ' the theme defines one.
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelNotesContainer"
            Dim openingLiteral As LiteralControl = __BuildControl__control99()
            Dim privateNoteRow As HtmlControls.HtmlTableRow
            Dim middleLiteral As LiteralControl
            Dim notesRepeater As Repeater
            Dim closingLiteral As LiteralControl
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(openingLiteral)
            ' The private-note row is a server-side HtmlTableRow rather than literal markup, so it
            ' is a control in the tree that can be reached and changed on the server apart from
            ' the markup around it.
            privateNoteRow = __BuildControlTRPrivateNote()
            parser.AddParsedSubObject(privateNoteRow)
            middleLiteral = __BuildControl__control108()
            parser.AddParsedSubObject(middleLiteral)
            ' The repeater is a child of the panel, so hiding the panel hides the notes list
            ' whatever the repeater's own Visible value is.
            notesRepeater = __BuildControlRepeaterTicketNotes()
            parser.AddParsedSubObject(notesRepeater)
            closingLiteral = __BuildControl__control131()
            parser.AddParsedSubObject(closingLiteral)
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = panel
            traceData(1) = Nothing
            traceData(2) = 13654
            traceData(3) = 4562
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = panel
            Return result
        End Function

        ''' <summary>
        ''' Whitespace that follows the notes panel inside the page view; it affects only the
        ''' formatting of the output.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control132() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 18216
            traceData(3) = 10
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Top of the notes chain: builds the page view and, through
        ''' __BuildControlPanelNotesContainer, the panel, private-note row and repeater within it.
        ''' The page view is skinned with SkinID "RadPageView" before the skin is applied, and the
        ''' field PageViewSupportTicketNotes is set before its children are built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlPageViewSupportTicketNotes() As Telerik.Web.UI.RadPageView
            Dim result As Telerik.Web.UI.RadPageView
            Dim pageView As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            PageViewSupportTicketNotes = pageView
            pageView.SkinID = "RadPageView"
            pageView.ApplyStyleSheetSkin(Me.Page)
            pageView.ID = "PageViewSupportTicketNotes"
            Dim openingLiteral As LiteralControl = __BuildControl__control98()
            Dim notesPanel As SolneZa.SDK.Web.UI.Panel
            Dim closingLiteral As LiteralControl
            Dim parser As IParserAccessor = pageView
            ' Children go in as opening markup, the notes panel, then trailing whitespace; the
            ' panel therefore renders between the two literals.
            parser.AddParsedSubObject(openingLiteral)
            notesPanel = __BuildControlPanelNotesContainer()
            parser.AddParsedSubObject(notesPanel)
            closingLiteral = __BuildControl__control132()
            parser.AddParsedSubObject(closingLiteral)
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = pageView
            traceData(1) = Nothing
            traceData(2) = 13551
            traceData(3) = 4697
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = pageView
            Return result
        End Function

        ''' <summary>
        ''' Whitespace emitted between the notes page view and the options markup that follows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control133() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 18248
            traceData(3) = 10
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Opens the options table: a spacer row whose cell spans both columns, then the first
        ''' field row and its name cell, which the department label fills.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control134() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 18349
            traceData(3) = 311
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the department caption. Its text is fixed and assigned each time the control is
        ''' built, so view state is disabled; saving it would only enlarge the page's view state.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelOptionsDepartment() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim optionLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelOptionsDepartment = optionLabel
            optionLabel.SkinID = "Label"
            optionLabel.ApplyStyleSheetSkin(Me.Page)
            optionLabel.ID = "LabelOptionsDepartment"
            optionLabel.Text = "Department:"
            optionLabel.EnableViewState = False
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = optionLabel
            traceData(1) = Nothing
            traceData(2) = 18660
            traceData(3) = 138
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = optionLabel
            Return result
        End Function

        ''' <summary>
        ''' Closes the department name cell and opens the value cell that the department drop-down
        ''' list goes into.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control135() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 18798
            traceData(3) = 98
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the department drop-down list. When it is data-bound, each item's Name becomes
        ''' the option text and its SupportCategoryId the option value, so a selected value is that
        ''' id as a string; two categories sharing a Name would show identical entries told apart
        ''' only by value. It has no items until a data source is assigned and DataBind runs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListOptionsDepartment() As SolneZa.SDK.Web.UI.DropDownList
            Dim result As SolneZa.SDK.Web.UI.DropDownList
            Dim optionList As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListOptionsDepartment = optionList
            optionList.SkinID = "DropDownList"
            optionList.ApplyStyleSheetSkin(Me.Page)
            optionList.ID = "DropDownListOptionsDepartment"
            optionList.DataTextField = "Name"
            optionList.DataValueField = "SupportCategoryId"
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = optionList
            traceData(1) = Nothing
            traceData(2) = 18896
            traceData(3) = 179
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = optionList
            Return result
        End Function

        ''' <summary>
        ''' Closes the department row and opens the next row and its name cell for the priority
        ''' caption.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control136() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 19075
            traceData(3) = 142
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the priority caption; like the other option captions it has fixed text and no
        ''' view state.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelOptionsPriority() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim optionLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelOptionsPriority = optionLabel
            optionLabel.SkinID = "Label"
            optionLabel.ApplyStyleSheetSkin(Me.Page)
            optionLabel.ID = "LabelOptionsPriority"
            optionLabel.Text = "Priority:"
            optionLabel.EnableViewState = False
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = optionLabel
            traceData(1) = Nothing
            traceData(2) = 19217
            traceData(3) = 134
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = optionLabel
            Return result
        End Function

        ''' <summary>
        ''' Closes the priority name cell and opens the value cell that holds the priority list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control137() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 19351
            traceData(3) = 98
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the priority drop-down list. Instead of a data source, it is given an assembly
        ''' name and an enum type name as plain strings, so renaming or moving that type is not
        ''' caught when compiling and shows up only when the list is used.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListOptionsPriority() As SolneZa.SDK.Web.UI.DropDownList
            Dim result As SolneZa.SDK.Web.UI.DropDownList
            Dim optionList As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListOptionsPriority = optionList
            optionList.SkinID = "DropDownList"
            optionList.ApplyStyleSheetSkin(Me.Page)
            optionList.ID = "DropDownListOptionsPriority"
            optionList.EnumAssembly = "SolneZa.Support.SDK"
            optionList.EnumType = "SolneZa.Support.SDK.Resources.Objects.SupportTicketPriority"
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = optionList
            traceData(1) = Nothing
            traceData(2) = 19449
            traceData(3) = 227
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = optionList
            Return result
        End Function

        ''' <summary>
        ''' Closes the priority row and opens the next row and its name cell for the status caption.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control138() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 19676
            traceData(3) = 142
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the status caption with fixed text and view state off, skinned through SkinID
        ''' "Label" like the others.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelOptionsStatus() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim optionLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelOptionsStatus = optionLabel
            optionLabel.SkinID = "Label"
            optionLabel.ApplyStyleSheetSkin(Me.Page)
            optionLabel.ID = "LabelOptionsStatus"
            optionLabel.Text = "Status:"
            optionLabel.EnableViewState = False
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = optionLabel
            traceData(1) = Nothing
            traceData(2) = 19818
            traceData(3) = 130
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = optionLabel
            Return result
        End Function

        ''' <summary>
        ''' Closes the status name cell and opens the value cell for the status list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control139() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 19948
            traceData(3) = 98
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the status drop-down list, configured the same way as the priority list but
        ''' naming the ticket-status enum type; both names are strings, so they must be kept in step
        ''' with the actual assembly and type by hand.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListOptionsStatus() As SolneZa.SDK.Web.UI.DropDownList
            Dim result As SolneZa.SDK.Web.UI.DropDownList
            Dim optionList As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListOptionsStatus = optionList
            optionList.SkinID = "DropDownList"
            optionList.ApplyStyleSheetSkin(Me.Page)
            optionList.ID = "DropDownListOptionsStatus"
            optionList.EnumAssembly = "SolneZa.Support.SDK"
            optionList.EnumType = "SolneZa.Support.SDK.Resources.Objects.SupportTicketStatus"
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = optionList
            traceData(1) = Nothing
            traceData(2) = 20046
            traceData(3) = 223
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = optionList
            Return result
        End Function

        ''' <summary>
        ''' Closes the status row and opens the next row and its name cell for the related-service
        ''' caption.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control140() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 20269
            traceData(3) = 142
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

        ''' <summary>
        ''' Creates the related-service caption, following the same pattern: SkinID set before the
        ''' skin is applied, fixed text, view state disabled.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelOptionsRelatedService() As SolneZa.SDK.Web.UI.Label
            Dim result As SolneZa.SDK.Web.UI.Label
            Dim optionLabel As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            LabelOptionsRelatedService = optionLabel
            optionLabel.SkinID = "Label"
            optionLabel.ApplyStyleSheetSkin(Me.Page)
            optionLabel.ID = "LabelOptionsRelatedService"
            optionLabel.Text = "Related Service:"
            optionLabel.EnableViewState = False
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = optionLabel
            traceData(1) = Nothing
            traceData(2) = 20411
            traceData(3) = 147
            traceData(4) = False
            owner.__PageInspector_SetTraceData(traceData)
            result = optionLabel
            Return result
        End Function

        ''' <summary>
        ''' Closes the related-service name cell and opens its value cell, leaving the cell open for
        ''' the content that follows it in the rendered output.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control141() As LiteralControl
            Dim result As LiteralControl
            Dim literal As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
            Dim traceData(4) As Object
            traceData(0) = literal
            traceData(1) = Nothing
            traceData(2) = 20558
            traceData(3) = 98
            traceData(4) = True
            owner.__PageInspector_SetTraceData(traceData)
            result = literal
            Return result
        End Function

    End Class
End Namespace
