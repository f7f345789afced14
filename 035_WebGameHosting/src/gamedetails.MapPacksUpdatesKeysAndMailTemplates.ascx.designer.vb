Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1521() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 249997
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1519() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1520()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelMapPacksTemplate()
        parser.AddParsedSubObject(label)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1521()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 249805
        traceData(3) = 227
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1523() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250085
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListMapPacksTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListMapPacksTemplate = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListMapPacksTemplate"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = dropDown
        traceData(1) = Nothing
        traceData(2) = 250119
        traceData(3) = 156
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1524() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250275
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1522() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1523()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList = __BuildControlDropDownListMapPacksTemplate()
        parser.AddParsedSubObject(dropDown)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1524()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 250062
        traceData(3) = 248
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1518(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1519()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1522()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRMapPacksTemplate() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRMapPacksTemplate = row
        row.ID = "TRMapPacksTemplate"
        __BuildControl__control1518(row.Cells)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 249732
        traceData(3) = 609
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1525() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250341
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1528() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250461
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelUpdatesTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelUpdatesTemplate = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelUpdatesTemplate"
        label.EnableViewState = False
        label.Text = "Updates:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 250495
        traceData(3) = 133
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1529() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250628
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1527() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1528()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelUpdatesTemplate()
        parser.AddParsedSubObject(label)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1529()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 250439
        traceData(3) = 224
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1531() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250716
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListUpdatesTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListUpdatesTemplate = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListUpdatesTemplate"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = dropDown
        traceData(1) = Nothing
        traceData(2) = 250750
        traceData(3) = 155
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1532() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250905
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1530() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1531()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList = __BuildControlDropDownListUpdatesTemplate()
        parser.AddParsedSubObject(dropDown)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1532()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 250693
        traceData(3) = 247
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1526(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1527()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1530()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRUpdatesTemplate() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRUpdatesTemplate = row
        row.ID = "TRUpdatesTemplate"
        __BuildControl__control1526(row.Cells)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 250367
        traceData(3) = 604
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1533() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 250971
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1536() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251088
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelKeysTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelKeysTemplate = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelKeysTemplate"
        label.EnableViewState = False
        label.Text = "Keys:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 251122
        traceData(3) = 127
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1537() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251249
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1535() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1536()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelKeysTemplate()
        parser.AddParsedSubObject(label)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1537()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 251066
        traceData(3) = 218
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1539() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251337
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListKeysTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListKeysTemplate = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListKeysTemplate"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = dropDown
        traceData(1) = Nothing
        traceData(2) = 251371
        traceData(3) = 152
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1540() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251523
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1538() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1539()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList = __BuildControlDropDownListKeysTemplate()
        parser.AddParsedSubObject(dropDown)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1540()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 251314
        traceData(3) = 244
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1534(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1535()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1538()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRKeysTemplate() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRKeysTemplate = row
        row.ID = "TRKeysTemplate"
        __BuildControl__control1534(row.Cells)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 250997
        traceData(3) = 592
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1541() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251589
        traceData(3) = 26
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1544() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251706
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelMailTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelMailTemplate = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMailTemplate"
        label.EnableViewState = False
        label.Text = "Mail Templates:"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 251740
        traceData(3) = 137
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1545() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251877
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1543() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1544()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim label As Global.SolneZa.SDK.Web.UI.Label = __BuildControlLabelMailTemplate()
        parser.AddParsedSubObject(label)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1545()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 251684
        traceData(3) = 228
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1547() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 251965
        traceData(3) = 34
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListMailTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListMailTemplate = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListMailTemplate"
        dropDown.AutoPostBack = True
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = dropDown
        traceData(1) = Nothing
        traceData(2) = 251999
        traceData(3) = 172
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1548() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 252171
        traceData(3) = 30
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1546() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leading As System.Web.UI.LiteralControl = __BuildControl__control1547()
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leading)
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList = __BuildControlDropDownListMailTemplate()
        parser.AddParsedSubObject(dropDown)
        Dim trailing As System.Web.UI.LiteralControl = __BuildControl__control1548()
        parser.AddParsedSubObject(trailing)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 251942
        traceData(3) = 264
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control1542(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1543()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1546()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRMailTemplate() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRMailTemplate = row
        row.ID = "TRMailTemplate"
        __BuildControl__control1542(row.Cells)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 251615
        traceData(3) = 622
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return row
    End Function
End Class
End Namespace
