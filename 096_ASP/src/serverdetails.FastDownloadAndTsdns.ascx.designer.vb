Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_serverdetails_ascx
    Inherits Global.Web.GameHosting.ServerDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = __BuildControl__control49()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelFastDownloadSavePath()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control50()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 6895, 223, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7151, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFastDownloadSavePath() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxFastDownloadSavePath = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxFastDownloadSavePath"
        textBox.Text = "C:\TCAFiles\FastDownloads"
        textBox.ToolTip = "The path where the fast download files will be saved. The files should be accessible from a website."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 7165, 267, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7432, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As LiteralControl = __BuildControl__control52()
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        textBox = __BuildControlTextBoxFastDownloadSavePath()
        parser.AddParsedSubObject(textBox)
        literalAfter = __BuildControl__control53()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7128, 319, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control48()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control51()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRFastDownloadSavePath() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRFastDownloadSavePath = row
        row.ID = "TRFastDownloadSavePath"
        __BuildControl__control47(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 6838, 620, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7458, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7549, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFastDownloadFolderTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelFastDownloadFolderTemplate = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFastDownloadFolderTemplate"
        label.EnableViewState = False
        label.Text = "Fast Downloads Folder Template:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7563, 184, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7747, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = __BuildControl__control57()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelFastDownloadFolderTemplate()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control58()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7527, 235, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7795, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFastDownloadFolderTemplate() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxFastDownloadFolderTemplate = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxFastDownloadFolderTemplate"
        textBox.MaxLength = 255
        textBox.ToolTip = "The template used to determine the folder where the fast download files will be saved."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 7809, 225, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8034, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As LiteralControl = __BuildControl__control60()
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        textBox = __BuildControlTextBoxFastDownloadFolderTemplate()
        parser.AddParsedSubObject(textBox)
        literalAfter = __BuildControl__control61()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7772, 277, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control55(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control56()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control59()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRFastDownloadFolderTemplate() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRFastDownloadFolderTemplate = row
        row.ID = "TRFastDownloadFolderTemplate"
        __BuildControl__control55(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 7464, 596, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control62() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8060, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8140, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelFastDownloadUrl() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelFastDownloadUrl = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelFastDownloadUrl"
        label.EnableViewState = False
        label.Text = "Fast Downloads URL:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 8154, 161, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8315, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = __BuildControl__control65()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelFastDownloadUrl()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control66()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 8118, 212, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8363, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxFastDownloadUrl() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxFastDownloadUrl = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxFastDownloadUrl"
        textBox.ToolTip = "The base URL pointing to the fast download save path. <span style='font-weight:bold;color:red'><p>For security reasons it is recommended that the website does not have any server side scripting enabled (ASP, ASP.NET, PHP, etc)</p></span>"
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 8377, 349, False})
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8726, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As LiteralControl = __BuildControl__control68()
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        textBox = __BuildControlTextBoxFastDownloadUrl()
        parser.AddParsedSubObject(textBox)
        literalAfter = __BuildControl__control69()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 8340, 401, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control63(ByVal __ctrl As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = __BuildControl__control64()
        __ctrl.Add(nameCell)
        Dim valueCell As HtmlTableCell = __BuildControl__control67()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRFastDownloadUrl() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRFastDownloadUrl = row
        row.ID = "TRFastDownloadUrl"
        __BuildControl__control63(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 8066, 686, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8752, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8824, 104, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableTSDNS() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableTSDNS = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxEnableTSDNS"
        checkBox.ToolTip = "Enable TSDNS on this server."
        CType(checkBox, IAttributeAccessor).SetAttribute("onclick", "TSDNSSwitch();")
        checkBox.Text = "Enable TSDNS"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 8928, 182, False})
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9110, 32, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9209, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelTSDNSExe() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelTSDNSExe = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelTSDNSExe"
        label.EnableViewState = False
        label.Text = "Path to tsdnsserver Executable:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 9223, 166, False})
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9389, 10, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = __BuildControl__control75()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelTSDNSExe()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control76()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 9187, 217, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 9437, 14, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxTSDNSExe() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxTSDNSExe = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxTSDNSExe"
        textBox.Text = ""
        textBox.ToolTip = "The full path to the tsdnsserver executable."
        Me.__PageInspector_SetTraceData(New Object() {textBox, Nothing, 9451, 174, False})
        Return textBox
    End Function
End Class
End Namespace
