' Builds the ticket history repeater and the control trees for its templates.
' __BuildControlRepeaterTicketHistory creates the Repeater, stores it in RepeaterTicketHistory,
' hides it, and wires four compiled templates: header, item (__BuildControl__control61),
' alternating item (__BuildControl__control77) and a footer that closes the table. Each template
' builder adds literal HTML and bound controls to its container in a fixed order, so together they
' render the table rows for one reply. At bind time each control reads its RepeaterItem's DataItem
' (owner name, date, message, admin flag and Attachments). Attachments feeds a nested repeater
' whose items render one download link per file.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
Partial Class interface_support_usercontrols_supportticketdetails_ascx
    Inherits Web.Support.SupportTicketDetails

#Region "Designer Code"

    '''<summary>
    '''RepeaterTicketHistory control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RepeaterTicketHistory As Repeater
#End Region

    ''' <summary>
    ''' Binds a nested attachments repeater to the enclosing reply, taken from BindingContainer, so
    ''' each reply lists only its own files. The DirectCast throws InvalidCastException if the
    ''' repeater sits anywhere but directly inside a RepeaterItem.
    ''' </summary>
    Public Sub __DataBinding__control69(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As Repeater = DirectCast(sender, Repeater)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ctrl.DataSource = DataBinder.Eval(container, "DataItem.Attachments")
    End Sub

    ''' <summary>
    ''' Closes the message cell and row of a normal reply. __BuildControl__control61 adds it last,
    ''' after the attachments repeater, so the attachment links render inside the same cell as the
    ''' message.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10854, 76, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Item template builder, run once for each non-alternating RepeaterItem. Each
    ''' AddParsedSubObject call appends a child in render order, so the HTML fragments and the bound
    ''' labels must stay interleaved exactly as below. Reordering them would produce broken table
    ''' markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control61(__ctrl As Control)
        Dim literalStart As LiteralControl = __BuildControl__control62()
        Dim labelUser As SolneZa.SDK.Web.UI.Label
        Dim literalUserEnd As LiteralControl
        Dim labelDate As SolneZa.SDK.Web.UI.Label
        Dim rowLiteral As DataBoundLiteralControl
        Dim labelMessage As SolneZa.SDK.Web.UI.Label
        Dim literalMessageEnd As LiteralControl
        Dim repeaterAttachments As Repeater
        Dim literalEnd As LiteralControl
        ' The container is reached through IParserAccessor so that children are added in the same
        ' way the page parser adds them.
        Dim parser As IParserAccessor = DirectCast(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literalStart)
        labelUser = __BuildControl__control63()
        parser.AddParsedSubObject(labelUser)
        literalUserEnd = __BuildControl__control64()
        parser.AddParsedSubObject(literalUserEnd)
        labelDate = __BuildControl__control65()
        parser.AddParsedSubObject(labelDate)
        rowLiteral = __BuildControl__control66()
        parser.AddParsedSubObject(rowLiteral)
        labelMessage = __BuildControl__control67()
        parser.AddParsedSubObject(labelMessage)
        literalMessageEnd = __BuildControl__control68()
        parser.AddParsedSubObject(literalMessageEnd)
        ' The attachments repeater comes after the message so its links appear under the message
        ' text.
        repeaterAttachments = __BuildControl__control69()
        parser.AddParsedSubObject(repeaterAttachments)
        literalEnd = __BuildControl__control76()
        parser.AddParsedSubObject(literalEnd)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As LiteralControl
        ' Alternating replies open their header row with class SolneZa_GridHeaderSubHeader.
        Dim ctrl As New LiteralControl(vbCrLf & "                    <tr class=""SolneZa_GridHeaderSubHeader"">" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        ' Setting TemplateControl lets the literal resolve template-relative paths and skins
        ' against this user control.
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10988, 122, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Label for the poster's name on alternating replies. SkinID must be set before
    ''' ApplyStyleSheetSkin, because that call looks up the skin by SkinID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        ctrl.TemplateControl = Me
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelReplyUser"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control79
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11110, 161, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Encodes the display name so that markup in it shows as text; for example, "&lt;b&gt;"
    ''' appears literally rather than making bold text. Convert.ToString turns Nothing or DBNull
    ''' into an empty string, so a missing name leaves the label blank.
    ''' </summary>
    Public Sub __DataBinding__control79(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As SolneZa.SDK.Web.UI.Label = DirectCast(sender, SolneZa.SDK.Web.UI.Label)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ctrl.Text = System.Web.HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(container, "DataItem.OwnerFullDisplayName"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Closes the name cell and opens a right-aligned cell in the same header row for the date
    ''' label.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""right"">" & vbCrLf & "                            ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11271, 105, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        ctrl.TemplateControl = Me
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelReplyDate"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control81
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11376, 150, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' The date is converted with the current culture, so a DateTime shows in that culture's
    ''' general date and time pattern. Unlike the name and message, it is not HTML-encoded.
    ''' </summary>
    Public Sub __DataBinding__control81(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As SolneZa.SDK.Web.UI.Label = DirectCast(sender, SolneZa.SDK.Web.UI.Label)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ctrl.Text = Convert.ToString(DataBinder.Eval(container, "DataItem.CreatedOn"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' DataBoundLiteralControl(2, 1) holds two static strings with one bound string between them,
    ''' rendered as static 0, bound 0, static 1. This places the class chosen at bind time between
    ''' the quotes of the class attribute. The second static string opens a cell that spans both
    ''' columns, and a pre wrapper that keeps line breaks while still wrapping long lines.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr class=""")
        ctrl.SetStaticString(1, """>" & vbCrLf & "                        <td colspan=""2"">" & vbCrLf & "                            <div class=""TextAreaLargeWrapper""><pre style=""white-space: pre-wrap;"">")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control82
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11526, 215, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills bound slot 0, the only slot reserved by the constructor. IIf evaluates both branches,
    ''' which costs nothing here because both are constants.
    ''' </summary>
    Public Sub __DataBind__control82(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ' Staff replies get SolneZa_GridAlternatingRow and all other replies get
        ' SolneZa_GridHoverRow, which is the shading that marks staff replies. CBool turns Nothing
        ' into False, but a DBNull value throws InvalidCastException.
        ctrl.SetDataBoundString(0, Convert.ToString(IIf(CBool(DataBinder.Eval(container, "DataItem.IsAdminReply")), "SolneZa_GridAlternatingRow", "SolneZa_GridHoverRow"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Message label for alternating replies. It renders inside the pre element, so newlines in the
    ''' message survive in the output.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        ctrl.TemplateControl = Me
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelReplyMessage"
        ctrl.EnableViewState = True
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control83
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11885, 174, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' HtmlEncode escapes markup characters but leaves newlines as they are, so the enclosing pre
    ''' still shows the message's original line breaks.
    ''' </summary>
    Public Sub __DataBinding__control83(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As SolneZa.SDK.Web.UI.Label = DirectCast(sender, SolneZa.SDK.Web.UI.Label)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ctrl.Text = System.Web.HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(container, "DataItem.Message"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Closes the pre and its wrapper div. The attachments repeater follows within the same colspan
    ''' cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As LiteralControl
        Dim ctrl As New LiteralControl("</pre></div>" & vbCrLf & "                            ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12059, 42, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Opens one attachment block. __BuildControl__control86 pairs it with the closing div from
    ''' __BuildControl__control91.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                                    <div class=""SolneZa_Attachment"">")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12274, 70, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Icon shown inside the download link. Its URL comes from GetFileIcon, which is given the
    ''' attachment's file name.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As SolneZa.SDK.Web.UI.Image
        Dim ctrl As New SolneZa.SDK.Web.UI.Image()
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ImageIcon"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control89
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12766, 135, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' CStr throws InvalidCastException when FileName is DBNull, while Nothing passes through to
    ''' GetFileIcon as Nothing.
    ''' </summary>
    Public Sub __DataBinding__control89(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As SolneZa.SDK.Web.UI.Image = DirectCast(sender, SolneZa.SDK.Web.UI.Image)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ctrl.ImageUrl = Convert.ToString(GetFileIcon(CStr(DataBinder.Eval(container, "DataItem.FileName"))), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Label showing the attachment's file name next to its icon, inside the link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As SolneZa.SDK.Web.UI.Label
        Dim ctrl As New SolneZa.SDK.Web.UI.Label()
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelAttachment"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control90
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12901, 150, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Encoding keeps characters such as &lt; or &amp; in a file name from being read as markup.
    ''' </summary>
    Public Sub __DataBinding__control90(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As SolneZa.SDK.Web.UI.Label = DirectCast(sender, SolneZa.SDK.Web.UI.Label)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ctrl.Text = System.Web.HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(container, "DataItem.FileName"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Download link that holds the icon and the file name label as child controls, so the whole
    ''' icon-plus-name block is one clickable link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New SolneZa.SDK.Web.UI.HyperLink()
        ctrl.TemplateControl = Me
        ctrl.SkinID = "HyperLink"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkDownloadAttachment"
        Dim imageIcon As SolneZa.SDK.Web.UI.Image = __BuildControl__control89()
        Dim labelAttachment As SolneZa.SDK.Web.UI.Label
        ' Children are added to the hyperlink itself, not to the template container, which nests
        ' them inside the anchor element.
        Dim parser As IParserAccessor = DirectCast(ctrl, IParserAccessor)
        parser.AddParsedSubObject(imageIcon)
        labelAttachment = __BuildControl__control90()
        parser.AddParsedSubObject(labelAttachment)
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control88
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12344, 730, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the download URL from fields of the attachment item. String.Format replaces each {k}
    ''' with values(k); for example, TicketId 12, ReplyId 3 and AttachId 7 give
    ''' "~/Interface/Support/DownloadAttachment.ashx?ticketid=12&amp;replyid=3&amp;attachid=7&amp;http-compress=false".
    ''' The leading ~ is resolved against the application root when the link renders.
    ''' </summary>
    Public Sub __DataBinding__control88(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As SolneZa.SDK.Web.UI.HyperLink = DirectCast(sender, SolneZa.SDK.Web.UI.HyperLink)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        Dim urlFormat As String = "~/Interface/Support/DownloadAttachment.ashx?ticketid={1}&replyid={2}&attachid={3}&http-compress=false"
        ' New Object(3) allocates four slots, indexes 0 through 3.
        Dim values As Object() = New Object(3) {}
        values(0) = DataBinder.Eval(container, "DataItem.UserId")
        values(1) = DataBinder.Eval(container, "DataItem.TicketId")
        values(2) = DataBinder.Eval(container, "DataItem.ReplyId")
        values(3) = DataBinder.Eval(container, "DataItem.AttachId")
        ctrl.NavigateUrl = Convert.ToString(String.Format(urlFormat, values), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' The file name label and icon sit inside this block's link, before this closing div.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As LiteralControl
        ' This closes the SolneZa_Attachment div, so each attachment gets its own block.
        Dim ctrl As New LiteralControl("</div>" & vbCrLf & "                                ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13074, 40, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Item template for the nested attachments repeater. It emits the opening div, the download
    ''' link, then the closing div, in that order, for each attachment.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control86(__ctrl As Control)
        Dim literalStart As LiteralControl = __BuildControl__control87()
        Dim hyperLinkDownload As SolneZa.SDK.Web.UI.HyperLink
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = DirectCast(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literalStart)
        hyperLinkDownload = __BuildControl__control88()
        parser.AddParsedSubObject(hyperLinkDownload)
        literalEnd = __BuildControl__control91()
        parser.AddParsedSubObject(literalEnd)
    End Sub

    ''' <summary>
    ''' Nested attachments repeater for alternating replies. The ID RepeaterAttachments repeats in
    ''' every reply, but each RepeaterItem is its own naming container, so the rendered IDs stay
    ''' distinct.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As Repeater
        Dim ctrl As New Repeater()
        ctrl.TemplateControl = Me
        ' Only an ItemTemplate is set, so the nested repeater renders nothing around the
        ' attachments, and nothing at all when a reply has none.
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control86))
        ctrl.ID = "RepeaterAttachments"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control85
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12101, 1073, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Same binding as the normal-item handler: the alternating reply's Attachments becomes this
    ''' repeater's data source.
    ''' </summary>
    Public Sub __DataBinding__control85(sender As Object, e As EventArgs)
        Dim container As RepeaterItem
        Dim ctrl As Repeater = DirectCast(sender, Repeater)
        container = DirectCast(ctrl.BindingContainer, RepeaterItem)
        ctrl.DataSource = DataBinder.Eval(container, "DataItem.Attachments")
    End Sub

    ''' <summary>
    ''' Closes the message cell and row of an alternating reply, after its attachments.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13174, 76, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Alternating item template builder. It mirrors __BuildControl__control61 piece for piece,
    ''' with its own opening fragment and labels, and must keep the same append order to produce
    ''' valid rows.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control77(__ctrl As Control)
        Dim literalStart As LiteralControl = __BuildControl__control78()
        Dim labelUser As SolneZa.SDK.Web.UI.Label
        Dim literalUserEnd As LiteralControl
        Dim labelDate As SolneZa.SDK.Web.UI.Label
        Dim rowLiteral As DataBoundLiteralControl
        Dim labelMessage As SolneZa.SDK.Web.UI.Label
        Dim literalMessageEnd As LiteralControl
        Dim repeaterAttachments As Repeater
        Dim literalEnd As LiteralControl
        Dim parser As IParserAccessor = DirectCast(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literalStart)
        labelUser = __BuildControl__control79()
        parser.AddParsedSubObject(labelUser)
        literalUserEnd = __BuildControl__control80()
        parser.AddParsedSubObject(literalUserEnd)
        labelDate = __BuildControl__control81()
        parser.AddParsedSubObject(labelDate)
        rowLiteral = __BuildControl__control82()
        parser.AddParsedSubObject(rowLiteral)
        labelMessage = __BuildControl__control83()
        parser.AddParsedSubObject(labelMessage)
        literalMessageEnd = __BuildControl__control84()
        parser.AddParsedSubObject(literalMessageEnd)
        repeaterAttachments = __BuildControl__control85()
        parser.AddParsedSubObject(repeaterAttachments)
        literalEnd = __BuildControl__control92()
        parser.AddParsedSubObject(literalEnd)
    End Sub

    ''' <summary>
    ''' Footer markup that ends the table the reply rows were written into.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    </table>" & vbCrLf & "                ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13310, 48, True})
        Return ctrl
    End Function

    ''' <summary>
    ''' Footer template builder, run once after all items; it adds only the closing table markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control93(__ctrl As Control)
        Dim literalEnd As LiteralControl = __BuildControl__control94()
        Dim parser As IParserAccessor = DirectCast(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literalEnd)
    End Sub

    ''' <summary>
    ''' Creates the ticket history repeater and attaches its templates. Each CompiledTemplateBuilder
    ''' calls its build method once per instantiated item, so every reply gets fresh control
    ''' instances.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeaterTicketHistory() As Repeater
        Dim ctrl As New Repeater()
        ' Assigning the WithEvents field connects any handlers declared with Handles
        ' RepeaterTicketHistory, and gives code-behind access to the repeater.
        RepeaterTicketHistory = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control57))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control61))
        ' Setting AlternatingItemTemplate makes every second row (indexes 1, 3, 5 and so on) use
        ' __BuildControl__control77 instead of the item template.
        ctrl.AlternatingItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control77))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control93))
        ctrl.ID = "RepeaterTicketHistory"
        ' Starts hidden: neither the header, the footer nor any rows render until code sets
        ' Visible to True.
        ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8053, 5351, False})
        Return ctrl
    End Function

    ''' <summary>
    ''' Closes the outer cell, row and table that surround the ticket history repeater.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control95() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13404, 86, True})
        Return ctrl
    End Function

End Class

End Namespace
