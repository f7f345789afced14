Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control829() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133437, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomPort14Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort14Comments = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort14Comments"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133438, 180, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control830() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133618, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLinkButtonAddAnotherPort14() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort14 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort14"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133619, 158, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control831() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133777, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control827() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl As Global.System.Web.UI.Control

        __ctrl = Me.__BuildControl__control828
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlNumericTextBoxCustomPort14
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control829
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlTextBoxCustomPort14Comments
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control830
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLinkButtonAddAnotherPort14
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control831
        __parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133135, 673, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control823(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __control2 As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __control2 = Me.__BuildControl__control824
        __ctrl.Add(__control2)


        __control2 = Me.__BuildControl__control827
        __ctrl.Add(__control2)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRCustomPort14() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRCustomPort14 = ctrl
        ctrl.ID = "TRCustomPort14"
        ctrl.Visible = False
        Me.__BuildControl__control823(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 132808, 1027, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control832() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133835, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control835() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133960, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomPort15() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
        ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomPort15 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort15"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 15:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133990, 137, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control836() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134127, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control834() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl As Global.System.Web.UI.Control

        __ctrl = Me.__BuildControl__control835
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLabelCustomPort15
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control836
        __parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133938, 220, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control838() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134207, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxCustomPort15() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxCustomPort15 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxCustomPort15"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134237, 249, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control839() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134486, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomPort15Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort15Comments = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort15Comments"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134487, 180, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control840() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134667, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLinkButtonAddAnotherPort15() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort15 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort15"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134668, 158, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control841() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134826, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control837() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl As Global.System.Web.UI.Control

        __ctrl = Me.__BuildControl__control838
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlNumericTextBoxCustomPort15
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control839
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlTextBoxCustomPort15Comments
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control840
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLinkButtonAddAnotherPort15
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control841
        __parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134184, 673, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control833(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __control2 As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __control2 = Me.__BuildControl__control834
        __ctrl.Add(__control2)


        __control2 = Me.__BuildControl__control837
        __ctrl.Add(__control2)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRCustomPort15() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRCustomPort15 = ctrl
        ctrl.ID = "TRCustomPort15"
        ctrl.Visible = False
        Me.__BuildControl__control833(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 133857, 1027, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control842() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134884, 22, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control845() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135009, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCustomPort16() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label
        ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCustomPort16 = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort16"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 16:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135039, 137, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control846() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135176, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control844() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl As Global.System.Web.UI.Control

        __ctrl = Me.__BuildControl__control845
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLabelCustomPort16
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control846
        __parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134987, 220, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control848() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135256, 30, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxCustomPort16() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxCustomPort16 = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxCustomPort16"
        ctrl.EmptyMessage = "0"
        ctrl.ToolTip = "Use the custom ports for any additional ports you might need."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135286, 249, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control849() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135535, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxCustomPort16Comments() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As Global.SolneZa.SDK.Web.UI.TextBox
        ctrl = New Global.SolneZa.SDK.Web.UI.TextBox
        Me.TextBoxCustomPort16Comments = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort16Comments"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Comments")
        ctrl.WrapperCssClass = "riSingle RadInput RadInput_Default MarginRight30"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135536, 180, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control850() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(" ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135716, 1, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLinkButtonAddAnotherPort16() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonAddAnotherPort16 = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Visible = False
        ctrl.ID = "LinkButtonAddAnotherPort16"
        ctrl.Text = "[ Add Another Port ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135717, 158, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control851() As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl
        ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135875, 26, True})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control847() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl As Global.System.Web.UI.Control

        __ctrl = Me.__BuildControl__control848
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlNumericTextBoxCustomPort16
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control849
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlTextBoxCustomPort16Comments
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control850
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLinkButtonAddAnotherPort16
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control851
        __parser.AddParsedSubObject(__ctrl)

        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 135233, 673, False})
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control843(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __control2 As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __control2 = Me.__BuildControl__control844
        __ctrl.Add(__control2)


        __control2 = Me.__BuildControl__control847
        __ctrl.Add(__control2)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRCustomPort16() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRCustomPort16 = ctrl
        ctrl.ID = "TRCustomPort16"
        ctrl.Visible = False
        Me.__BuildControl__control843(ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 134906, 1027, False})
        Return ctrl
    End Function

End Class
End Namespace
