Option Strict On
Option Explicit On

Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_serviceinformation_ascx
    Inherits Global.Web.GameHosting.ServiceInformation

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5407, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPlayers() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPlayers = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPlayers"
        label.EnableViewState = False
        label.Text = "Players:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 5441, 125, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5566, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMaxPlayers() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelMaxPlayers = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMaxPlayers"
        label.EnableViewState = False
        label.Text = "Max Players:"
        label.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 5600, 148, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5748, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control22()
        Dim label1 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim label2 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal1)
        label1 = Me.__BuildControlLabelPlayers()
        parser.AddParsedSubObject(label1)
        literal2 = Me.__BuildControl__control23()
        parser.AddParsedSubObject(literal2)
        label2 = Me.__BuildControlLabelMaxPlayers()
        parser.AddParsedSubObject(label2)
        literal3 = Me.__BuildControl__control24()
        parser.AddParsedSubObject(literal3)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5385, 398, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5836, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPlayersDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPlayersDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPlayersDisplay"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 5870, 92, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 5962, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelPublicPrivate() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPublicPrivate = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPublicPrivate"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 5996, 91, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6087, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control26()
        Dim label1 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim label2 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal3 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal1)
        label1 = Me.__BuildControlLabelPlayersDisplay()
        parser.AddParsedSubObject(label1)
        literal2 = Me.__BuildControl__control27()
        parser.AddParsedSubObject(literal2)
        label2 = Me.__BuildControlLabelPublicPrivate()
        parser.AddParsedSubObject(label2)
        literal3 = Me.__BuildControl__control28()
        parser.AddParsedSubObject(literal3)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 5813, 309, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control20(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control21()
        __ctrl.Add(cell1)
        Dim cell2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control25()
        __ctrl.Add(cell2)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRPlayers() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRPlayers = row
        row.ID = "TRPlayers"
        Me.__BuildControl__control20(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 5321, 832, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6153, 116, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelConnectionInfo() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelConnectionInfo = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelConnectionInfo"
        label.EnableViewState = False
        label.Text = "Connection Info:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 6269, 177, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6446, 122, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelConnectionInfoDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelConnectionInfoDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelConnectionInfoDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 6568, 123, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6691, 92, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 6871, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelQueryInfo() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelQueryInfo = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelQueryInfo"
        label.EnableViewState = False
        label.Text = "Query Info:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 6905, 167, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7072, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control34()
        Dim label1 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal1)
        label1 = Me.__BuildControlLabelQueryInfo()
        parser.AddParsedSubObject(label1)
        literal2 = Me.__BuildControl__control35()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 6849, 258, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7160, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelQueryInfoDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelQueryInfoDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelQueryInfoDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7194, 118, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control38() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7312, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control37()
        Dim label1 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal1)
        label1 = Me.__BuildControlLabelQueryInfoDisplay()
        parser.AddParsedSubObject(label1)
        literal2 = Me.__BuildControl__control38()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7137, 210, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control32(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control33()
        __ctrl.Add(cell1)
        Dim cell2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control36()
        __ctrl.Add(cell2)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRQueryInfo() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRQueryInfo = row
        row.ID = "TRQueryInfo"
        Me.__BuildControl__control32(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 6783, 595, False})
        Return row
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7378, 26, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7491, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelRConInfo() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRConInfo = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelRConInfo"
        label.EnableViewState = False
        label.Text = "RCON Info:"
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7525, 165, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control43() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7690, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control42()
        Dim label1 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal1)
        label1 = Me.__BuildControlLabelRConInfo()
        parser.AddParsedSubObject(label1)
        literal2 = Me.__BuildControl__control43()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7469, 256, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7778, 34, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelRConInfoDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelRConInfoDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelRConInfoDisplay"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 7812, 117, False})
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 7929, 30, True})
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control45()
        Dim label1 As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal1)
        label1 = Me.__BuildControlLabelRConInfoDisplay()
        parser.AddParsedSubObject(label1)
        literal2 = Me.__BuildControl__control46()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 7755, 209, False})
        Return cell
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control40(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim cell1 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control41()
        __ctrl.Add(cell1)
        Dim cell2 As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control44()
        __ctrl.Add(cell2)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRRConInfo() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRRConInfo = row
        row.ID = "TRRConInfo"
        Me.__BuildControl__control40(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 7404, 591, False})
        Return row
    End Function

End Class
End Namespace
