Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    '''<summary>
    '''__BuildControl__control429 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control429() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control430

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxScheduledRestartUserAccess

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control431

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25415, 172, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control416 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control416(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control417

        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control420

        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control423

        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control426

        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control429

        __ctrl.Add(__ctrl5)

    End Sub

    '''<summary>
    '''__BuildControl__control415 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control415() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "ScheduledRestart")

        Me.__BuildControl__control416(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24576, 1022, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control435 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control435() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25673, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control436 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control436() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("Scheduled Script")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25761, 16, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLabelScheduledScript control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelScheduledScript() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelScheduledScript = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LabelScheduledScript"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control436

        __parser.AddParsedSubObject(__ctrl1)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25687, 109, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control434 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control434() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control435

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = Me.__BuildControlLabelScheduledScript

        __parser.AddParsedSubObject(__ctrl2)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25650, 151, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control438 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control438() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25858, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxScheduledScriptSubAdminAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxScheduledScriptSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxScheduledScriptSubAdminAccess = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxScheduledScriptSubAdminAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25872, 117, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control439 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control439() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25989, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control437 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control437() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control438

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxScheduledScriptSubAdminAccess

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control439

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25811, 193, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control441 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control441() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26061, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxScheduledScriptResellerAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxScheduledScriptResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxScheduledScriptResellerAccess = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxScheduledScriptResellerAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26075, 117, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control442 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control442() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26192, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control440 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control440() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control441

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxScheduledScriptResellerAccess

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control442

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26014, 193, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control444 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control444() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26278, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxScheduledScriptResellerOverrides control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxScheduledScriptResellerOverrides() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxScheduledScriptResellerOverrides = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxScheduledScriptResellerOverrides"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26292, 120, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control445 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control445() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26412, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control443 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control443() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control444

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxScheduledScriptResellerOverrides

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control445

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26217, 210, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control447 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control447() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26484, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxScheduledScriptUserAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxScheduledScriptUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxScheduledScriptUserAccess = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxScheduledScriptUserAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26498, 95, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control448 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control448() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26593, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control446 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control446() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control447

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxScheduledScriptUserAccess

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control448

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26437, 171, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control433 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control433(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control434

        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control437

        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control440

        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control443

        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control446

        __ctrl.Add(__ctrl5)

    End Sub

    '''<summary>
    '''__BuildControl__control432 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control432() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "ScheduledScript")

        Me.__BuildControl__control433(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25604, 1015, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control452 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control452() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26689, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control453 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control453() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("Fast Downloads Sync")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26778, 19, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLabelFastDownloadSync control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelFastDownloadSync() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelFastDownloadSync = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LabelFastDownloadSync"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control453

        __parser.AddParsedSubObject(__ctrl1)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26703, 113, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control451 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control451() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control452

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = Me.__BuildControlLabelFastDownloadSync

        __parser.AddParsedSubObject(__ctrl2)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26666, 155, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control455 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control455() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26878, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxFastDownloadSyncSubAdminAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFastDownloadSyncSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFastDownloadSyncSubAdminAccess = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxFastDownloadSyncSubAdminAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26892, 118, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control456 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control456() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27010, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control454 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control454() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control455

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxFastDownloadSyncSubAdminAccess

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control456

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26831, 194, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control458 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control458() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27082, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxFastDownloadSyncResellerAccess control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxFastDownloadSyncResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxFastDownloadSyncResellerAccess = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxFastDownloadSyncResellerAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27096, 118, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control459 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control459() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27214, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control457 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control457() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")

        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control458

        __parser.AddParsedSubObject(__ctrl1)

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl2 = Me.__BuildControlCheckBoxFastDownloadSyncResellerAccess

        __parser.AddParsedSubObject(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = Me.__BuildControl__control459

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27035, 194, False})

        Return __ctrl

    End Function

End Class
End Namespace
