Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    '''<summary>
    '''__BuildControl__control130 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control130() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control131())

        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelServiceCustomPort6()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control132())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25594, 233, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control134 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control134() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25880, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control135 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control135(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)

        __ctrl.AllowRounding = True

    End Sub

    '''<summary>
    '''__BuildControlNumericTextBoxServiceCustomPort6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort6() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxServiceCustomPort6 = __ctrl

        __ctrl.SkinID = "NumericTextBoxUInt"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "NumericTextBoxServiceCustomPort6"

        __ctrl.EmptyMessage = "0"

        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__BuildControl__control135(__ctrl.NumberFormat)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25914, 334, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control136 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control136() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26248, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLinkButtonCheckCustomPort6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLinkButtonCheckCustomPort6() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonCheckCustomPort6 = __ctrl

        __ctrl.SkinID = "LinkButton"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LinkButtonCheckCustomPort6"

        __ctrl.Text = "[ Check ]"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26282, 131, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control137 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control137() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26413, 30, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control133 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control133() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control134())

        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxServiceCustomPort6()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control136())

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonCheckCustomPort6()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(Me.__BuildControl__control137())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25857, 591, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control129 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control129(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control130()

        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control133()

        __ctrl.Add(__ctrl2)

    End Sub

    '''<summary>
    '''__BuildControlTRServiceCustomPort6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRServiceCustomPort6() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRServiceCustomPort6 = __ctrl

        __ctrl.ID = "TRServiceCustomPort6"

        __ctrl.Visible = False

        Me.__BuildControl__control129(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25503, 976, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control138 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control138() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26479, 26, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control141 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control141() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26618, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLabelServiceCustomPort7 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelServiceCustomPort7() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelServiceCustomPort7 = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LabelServiceCustomPort7"

        __ctrl.EnableViewState = False

        __ctrl.Text = "Custom Port 7:"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26652, 142, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control142 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control142() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26794, 30, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control140 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control140() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control141())

        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelServiceCustomPort7()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control142())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26596, 233, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control144 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control144() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26882, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control145 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control145(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)

        __ctrl.AllowRounding = True

    End Sub

    '''<summary>
    '''__BuildControlNumericTextBoxServiceCustomPort7 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort7() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxServiceCustomPort7 = __ctrl

        __ctrl.SkinID = "NumericTextBoxUInt"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "NumericTextBoxServiceCustomPort7"

        __ctrl.EmptyMessage = "0"

        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__BuildControl__control145(__ctrl.NumberFormat)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26916, 334, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control146 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control146() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27250, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLinkButtonCheckCustomPort7 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLinkButtonCheckCustomPort7() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonCheckCustomPort7 = __ctrl

        __ctrl.SkinID = "LinkButton"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LinkButtonCheckCustomPort7"

        __ctrl.Text = "[ Check ]"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27284, 131, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control147 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control147() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27415, 30, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control143 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control143() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control144())

        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxServiceCustomPort7()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control146())

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonCheckCustomPort7()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(Me.__BuildControl__control147())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26859, 591, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control139 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control139(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control140()

        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control143()

        __ctrl.Add(__ctrl2)

    End Sub

    '''<summary>
    '''__BuildControlTRServiceCustomPort7 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRServiceCustomPort7() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRServiceCustomPort7 = __ctrl

        __ctrl.ID = "TRServiceCustomPort7"

        __ctrl.Visible = False

        Me.__BuildControl__control139(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26505, 976, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control148 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control148() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27481, 26, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control151 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control151() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27620, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLabelServiceCustomPort8 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelServiceCustomPort8() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelServiceCustomPort8 = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LabelServiceCustomPort8"

        __ctrl.EnableViewState = False

        __ctrl.Text = "Custom Port 8:"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27654, 142, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control152 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control152() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27796, 30, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control150 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control150() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control151())

        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelServiceCustomPort8()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control152())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27598, 233, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control154 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control154() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27884, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control155 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control155(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)

        __ctrl.AllowRounding = True

    End Sub

    '''<summary>
    '''__BuildControlNumericTextBoxServiceCustomPort8 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxServiceCustomPort8() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxServiceCustomPort8 = __ctrl

        __ctrl.SkinID = "NumericTextBoxUInt"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "NumericTextBoxServiceCustomPort8"

        __ctrl.EmptyMessage = "0"

        __ctrl.ToolTip = "Use the custom ports for any additional ports you might need."

        Me.__BuildControl__control155(__ctrl.NumberFormat)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27918, 334, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control156 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control156() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28252, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLinkButtonCheckCustomPort8 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLinkButtonCheckCustomPort8() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton

        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonCheckCustomPort8 = __ctrl

        __ctrl.SkinID = "LinkButton"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LinkButtonCheckCustomPort8"

        __ctrl.Text = "[ Check ]"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28286, 131, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control157 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control157() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28417, 30, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control153 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control153() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __parser As Global.System.Web.UI.IParserAccessor

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        __parser = CType(__ctrl, Global.System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control154())

        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxServiceCustomPort8()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.__BuildControl__control156())

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControlLinkButtonCheckCustomPort8()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(Me.__BuildControl__control157())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27861, 591, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control149 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control149(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control150()

        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control153()

        __ctrl.Add(__ctrl2)

    End Sub

    '''<summary>
    '''__BuildControlTRServiceCustomPort8 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRServiceCustomPort8() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRServiceCustomPort8 = __ctrl

        __ctrl.ID = "TRServiceCustomPort8"

        __ctrl.Visible = False

        Me.__BuildControl__control149(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27507, 976, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control158 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control158() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28483, 26, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control161 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control161() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28622, 34, True})

        Return __ctrl

    End Function

End Class
End Namespace
