Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_support_usercontrols_supportticketdetails_ascx
    Inherits Global.Web.Support.SupportTicketDetails

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control50() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7291, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelAttachment() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelAttachment = ctrl
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "LabelAttachment"
        ctrl.Text = "Attachment:"
        CType(ctrl, Global.System.Web.UI.Control).EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7317, 131, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7448, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control50()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(leadingLiteral)
        label = Me.__BuildControlLabelAttachment()
        parser.AddParsedSubObject(label)
        trailingLiteral = Me.__BuildControl__control51()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7269, 206, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7520, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlFileUploadAttachment() As Global.System.Web.UI.WebControls.FileUpload
        Dim ctrl As Global.System.Web.UI.WebControls.FileUpload = New Global.System.Web.UI.WebControls.FileUpload()
        FileUploadAttachment = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FileUploadAttachment"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7546, 59, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control54() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7605, 6, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelAttachmentLimits() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelAttachmentLimits = ctrl
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "ErrorLabel"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "LabelAttachmentLimits"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7611, 99, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7710, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control53()
        Dim upload As Global.System.Web.UI.WebControls.FileUpload
        Dim spacerLiteral As Global.System.Web.UI.LiteralControl
        Dim limitsLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(leadingLiteral)
        upload = Me.__BuildControlFileUploadAttachment()
        parser.AddParsedSubObject(upload)
        spacerLiteral = Me.__BuildControl__control54()
        parser.AddParsedSubObject(spacerLiteral)
        limitsLabel = Me.__BuildControlLabelAttachmentLimits()
        parser.AddParsedSubObject(limitsLabel)
        trailingLiteral = Me.__BuildControl__control55()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7497, 240, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control48(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control49()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control52()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRAttachment() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRAttachment = ctrl
        ctrl.ID = "TRAttachment"
        Me.__BuildControl__control48(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7210, 550, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                <tr>" & _
            vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & _
            vbCrLf & "                    </td>" & _
            vbCrLf & "                </tr>" & _
            vbCrLf & "                <tr>" & _
            vbCrLf & "                    <td class=""FieldName"">" & _
            vbCrLf & "                    </td>" & _
            vbCrLf & "                    <td class=""FieldValue"">" & _
            vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7760, 293, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control58() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                    <table  cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table SolneZa_GridTable"">" & _
            vbCrLf & "                        <tr class=""SolneZa_GridHeader"">" & _
            vbCrLf & "                            <td colspan=""2"" align=""center"">" & _
            vbCrLf & "                                ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8159, 257, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control59() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        CType(ctrl, Global.System.Web.UI.Control).TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "LabelTicketHistory"
        AddHandler CType(ctrl, Global.System.Web.UI.Control).DataBinding, AddressOf Me.__DataBinding__control59
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8416, 130, False})
        Return ctrl
    End Function

    Public Sub __DataBinding__control59(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.Label = CType(sender, Global.SolneZa.SDK.Web.UI.Label)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(CType(target, Global.System.Web.UI.Control).BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Text = Global.System.Convert.ToString(Message_TicketHistory, Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control60() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                            </td>" & _
            vbCrLf & "                        </tr>" & _
            vbCrLf & "                ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8546, 84, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control57(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control58()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(leadingLiteral)
        label = Me.__BuildControl__control59()
        parser.AddParsedSubObject(label)
        trailingLiteral = Me.__BuildControl__control60()
        parser.AddParsedSubObject(trailingLiteral)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control62() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                    <tr class=""SolneZa_GridHeaderSubHeader"">" & _
            vbCrLf & "                        <td>" & _
            vbCrLf & "                            ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8679, 122, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control63() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        CType(ctrl, Global.System.Web.UI.Control).TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "LabelReplyUser"
        AddHandler CType(ctrl, Global.System.Web.UI.Control).DataBinding, AddressOf Me.__DataBinding__control63
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8801, 161, False})
        Return ctrl
    End Function

    Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.Label = CType(sender, Global.SolneZa.SDK.Web.UI.Label)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(CType(target, Global.System.Web.UI.Control).BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Text = Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.OwnerFullDisplayName"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control64() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl( _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                        <td align=""right"">" & _
            vbCrLf & "                            ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8962, 105, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control65() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        CType(ctrl, Global.System.Web.UI.Control).TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "LabelReplyDate"
        AddHandler CType(ctrl, Global.System.Web.UI.Control).DataBinding, AddressOf Me.__DataBinding__control65
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9067, 150, False})
        Return ctrl
    End Function

    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.Label = CType(sender, Global.SolneZa.SDK.Web.UI.Label)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(CType(target, Global.System.Web.UI.Control).BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Text = Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.CreatedOn"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control66() As Global.System.Web.UI.DataBoundLiteralControl
        Dim ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, _
            vbCrLf & "                        </td>" & _
            vbCrLf & "                    </tr>" & _
            vbCrLf & "                    <tr class=""")
        ctrl.SetStaticString(1, _
            """>" & _
            vbCrLf & "                        <td colspan=""2"">" & _
            vbCrLf & "                            <div class=""TextAreaLargeWrapper""><pre style=""white-space: pre-wrap;"">")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control66
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9217, 204, False})
        Return ctrl
    End Function

    Public Sub __DataBind__control66(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(IIf(CBool(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.IsAdminReply")), "SolneZa_GridRow", "SolneZa_GridHoverRow"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control67() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        CType(ctrl, Global.System.Web.UI.Control).TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "LabelReplyMessage"
        CType(ctrl, Global.System.Web.UI.Control).EnableViewState = True
        AddHandler CType(ctrl, Global.System.Web.UI.Control).DataBinding, AddressOf Me.__DataBinding__control67
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9565, 174, False})
        Return ctrl
    End Function

    Public Sub __DataBinding__control67(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.Label = CType(sender, Global.SolneZa.SDK.Web.UI.Label)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(CType(target, Global.System.Web.UI.Control).BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Text = Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.Message"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control68() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</pre></div>" & vbCrLf & "                            ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9739, 42, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control71() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                    <div class=""SolneZa_Attachment"">")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9954, 70, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control73() As Global.SolneZa.SDK.Web.UI.Image
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Image = New Global.SolneZa.SDK.Web.UI.Image()
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "ImageIcon"
        AddHandler CType(ctrl, Global.System.Web.UI.Control).DataBinding, AddressOf Me.__DataBinding__control73
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10446, 135, False})
        Return ctrl
    End Function

    Public Sub __DataBinding__control73(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.Image = CType(sender, Global.SolneZa.SDK.Web.UI.Image)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(CType(target, Global.System.Web.UI.Control).BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        CType(target, Global.System.Web.UI.WebControls.Image).ImageUrl = Global.System.Convert.ToString(GetFileIcon(CStr(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.FileName"))), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control74() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "Label"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "LabelAttachment"
        AddHandler CType(ctrl, Global.System.Web.UI.Control).DataBinding, AddressOf Me.__DataBinding__control74
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10581, 150, False})
        Return ctrl
    End Function

    Public Sub __DataBinding__control74(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.Label = CType(sender, Global.SolneZa.SDK.Web.UI.Label)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(CType(target, Global.System.Web.UI.Control).BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Text = Global.System.Web.HttpUtility.HtmlEncode(Global.System.Convert.ToString(Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.FileName"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control72() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As Global.SolneZa.SDK.Web.UI.HyperLink = New Global.SolneZa.SDK.Web.UI.HyperLink()
        CType(ctrl, Global.System.Web.UI.Control).TemplateControl = Me
        CType(ctrl, Global.System.Web.UI.WebControls.WebControl).SkinID = "HyperLink"
        CType(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, Global.System.Web.UI.Control).ID = "HyperLinkDownloadAttachment"
        Dim icon As Global.SolneZa.SDK.Web.UI.Image = Me.__BuildControl__control73()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(icon)
        label = Me.__BuildControl__control74()
        parser.AddParsedSubObject(label)
        AddHandler CType(ctrl, Global.System.Web.UI.Control).DataBinding, AddressOf Me.__DataBinding__control72
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10024, 730, False})
        Return ctrl
    End Function

    Public Sub __DataBinding__control72(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.SolneZa.SDK.Web.UI.HyperLink = CType(sender, Global.SolneZa.SDK.Web.UI.HyperLink)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(CType(target, Global.System.Web.UI.Control).BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        CType(target, Global.System.Web.UI.WebControls.HyperLink).NavigateUrl = Global.System.Convert.ToString(String.Format("~/Interface/Support/DownloadAttachment.ashx?ticketid={1}&replyid={2}&attachid={3}&http-compress=false", _
            Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.UserId"), _
            Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.TicketId"), _
            Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.ReplyId"), _
            Global.System.Web.UI.DataBinder.Eval(Container, "DataItem.AttachId")), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control75() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</div>" & vbCrLf & "                                ")
        ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10754, 40, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control70(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control71()
        Dim link As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(leadingLiteral)
        link = Me.__BuildControl__control72()
        parser.AddParsedSubObject(link)
        trailingLiteral = Me.__BuildControl__control75()
        parser.AddParsedSubObject(trailingLiteral)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control69() As Global.System.Web.UI.WebControls.Repeater
        Dim ctrl As Global.System.Web.UI.WebControls.Repeater = New Global.System.Web.UI.WebControls.Repeater()
        ctrl.TemplateControl = Me
        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control70))
        ctrl.ID = "RepeaterAttachments"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control69
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9781, 1073, False})
        Return ctrl
    End Function
End Class
End Namespace
