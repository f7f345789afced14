Imports Web.GameHosting
Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Web.GameHosting.GameDetails

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1006() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 151960, 26, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1004() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control1005()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim literalAfter As System.Web.UI.LiteralControl
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(literalBefore)
            label = __BuildControlLabelCustomPort32()
            __parser.AddParsedSubObject(label)
            literalAfter = __BuildControl__control1006()
            __parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 151771, 220, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1008() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152040, 30, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort32() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxCustomPort32 = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "NumericTextBoxCustomPort32"
            __ctrl.EmptyMessage = "0"
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152070, 249, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1009() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152319, 1, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort32Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxCustomPort32Comments = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxCustomPort32Comments"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152320, 180, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1010() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152500, 1, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonAddAnotherPort32() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonAddAnotherPort32 = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Visible = False
            __ctrl.ID = "LinkButtonAddAnotherPort32"
            __ctrl.Text = "[ Add Another Port ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152501, 158, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1011() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152659, 26, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1007() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalStart As System.Web.UI.LiteralControl = __BuildControl__control1008()
            Dim portBox As SolneZa.SDK.Web.UI.NumericTextBox
            Dim literalSpace1 As System.Web.UI.LiteralControl
            Dim commentsBox As SolneZa.SDK.Web.UI.TextBox
            Dim literalSpace2 As System.Web.UI.LiteralControl
            Dim addButton As SolneZa.SDK.Web.UI.LinkButton
            Dim literalEnd As System.Web.UI.LiteralControl
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(literalStart)
            portBox = __BuildControlNumericTextBoxCustomPort32()
            __parser.AddParsedSubObject(portBox)
            literalSpace1 = __BuildControl__control1009()
            __parser.AddParsedSubObject(literalSpace1)
            commentsBox = __BuildControlTextBoxCustomPort32Comments()
            __parser.AddParsedSubObject(commentsBox)
            literalSpace2 = __BuildControl__control1010()
            __parser.AddParsedSubObject(literalSpace2)
            addButton = __BuildControlLinkButtonAddAnotherPort32()
            __parser.AddParsedSubObject(addButton)
            literalEnd = __BuildControl__control1011()
            __parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152017, 673, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1003(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1004()
            __ctrl.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1007()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRCustomPort32() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRCustomPort32 = __ctrl
            __ctrl.ID = "TRCustomPort32"
            __ctrl.Visible = False
            __BuildControl__control1003(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 151690, 1027, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1012() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152717, 22, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1015() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152842, 30, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort33() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
            Me.LabelCustomPort33 = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelCustomPort33"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Custom Port 33:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152872, 137, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1016() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153009, 26, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1014() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control1015()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim literalAfter As System.Web.UI.LiteralControl
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(literalBefore)
            label = __BuildControlLabelCustomPort33()
            __parser.AddParsedSubObject(label)
            literalAfter = __BuildControl__control1016()
            __parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152820, 220, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1018() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153089, 30, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort33() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxCustomPort33 = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "NumericTextBoxCustomPort33"
            __ctrl.EmptyMessage = "0"
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153119, 249, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1019() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153368, 1, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort33Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxCustomPort33Comments = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxCustomPort33Comments"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153369, 180, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1020() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153549, 1, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonAddAnotherPort33() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonAddAnotherPort33 = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Visible = False
            __ctrl.ID = "LinkButtonAddAnotherPort33"
            __ctrl.Text = "[ Add Another Port ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153550, 158, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1021() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153708, 26, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1017() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalStart As System.Web.UI.LiteralControl = __BuildControl__control1018()
            Dim portBox As SolneZa.SDK.Web.UI.NumericTextBox
            Dim literalSpace1 As System.Web.UI.LiteralControl
            Dim commentsBox As SolneZa.SDK.Web.UI.TextBox
            Dim literalSpace2 As System.Web.UI.LiteralControl
            Dim addButton As SolneZa.SDK.Web.UI.LinkButton
            Dim literalEnd As System.Web.UI.LiteralControl
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(literalStart)
            portBox = __BuildControlNumericTextBoxCustomPort33()
            __parser.AddParsedSubObject(portBox)
            literalSpace1 = __BuildControl__control1019()
            __parser.AddParsedSubObject(literalSpace1)
            commentsBox = __BuildControlTextBoxCustomPort33Comments()
            __parser.AddParsedSubObject(commentsBox)
            literalSpace2 = __BuildControl__control1020()
            __parser.AddParsedSubObject(literalSpace2)
            addButton = __BuildControlLinkButtonAddAnotherPort33()
            __parser.AddParsedSubObject(addButton)
            literalEnd = __BuildControl__control1021()
            __parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153066, 673, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control1013(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1014()
            __ctrl.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1017()
            __ctrl.Add(valueCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTRCustomPort33() As System.Web.UI.HtmlControls.HtmlTableRow
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
            Me.TRCustomPort33 = __ctrl
            __ctrl.ID = "TRCustomPort33"
            __ctrl.Visible = False
            __BuildControl__control1013(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 152739, 1027, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1022() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153766, 22, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1025() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153891, 30, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort34() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
            Me.LabelCustomPort34 = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelCustomPort34"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Custom Port 34:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153921, 137, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1026() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 154058, 26, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1024() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control1025()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim literalAfter As System.Web.UI.LiteralControl
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(literalBefore)
            label = __BuildControlLabelCustomPort34()
            __parser.AddParsedSubObject(label)
            literalAfter = __BuildControl__control1026()
            __parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 153869, 220, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1028() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 154138, 30, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort34() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxCustomPort34 = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "NumericTextBoxCustomPort34"
            __ctrl.EmptyMessage = "0"
            __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 154168, 249, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1029() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 154417, 1, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort34Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
            Me.TextBoxCustomPort34Comments = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "TextBoxCustomPort34Comments"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            __ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 154418, 180, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control1030() As System.Web.UI.LiteralControl
            Dim __ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 154598, 1, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonAddAnotherPort34() As SolneZa.SDK.Web.UI.LinkButton
            Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
            Me.LinkButtonAddAnotherPort34 = __ctrl
            __ctrl.SkinID = "LinkButton"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Visible = False
            __ctrl.ID = "LinkButtonAddAnotherPort34"
            __ctrl.Text = "[ Add Another Port ]"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 154599, 158, False})
            Return __ctrl
        End Function

    End Class
End Namespace
