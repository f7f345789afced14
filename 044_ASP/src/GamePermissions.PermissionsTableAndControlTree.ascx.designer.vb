Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
    Inherits Web.GameHosting.GamePermissions

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxBukGetUserAccess() As SolneZa.SDK.Web.UI.CheckBox
        Dim result As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxBukGetUserAccess = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxBukGetUserAccess"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = checkBox
        traceData(1) = Nothing
        traceData(2) = 37505
        traceData(3) = 86
        traceData(4) = False
        __PageInspector_SetTraceData(traceData)
        result = checkBox
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control635() As LiteralControl
        Dim result As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 37591
        traceData(3) = 10
        traceData(4) = True
        __PageInspector_SetTraceData(traceData)
        result = literal
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control633() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Centered")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:center")
        Dim leadingLiteral As LiteralControl = __BuildControl__control634()
        Dim checkBox As SolneZa.SDK.Web.UI.CheckBox
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        checkBox = __BuildControlCheckBoxBukGetUserAccess()
        parser.AddParsedSubObject(checkBox)
        trailingLiteral = __BuildControl__control635()
        parser.AddParsedSubObject(trailingLiteral)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 37444
        traceData(3) = 162
        traceData(4) = False
        __PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control620(ByVal __ctrl As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control621()
        __ctrl.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control624()
        __ctrl.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control627()
        __ctrl.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control630()
        __ctrl.Add(cell4)
        Dim cell5 As HtmlTableCell = __BuildControl__control633()
        __ctrl.Add(cell5)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control619() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As New HtmlTableRow()
        CType(row, System.Web.UI.IAttributeAccessor).SetAttribute("PermissionKey", "BukGet")
        __BuildControl__control620(row.Cells)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 36667
        traceData(3) = 950
        traceData(4) = False
        __PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As HtmlTableRowCollection)
        Dim row1 As HtmlTableRow = __BuildControl__control6()
        __ctrl.Add(row1)
        Dim row2 As HtmlTableRow = __BuildControl__control24()
        __ctrl.Add(row2)
        Dim row3 As HtmlTableRow = __BuildControl__control41()
        __ctrl.Add(row3)
        Dim row4 As HtmlTableRow = __BuildControl__control58()
        __ctrl.Add(row4)
        Dim row5 As HtmlTableRow = __BuildControl__control75()
        __ctrl.Add(row5)
        Dim row6 As HtmlTableRow = __BuildControl__control92()
        __ctrl.Add(row6)
        Dim row7 As HtmlTableRow = __BuildControl__control109()
        __ctrl.Add(row7)
        Dim row8 As HtmlTableRow = __BuildControl__control126()
        __ctrl.Add(row8)
        Dim row9 As HtmlTableRow = __BuildControl__control143()
        __ctrl.Add(row9)
        Dim row10 As HtmlTableRow = __BuildControl__control160()
        __ctrl.Add(row10)
        Dim row11 As HtmlTableRow = __BuildControl__control177()
        __ctrl.Add(row11)
        Dim row12 As HtmlTableRow = __BuildControl__control194()
        __ctrl.Add(row12)
        Dim row13 As HtmlTableRow = __BuildControl__control211()
        __ctrl.Add(row13)
        Dim row14 As HtmlTableRow = __BuildControl__control228()
        __ctrl.Add(row14)
        Dim row15 As HtmlTableRow = __BuildControl__control245()
        __ctrl.Add(row15)
        Dim row16 As HtmlTableRow = __BuildControl__control262()
        __ctrl.Add(row16)
        Dim row17 As HtmlTableRow = __BuildControl__control279()
        __ctrl.Add(row17)
        Dim row18 As HtmlTableRow = __BuildControl__control296()
        __ctrl.Add(row18)
        Dim row19 As HtmlTableRow = __BuildControl__control313()
        __ctrl.Add(row19)
        Dim row20 As HtmlTableRow = __BuildControl__control330()
        __ctrl.Add(row20)
        Dim row21 As HtmlTableRow = __BuildControl__control347()
        __ctrl.Add(row21)
        Dim row22 As HtmlTableRow = __BuildControl__control364()
        __ctrl.Add(row22)
        Dim row23 As HtmlTableRow = __BuildControl__control381()
        __ctrl.Add(row23)
        Dim row24 As HtmlTableRow = __BuildControl__control398()
        __ctrl.Add(row24)
        Dim row25 As HtmlTableRow = __BuildControl__control415()
        __ctrl.Add(row25)
        Dim row26 As HtmlTableRow = __BuildControl__control432()
        __ctrl.Add(row26)
        Dim row27 As HtmlTableRow = __BuildControl__control449()
        __ctrl.Add(row27)
        Dim row28 As HtmlTableRow = __BuildControl__control466()
        __ctrl.Add(row28)
        Dim row29 As HtmlTableRow = __BuildControl__control483()
        __ctrl.Add(row29)
        Dim row30 As HtmlTableRow = __BuildControl__control500()
        __ctrl.Add(row30)
        Dim row31 As HtmlTableRow = __BuildControl__control517()
        __ctrl.Add(row31)
        Dim row32 As HtmlTableRow = __BuildControl__control534()
        __ctrl.Add(row32)
        Dim row33 As HtmlTableRow = __BuildControl__control551()
        __ctrl.Add(row33)
        Dim row34 As HtmlTableRow = __BuildControl__control568()
        __ctrl.Add(row34)
        Dim row35 As HtmlTableRow = __BuildControl__control585()
        __ctrl.Add(row35)
        Dim row36 As HtmlTableRow = __BuildControl__control602()
        __ctrl.Add(row36)
        Dim row37 As HtmlTableRow = __BuildControl__control619()
        __ctrl.Add(row37)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlPermissionsTable() As HtmlTable
        Dim result As HtmlTable
        Dim table As New HtmlTable()
        PermissionsTable = table
        CType(table, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Table TableBorder")
        table.CellSpacing = 1
        table.CellPadding = 0
        table.Border = 0
        table.ID = "PermissionsTable"
        __BuildControl__control5(table.Rows)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = table
        traceData(1) = Nothing
        traceData(2) = 705
        traceData(3) = 36922
        traceData(4) = False
        __PageInspector_SetTraceData(traceData)
        result = table
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamepermissions_ascx)
        Dim explain As HtmlGenericControl = __BuildControlPExplain()
        Dim table As HtmlTable
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(explain)
        table = __BuildControlPermissionsTable()
        parser.AddParsedSubObject(table)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        Dim traceArgs As Object() = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Interface/GameHosting/UserControls/GamePermissions.ascx"
        traceArgs(2) = 703
        traceArgs(3) = 2
        traceArgs(4) = True
        __PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(vbCrLf)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        __PageInspector_EndRenderTracing(traceArgs)
        parameterContainer.Controls(1).RenderControl(__w)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Interface/GameHosting/UserControls/GamePermissions.ascx"
        traceArgs(2) = 37627
        traceArgs(3) = 79
        traceArgs(4) = True
        __PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(vbCrLf & vbCrLf & "<script>" & vbCrLf & "    function EnableAccess(value) {" & vbCrLf & "        var checkboxes = $(""#")
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        __PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Interface/GameHosting/UserControls/GamePermissions.ascx"
        traceArgs(2) = 37706
        traceArgs(3) = 30
        traceArgs(4) = False
        __PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(PermissionsTable.ClientID)
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        __PageInspector_EndRenderTracing(traceArgs)
        traceArgs = New Object(4) {}
        traceArgs(0) = __w
        traceArgs(1) = "/Interface/GameHosting/UserControls/GamePermissions.ascx"
        traceArgs(2) = 37736
        traceArgs(3) = 115
        traceArgs(4) = True
        __PageInspector_BeginRenderTracing(traceArgs)
        __w.Write(" :input[type='checkbox']:visible"");" & vbCrLf & "        checkboxes.attr('checked', $(value).is(':checked'));" & vbCrLf & "    }" & vbCrLf & "</script>")
        traceArgs = New Object(0) {}
        traceArgs(0) = __w
        __PageInspector_EndRenderTracing(traceArgs)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
