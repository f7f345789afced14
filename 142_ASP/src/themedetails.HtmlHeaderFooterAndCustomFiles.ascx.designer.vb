Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_base_usercontrols_themedetails_ascx
    Inherits Global.Web.Base.ThemeDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkInsertVariable() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkInsertVariable = ctrl
        ctrl.SkinID = "HyperLinkCommand"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkInsertVariable"
        Dim literal As LiteralControl = __BuildControl__control138()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21849, 125, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control139() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21974, 110, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelHtmlHeader() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelHtmlHeader = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelHtmlHeader"
        ctrl.Text = "Html Header:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22084, 132, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control140() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22216, 84, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxHtmlHeader() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxHtmlHeader = ctrl
        ctrl.SkinID = "TextArea"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxHtmlHeader"
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "window.SelectedHtmlField=this.id")
        ctrl.TextMode = TextBoxMode.MultiLine
        Dim size As New Unit(560.0, UnitType.Pixel)
        ctrl.Width = size
        size = New Unit(190.0, UnitType.Pixel)
        ctrl.Height = size
        ctrl.ToolTip = "The custom HTML header for this theme. If the value is blank the default header will be used."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22300, 290, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName Top"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22590, 136, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelHtmlFooter() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelHtmlFooter = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelHtmlFooter"
        ctrl.Text = "Html Footer:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22726, 132, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22858, 84, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxHtmlFooter() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxHtmlFooter = ctrl
        ctrl.SkinID = "TextArea"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxHtmlFooter"
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "window.SelectedHtmlField=this.id")
        ctrl.TextMode = TextBoxMode.MultiLine
        Dim size As New Unit(560.0, UnitType.Pixel)
        ctrl.Width = size
        size = New Unit(190.0, UnitType.Pixel)
        ctrl.Height = size
        ctrl.ToolTip = "The custom HTML footer for this theme. If the value is blank the default footer will be used. <b>Remember to update Footer Height in the Theme Options tab.</b>"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22942, 356, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23298, 80, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderHtmlHeaderAndFooter() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderHtmlHeaderAndFooter = ctrl
        ctrl.ID = "PlaceHolderHtmlHeaderAndFooter"
        Dim firstLiteral As LiteralControl = __BuildControl__control136()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(__BuildControlLabelVariables())
        parser.AddParsedSubObject(__BuildControl__control137())
        parser.AddParsedSubObject(__BuildControlDropDownListVariables())
        parser.AddParsedSubObject(__BuildControlHyperLinkInsertVariable())
        parser.AddParsedSubObject(__BuildControl__control139())
        parser.AddParsedSubObject(__BuildControlLabelHtmlHeader())
        parser.AddParsedSubObject(__BuildControl__control140())
        parser.AddParsedSubObject(__BuildControlTextBoxHtmlHeader())
        parser.AddParsedSubObject(__BuildControl__control141())
        parser.AddParsedSubObject(__BuildControlLabelHtmlFooter())
        parser.AddParsedSubObject(__BuildControl__control142())
        parser.AddParsedSubObject(__BuildControlTextBoxHtmlFooter())
        parser.AddParsedSubObject(__BuildControl__control143())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21251, 2152, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"" >")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23403, 75, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomCss() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomCss = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomCss"
        ctrl.Text = "Custom CSS:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23478, 130, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As LiteralControl
        Dim ctrl As New LiteralControl("</td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23608, 84, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadCustomCss() As FileUpload
        Dim ctrl As New FileUpload()
        FileUploadCustomCss = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FileUploadCustomCss"
        CType(ctrl, IAttributeAccessor).SetAttribute("accept", ".css")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23692, 72, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23764, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDeleteCustomCss() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxDeleteCustomCss = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDeleteCustomCss"
        ctrl.Text = "Delete custom CSS"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23794, 110, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23904, 80, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomMvcCss() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomMvcCss = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomMvcCss"
        ctrl.Text = "Custom MVC CSS:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24088, 137, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomMvcCss()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24065, 165, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control151() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24279, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadCustomMvcCss() As FileUpload
        Dim ctrl As New FileUpload()
        FileUploadCustomMvcCss = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FileUploadCustomMvcCss"
        CType(ctrl, IAttributeAccessor).SetAttribute("accept", ".css")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24309, 75, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24384, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDeleteCustomMvcCss() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxDeleteCustomMvcCss = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDeleteCustomMvcCss"
        ctrl.Text = "Delete custom MVC CSS"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24414, 117, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24531, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim firstLiteral As LiteralControl = __BuildControl__control151()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(firstLiteral)
        parser.AddParsedSubObject(__BuildControlFileUploadCustomMvcCss())
        parser.AddParsedSubObject(__BuildControl__control152())
        parser.AddParsedSubObject(__BuildControlCheckBoxDeleteCustomMvcCss())
        parser.AddParsedSubObject(__BuildControl__control153())
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24256, 306, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control148(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control149()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control150()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRCustomMvcCss() As HtmlTableRow
        Dim ctrl As New HtmlTableRow()
        TRCustomMvcCss = ctrl
        ctrl.ID = "TRCustomMvcCss"
        ctrl.Visible = False
        __BuildControl__control148(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23984, 605, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24589, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomMvcJavascript() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomMvcJavascript = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomMvcJavascript"
        ctrl.Text = "Custom Javascript:"
        ctrl.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24722, 147, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("td")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelCustomMvcJavascript()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24699, 175, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24923, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadCustomMvcJavascript() As FileUpload
        Dim ctrl As New FileUpload()
        FileUploadCustomMvcJavascript = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "FileUploadCustomMvcJavascript"
        CType(ctrl, IAttributeAccessor).SetAttribute("accept", ".js")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24953, 81, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25034, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxDeleteCustomMvcJavascript() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxDeleteCustomMvcJavascript = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxDeleteCustomMvcJavascript"
        ctrl.Text = "Delete custom Javascript"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25064, 127, False})
        Return ctrl
    End Function
End Class
End Namespace
