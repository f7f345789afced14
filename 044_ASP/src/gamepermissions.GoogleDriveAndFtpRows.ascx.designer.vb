Option Strict On
Option Explicit On

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Global.Web.GameHosting.GamePermissions

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control118() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7412, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxGoogleDriveResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxGoogleDriveResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxGoogleDriveResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 7426, 95, False})
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control119() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7521, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control117() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control118()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxGoogleDriveResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control119()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7365, 171, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control121() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7607, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxGoogleDriveResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxGoogleDriveResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxGoogleDriveResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 7621, 97, False})
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control122() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7718, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control120() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control121()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxGoogleDriveResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control122()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7546, 187, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control124() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7790, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxGoogleDriveUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxGoogleDriveUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxGoogleDriveUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 7804, 91, False})
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control125() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7895, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control123() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control124()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxGoogleDriveUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control125()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7743, 167, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control110(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control111()
        __ctrl.Add(cell1)
        Dim cell2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control114()
        __ctrl.Add(cell2)
        Dim cell3 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control117()
        __ctrl.Add(cell3)
        Dim cell4 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control120()
        __ctrl.Add(cell4)
        Dim cell5 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control123()
        __ctrl.Add(cell5)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control109() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        CType(row, Global.System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "GoogleDrive")
        __BuildControl__control110(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 6957, 964, False})
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control129() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7984, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control130() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("FTP")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8066, 3, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFtpAccess() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelFtpAccess = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFtpAccess"
        Dim text As Global.System.Web.UI.LiteralControl = __BuildControl__control130()
        Dim parser As Global.System.Web.UI.IParserAccessor = label
        parser.AddParsedSubObject(text)
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7998, 90, False})
        result = label
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control128() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control129()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        label = __BuildControlLabelFtpAccess()
        parser.AddParsedSubObject(label)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7961, 132, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control132() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8150, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxFtpSubAdminAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxFtpSubAdminAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxFtpSubAdminAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 8164, 87, False})
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control133() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8251, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control132()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxFtpSubAdminAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control133()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 8103, 163, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control135() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8323, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxFtpResellerAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxFtpResellerAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxFtpResellerAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 8337, 87, False})
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control136() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8424, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control134() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control135()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxFtpResellerAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control136()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 8276, 163, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control138() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8510, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxFtpResellerOverride() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxFtpResellerOverride = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxFtpResellerOverride"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 8524, 89, False})
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control139() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8613, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control137() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center;display:none;")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control138()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxFtpResellerOverride()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control139()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 8449, 179, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8685, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxFtpUserAccess() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim result As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxFtpUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxFtpUserAccess"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 8699, 83, False})
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8782, 10, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control140() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leading As Global.System.Web.UI.LiteralControl = __BuildControl__control141()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim trailing As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        checkBox = __BuildControlCheckBoxFtpUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailing = __BuildControl__control142()
        parser.AddParsedSubObject(trailing)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 8638, 159, False})
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control127(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control128()
        __ctrl.Add(cell1)
        Dim cell2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control131()
        __ctrl.Add(cell2)
        Dim cell3 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control134()
        __ctrl.Add(cell3)
        Dim cell4 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control137()
        __ctrl.Add(cell4)
        Dim cell5 As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control140()
        __ctrl.Add(cell5)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control126() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        CType(row, Global.System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "Ftp")
        __BuildControl__control127(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 7927, 881, False})
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control146() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8877, 14, True})
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("Log " & vbCrLf & "            Viewer")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8959, 24, True})
        result = literal
        Return result
    End Function
End Class
End Namespace
