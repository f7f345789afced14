Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP

    Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
        Inherits Web.GameHosting.GameDetails

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort7() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxCustomPort7 = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxCustomPort7"
            ctrl.EmptyMessage = "0"
            ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 126501, 248, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control781() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 126749, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort7Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort7Comments = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxCustomPort7Comments"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 126750, 179, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control782() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 126929, 162, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort8() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelCustomPort8 = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelCustomPort8"
            ctrl.EnableViewState = False
            ctrl.Text = "Custom Port 8:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 127091, 135, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control783() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 127226, 110, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort8() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxCustomPort8 = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxCustomPort8"
            ctrl.EmptyMessage = "0"
            ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 127336, 248, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control784() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 127584, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort8Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort8Comments = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxCustomPort8Comments"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 127585, 179, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control785() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 127764, 162, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort9() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelCustomPort9 = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelCustomPort9"
            ctrl.EnableViewState = False
            ctrl.Text = "Custom Port 9:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 127926, 135, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control786() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 128061, 110, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort9() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxCustomPort9 = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxCustomPort9"
            ctrl.EmptyMessage = "0"
            ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 128171, 248, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control787() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 128419, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort9Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort9Comments = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxCustomPort9Comments"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 128420, 179, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control788() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 128599, 162, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort10() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelCustomPort10 = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelCustomPort10"
            ctrl.EnableViewState = False
            ctrl.Text = "Custom Port 10:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 128761, 137, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control789() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 128898, 110, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort10() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxCustomPort10 = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxCustomPort10"
            ctrl.EmptyMessage = "0"
            ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129008, 249, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control790() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129257, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort10Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort10Comments = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxCustomPort10Comments"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129258, 180, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control791() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129438, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonAddAnotherPort10() As SolneZa.SDK.Web.UI.LinkButton
            Dim ctrl As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonAddAnotherPort10 = ctrl
            ctrl.SkinID = "LinkButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LinkButtonAddAnotherPort10"
            ctrl.Text = "[ Add Another Port ]"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129439, 142, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control792() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129581, 80, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control795() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129764, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelCustomPort11() As SolneZa.SDK.Web.UI.Label
            Dim ctrl As New SolneZa.SDK.Web.UI.Label()
            LabelCustomPort11 = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelCustomPort11"
            ctrl.EnableViewState = False
            ctrl.Text = "Custom Port 11:"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129794, 137, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control796() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 129931, 26, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control794() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control795()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim literalAfter As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(literalBefore)
            label = __BuildControlLabelCustomPort11()
            parser.AddParsedSubObject(label)
            literalAfter = __BuildControl__control796()
            parser.AddParsedSubObject(literalAfter)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 129742, 220, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control798() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 130011, 30, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNumericTextBoxCustomPort11() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.NumericTextBox()
            NumericTextBoxCustomPort11 = ctrl
            ctrl.SkinID = "NumericTextBoxUInt"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "NumericTextBoxCustomPort11"
            ctrl.EmptyMessage = "0"
            ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 130041, 249, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control799() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 130290, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxCustomPort11Comments() As SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New SolneZa.SDK.Web.UI.TextBox()
            TextBoxCustomPort11Comments = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxCustomPort11Comments"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
            ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 130291, 180, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control800() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(" ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 130471, 1, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonAddAnotherPort11() As SolneZa.SDK.Web.UI.LinkButton
            Dim ctrl As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonAddAnotherPort11 = ctrl
            ctrl.SkinID = "LinkButton"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.Visible = False
            ctrl.ID = "LinkButtonAddAnotherPort11"
            ctrl.Text = "[ Add Another Port ]"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 130472, 158, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control801() As System.Web.UI.LiteralControl
            Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 130630, 26, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control797() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
            CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim literalStart As System.Web.UI.LiteralControl = __BuildControl__control798()
            Dim portBox As SolneZa.SDK.Web.UI.NumericTextBox
            Dim spaceAfterPort As System.Web.UI.LiteralControl
            Dim commentsBox As SolneZa.SDK.Web.UI.TextBox
            Dim spaceAfterComments As System.Web.UI.LiteralControl
            Dim addPortLink As SolneZa.SDK.Web.UI.LinkButton
            Dim literalEnd As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = cell
            parser.AddParsedSubObject(literalStart)
            portBox = __BuildControlNumericTextBoxCustomPort11()
            parser.AddParsedSubObject(portBox)
            spaceAfterPort = __BuildControl__control799()
            parser.AddParsedSubObject(spaceAfterPort)
            commentsBox = __BuildControlTextBoxCustomPort11Comments()
            parser.AddParsedSubObject(commentsBox)
            spaceAfterComments = __BuildControl__control800()
            parser.AddParsedSubObject(spaceAfterComments)
            addPortLink = __BuildControlLinkButtonAddAnotherPort11()
            parser.AddParsedSubObject(addPortLink)
            literalEnd = __BuildControl__control801()
            parser.AddParsedSubObject(literalEnd)
            Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 129988, 673, False})
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control793(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
            Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control794()
            __ctrl.Add(nameCell)
            Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control797()
            __ctrl.Add(valueCell)
        End Sub
    End Class
End Namespace
