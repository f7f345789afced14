Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    '''<summary>
    '''__BuildControl__control319 builds the sibling control '__control319'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control319() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18723, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxWorkshopSubAdminAccess builds the control 'CheckBoxWorkshopSubAdminAccess'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxWorkshopSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxWorkshopSubAdminAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxWorkshopSubAdminAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18737, 110, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control320 builds the sibling control '__control320'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control320() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18847, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control318 builds the sibling control '__control318'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control318() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control319

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlCheckBoxWorkshopSubAdminAccess

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control320

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18676, 186, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control322 builds the sibling control '__control322'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control322() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18919, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxWorkshopResellerAccess builds the control 'CheckBoxWorkshopResellerAccess'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxWorkshopResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxWorkshopResellerAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxWorkshopResellerAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18933, 110, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control323 builds the sibling control '__control323'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control323() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19043, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control321 builds the sibling control '__control321'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control321() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control322

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlCheckBoxWorkshopResellerAccess

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control323

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18872, 186, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control325 builds the sibling control '__control325'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control325() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19129, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxWorkshopResellerOverride builds the control 'CheckBoxWorkshopResellerOverride'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxWorkshopResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxWorkshopResellerOverride = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxWorkshopResellerOverride"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19143, 112, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control326 builds the sibling control '__control326'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control326() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19255, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control324 builds the sibling control '__control324'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control324() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control325

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlCheckBoxWorkshopResellerOverride

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control326

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19068, 202, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control328 builds the sibling control '__control328'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control328() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19327, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxWorkshopUserAccess builds the control 'CheckBoxWorkshopUserAccess'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxWorkshopUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxWorkshopUserAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxWorkshopUserAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19341, 88, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control329 builds the sibling control '__control329'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control329() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19429, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control327 builds the sibling control '__control327'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control327() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control328

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlCheckBoxWorkshopUserAccess

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control329

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19280, 164, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control314 adds the cells of the row '__control313'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control314(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control315

        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control318

        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control321

        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control324

        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control327

        __ctrl.Add(__ctrl5)

    End Sub

    '''<summary>
    '''__BuildControl__control313 builds the sibling control '__control313'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control313() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "Workshop")

        Me.__BuildControl__control314(__ctrl.Cells)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18485, 970, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control333 builds the sibling control '__control333'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control333() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19531, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control334 builds the sibling control '__control334'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control334() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("Punkbuster " & vbCrLf & "            Update")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19620, 31, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlLabelPunkbusterUpdate builds the control 'LabelPunkbusterUpdate'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPunkbusterUpdate() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label

        Me.LabelPunkbusterUpdate = __ctrl

        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelPunkbusterUpdate"

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control334

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19545, 125, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control332 builds the sibling control '__control332'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control332() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control333

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlLabelPunkbusterUpdate

        __parser.AddParsedSubObject(__ctrl2)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19508, 167, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control336 builds the sibling control '__control336'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control336() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19732, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxPunkbusterUpdateSubAdminAccess builds the control 'CheckBoxPunkbusterUpdateSubAdminAccess'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxPunkbusterUpdateSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxPunkbusterUpdateSubAdminAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxPunkbusterUpdateSubAdminAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19746, 118, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control337 builds the sibling control '__control337'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control337() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19864, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control335 builds the sibling control '__control335'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control335() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control336

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlCheckBoxPunkbusterUpdateSubAdminAccess

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control337

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19685, 194, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control339 builds the sibling control '__control339'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control339() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19936, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxPunkbusterUpdateResellerAccess builds the control 'CheckBoxPunkbusterUpdateResellerAccess'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxPunkbusterUpdateResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxPunkbusterUpdateResellerAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxPunkbusterUpdateResellerAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19950, 118, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control340 builds the sibling control '__control340'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control340() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20068, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control338 builds the sibling control '__control338'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control338() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control339

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlCheckBoxPunkbusterUpdateResellerAccess

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control340

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19889, 194, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control342 builds the sibling control '__control342'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control342() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20154, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxPunkbusterUpdateResellerOverride builds the control 'CheckBoxPunkbusterUpdateResellerOverride'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxPunkbusterUpdateResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxPunkbusterUpdateResellerOverride = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxPunkbusterUpdateResellerOverride"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20168, 120, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control343 builds the sibling control '__control343'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control343() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20288, 10, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control341 builds the sibling control '__control341'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control341() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = Me.__BuildControl__control342

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl3 As Global.System.Web.UI.LiteralControl

        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(__ctrl1)

        __ctrl2 = Me.__BuildControlCheckBoxPunkbusterUpdateResellerOverride

        __parser.AddParsedSubObject(__ctrl2)

        __ctrl3 = Me.__BuildControl__control343

        __parser.AddParsedSubObject(__ctrl3)

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20093, 210, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control345 builds the sibling control '__control345'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control345() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20360, 14, True})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlCheckBoxPunkbusterUpdateUserAccess builds the control 'CheckBoxPunkbusterUpdateUserAccess'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxPunkbusterUpdateUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox

        Me.CheckBoxPunkbusterUpdateUserAccess = __ctrl

        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxPunkbusterUpdateUserAccess"

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20374, 96, False})

        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control346 builds the sibling control '__control346'.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control346() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")

        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 20470, 10, True})

        Return __ctrl

    End Function

End Class
End Namespace
