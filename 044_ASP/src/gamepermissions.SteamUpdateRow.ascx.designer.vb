Option Strict On
Option Explicit On

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control287() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control288)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxMapPacksResellerAccess)
        __parser.AddParsedSubObject(Me.__BuildControl__control289)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16976, 168, False})
        __BuildControl__control287 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control291() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17215, 14, True})
        __BuildControl__control291 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxMapPacksResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxMapPacksResellerOverride = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxMapPacksResellerOverride"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17229, 112, False})
        __BuildControlCheckBoxMapPacksResellerOverride = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control292() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17341, 10, True})
        __BuildControl__control292 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control290() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control291)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxMapPacksResellerOverride)
        __parser.AddParsedSubObject(Me.__BuildControl__control292)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17154, 202, False})
        __BuildControl__control290 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control294() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17413, 14, True})
        __BuildControl__control294 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxMapPacksUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxMapPacksUserAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxMapPacksUserAccess"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17427, 88, False})
        __BuildControlCheckBoxMapPacksUserAccess = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control295() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17515, 10, True})
        __BuildControl__control295 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control293() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control294)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxMapPacksUserAccess)
        __parser.AddParsedSubObject(Me.__BuildControl__control295)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17366, 164, False})
        __BuildControl__control293 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control280(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control281
        __ctrl.Add(__ctrl1)
        
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control284
        __ctrl.Add(__ctrl2)
        
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control287
        __ctrl.Add(__ctrl3)
        
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control290
        __ctrl.Add(__ctrl4)
        
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control293
        __ctrl.Add(__ctrl5)
        
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control279() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "MapPacks")
        Me.__BuildControl__control280(__ctrl.Cells)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16603, 938, False})
        __BuildControl__control279 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control299() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17612, 14, True})
        __BuildControl__control299 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control300() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("Steam Update")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17696, 12, True})
        __BuildControl__control300 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelSteamUpdate() As Global.SolneZa.SDK.Web.UI.Label
        
        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        
        __ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelSteamUpdate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelSteamUpdate"
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control300)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17626, 101, False})
        __BuildControlLabelSteamUpdate = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control298() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control299)
        __parser.AddParsedSubObject(Me.__BuildControlLabelSteamUpdate)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17589, 143, False})
        __BuildControl__control298 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control302() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17789, 14, True})
        __BuildControl__control302 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxSteamUpdateSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxSteamUpdateSubAdminAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSteamUpdateSubAdminAccess"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17803, 95, False})
        __BuildControlCheckBoxSteamUpdateSubAdminAccess = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control303() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17898, 10, True})
        __BuildControl__control303 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control301() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control302)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSteamUpdateSubAdminAccess)
        __parser.AddParsedSubObject(Me.__BuildControl__control303)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17742, 171, False})
        __BuildControl__control301 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control305() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17970, 14, True})
        __BuildControl__control305 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxSteamUpdateResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxSteamUpdateResellerAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSteamUpdateResellerAccess"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17984, 95, False})
        __BuildControlCheckBoxSteamUpdateResellerAccess = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control306() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18079, 10, True})
        __BuildControl__control306 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control304() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control305)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSteamUpdateResellerAccess)
        __parser.AddParsedSubObject(Me.__BuildControl__control306)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17923, 171, False})
        __BuildControl__control304 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control308() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18165, 14, True})
        __BuildControl__control308 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxSteamUpdateResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxSteamUpdateResellerOverride = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSteamUpdateResellerOverride"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18179, 97, False})
        __BuildControlCheckBoxSteamUpdateResellerOverride = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control309() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18276, 10, True})
        __BuildControl__control309 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control307() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control308)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSteamUpdateResellerOverride)
        __parser.AddParsedSubObject(Me.__BuildControl__control309)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18104, 187, False})
        __BuildControl__control307 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control311() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18348, 14, True})
        __BuildControl__control311 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxSteamUpdateUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        
        Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox
        
        __ctrl = New SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxSteamUpdateUserAccess = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxSteamUpdateUserAccess"
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18362, 91, False})
        __BuildControlCheckBoxSteamUpdateUserAccess = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control312() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "        ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18453, 10, True})
        __BuildControl__control312 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control310() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control311)
        __parser.AddParsedSubObject(Me.__BuildControlCheckBoxSteamUpdateUserAccess)
        __parser.AddParsedSubObject(Me.__BuildControl__control312)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18301, 167, False})
        __BuildControl__control310 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control297(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control298
        __ctrl.Add(__ctrl1)
        
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control301
        __ctrl.Add(__ctrl2)
        
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control304
        __ctrl.Add(__ctrl3)
        
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control307
        __ctrl.Add(__ctrl4)
        
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control310
        __ctrl.Add(__ctrl5)
        
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control296() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "SteamUpdate")
        Me.__BuildControl__control297(__ctrl.Cells)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17547, 932, False})
        __BuildControl__control296 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control316() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("" & ChrW(13) & ChrW(10) & "            ")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18547, 14, True})
        __BuildControl__control316 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control317() As Global.System.Web.UI.LiteralControl
        
        Dim __ctrl As System.Web.UI.LiteralControl
        
        __ctrl = New System.Web.UI.LiteralControl("Steam Workshop")
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18628, 14, True})
        __BuildControl__control317 = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelWorkshop() As Global.SolneZa.SDK.Web.UI.Label
        
        Dim __ctrl As SolneZa.SDK.Web.UI.Label
        
        __ctrl = New SolneZa.SDK.Web.UI.Label
        Me.LabelWorkshop = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelWorkshop"
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control317)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18561, 100, False})
        __BuildControlLabelWorkshop = __ctrl
        
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control315() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control316)
        __parser.AddParsedSubObject(Me.__BuildControlLabelWorkshop)
        
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18524, 142, False})
        __BuildControl__control315 = __ctrl
        
    End Function
    
End Class
End Namespace
