Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    '''<summary>
    '''__BuildControl__control292 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control292() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldValue")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control293())

        __parser.AddParsedSubObject(Me.__BuildControlVoiceServerAffinity())

        __parser.AddParsedSubObject(Me.__BuildControl__control294())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34058, 155, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control288 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control288(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        __ctrl.Add(Me.__BuildControl__control289())

        __ctrl.Add(Me.__BuildControl__control292())

    End Sub

    '''<summary>
    '''__BuildControlTRVoiceServerAffinity control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRVoiceServerAffinity() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRVoiceServerAffinity = __ctrl

        __ctrl.ID = "TRVoiceServerAffinity"

        Me.__BuildControl__control288(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 33686, 558, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control297 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control297() As Global.System.Web.UI.LiteralControl

        Dim __ctrl as Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34367, 30, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control296 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control296() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldName")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control297())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34345, 57, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control299 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control299() As Global.System.Web.UI.LiteralControl

        Dim __ctrl as Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34455, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxVoiceServerBranded control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxVoiceServerBranded() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxVoiceServerBranded = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxVoiceServerBranded"

        __ctrl.Text = "Branded"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34489, 140, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control300 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control300() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34629, 30, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control298 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control298() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldValue")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control299())

        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxVoiceServerBranded())

        __parser.AddParsedSubObject(Me.__BuildControl__control300())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34432, 232, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control295 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control295(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        __ctrl.Add(Me.__BuildControl__control296())

        __ctrl.Add(Me.__BuildControl__control298())

    End Sub

    '''<summary>
    '''__BuildControlTRVoiceServerBranded control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRVoiceServerBranded() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRVoiceServerBranded = __ctrl

        __ctrl.ID = "TRVoiceServerBranded"

        Me.__BuildControl__control295(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34270, 425, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control303 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control303() As Global.System.Web.UI.LiteralControl

        Dim __ctrl as Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34816, 30, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control302 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control302() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldName")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control303())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34794, 57, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control305 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control305() As Global.System.Web.UI.LiteralControl

        Dim __ctrl as Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34904, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxStartVoiceServerAfterCreation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxStartVoiceServerAfterCreation() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxStartVoiceServerAfterCreation = __ctrl

        __ctrl.SkinID = "CheckBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "CheckBoxStartVoiceServerAfterCreation"

        __ctrl.Text = "Start the voice server after creation"

        __ctrl.Checked = true

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34938, 196, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control306 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control306() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35134, 30, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control304 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control304() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldValue")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control305())

        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxStartVoiceServerAfterCreation())

        __parser.AddParsedSubObject(Me.__BuildControl__control306())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34881, 288, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control301 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control301(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        __ctrl.Add(Me.__BuildControl__control302())

        __ctrl.Add(Me.__BuildControl__control304())

    End Sub

    '''<summary>
    '''__BuildControlTRStartVoiceServer control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRStartVoiceServer() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRStartVoiceServer = __ctrl

        __ctrl.ID = "TRStartVoiceServer"

        Me.__BuildControl__control301(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 34721, 479, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control309 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control309() As Global.System.Web.UI.LiteralControl

        Dim __ctrl as Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35325, 34, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLabelVoiceServerBillingId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelVoiceServerBillingId() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelVoiceServerBillingId = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LabelVoiceServerBillingId"

        __ctrl.Text = "Billing Id:"

        __ctrl.EnableViewState = false

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35359, 178, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control310 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control310() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35537, 30, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control308 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control308() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldName")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control309())

        __parser.AddParsedSubObject(Me.__BuildControlLabelVoiceServerBillingId())

        __parser.AddParsedSubObject(Me.__BuildControl__control310())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35303, 269, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control312 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control312() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35625, 34, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlTextBoxVoiceServerBillingId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTextBoxVoiceServerBillingId() As Global.SolneZa.SDK.Web.UI.TextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBox

        Me.TextBoxVoiceServerBillingId = __ctrl

        __ctrl.SkinID = "TextBox"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "TextBoxVoiceServerBillingId"

        __ctrl.MaxLength = 200

        __ctrl.ToolTip = "The voice server's id in your billing software."

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35659, 217, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control313 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control313() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35876, 30, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control311 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control311() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldValue")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control312())

        __parser.AddParsedSubObject(Me.__BuildControlTextBoxVoiceServerBillingId())

        __parser.AddParsedSubObject(Me.__BuildControl__control313())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35602, 309, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control307 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control307(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        __ctrl.Add(Me.__BuildControl__control308())

        __ctrl.Add(Me.__BuildControl__control311())

    End Sub

    '''<summary>
    '''__BuildControlTRVoiceServerBillingId control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRVoiceServerBillingId() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        Me.TRVoiceServerBillingId = __ctrl

        __ctrl.ID = "TRVoiceServerBillingId"

        Me.__BuildControl__control307(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 35226, 716, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control316 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control316() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36063, 34, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlLabelCreateVoiceServerUsing control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelCreateVoiceServerUsing() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelCreateVoiceServerUsing = __ctrl

        __ctrl.SkinID = "Label"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "LabelCreateVoiceServerUsing"

        __ctrl.EnableViewState = false

        __ctrl.Text = "Create Using:"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36097, 182, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control317 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control317() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36279, 30, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control315 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control315() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldName")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control316())

        __parser.AddParsedSubObject(Me.__BuildControlLabelCreateVoiceServerUsing())

        __parser.AddParsedSubObject(Me.__BuildControl__control317())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36041, 273, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control319 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control319() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36367, 34, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlRadioButtonVoiceServerDefaultValues control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRadioButtonVoiceServerDefaultValues() As Global.SolneZa.SDK.Web.UI.RadioButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RadioButton

        __ctrl = New Global.SolneZa.SDK.Web.UI.RadioButton

        Me.RadioButtonVoiceServerDefaultValues = __ctrl

        __ctrl.SkinID = "RadioButton"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "RadioButtonVoiceServerDefaultValues"

        __ctrl.AutoPostBack = true

        __ctrl.Checked = true

        __ctrl.GroupName = "CreateVoiceServerUsing"

        __ctrl.Text = "Default values"

        __ctrl.Enabled = false

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36401, 285, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControlRadioButtonVoiceServerConfigEditor control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRadioButtonVoiceServerConfigEditor() As Global.SolneZa.SDK.Web.UI.RadioButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RadioButton

        __ctrl = New Global.SolneZa.SDK.Web.UI.RadioButton

        Me.RadioButtonVoiceServerConfigEditor = __ctrl

        __ctrl.SkinID = "RadioButton"

        __ctrl.ApplyStyleSheetSkin(Me.Page)

        __ctrl.ID = "RadioButtonVoiceServerConfigEditor"

        __ctrl.AutoPostBack = true

        __ctrl.GroupName = "CreateVoiceServerUsing"

        __ctrl.Text = "Configuration editor"

        __ctrl.Enabled = false

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36686, 283, False})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control320 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control320() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl

        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36969, 30, True})

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control318 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control318() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        __ctrl.Attributes.Add("class", "FieldValue")

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(Me.__BuildControl__control319())

        __parser.AddParsedSubObject(Me.__BuildControlRadioButtonVoiceServerDefaultValues())

        __parser.AddParsedSubObject(Me.__BuildControlRadioButtonVoiceServerConfigEditor())

        __parser.AddParsedSubObject(Me.__BuildControl__control320())

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 36344, 660, False})

        Return __ctrl
    End Function

End Class
End Namespace
