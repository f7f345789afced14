Option Strict On
Option Explicit On

Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlPanelFastDownload() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
        __ctrl = New Global.SolneZa.SDK.Web.UI.Panel
        Me.PanelFastDownload = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelFastDownload"
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control1382)
        Dim __tmp_ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __tmp_ctrl = Me.__BuildControlCheckBoxEnableFastDownload
        __parser.AddParsedSubObject(__tmp_ctrl)
        __parser.AddParsedSubObject(Me.__BuildControl__control1383)
        Dim __tmp_ctrl1 As Global.SolneZa.SDK.Web.UI.CheckBox
        __tmp_ctrl1 = Me.__BuildControlCheckBoxFastDownloadRequiresHttps
        __parser.AddParsedSubObject(__tmp_ctrl1)
        __parser.AddParsedSubObject(Me.__BuildControl__control1384)
        Dim __tmp_ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl2 = Me.__BuildControlLabelFastDownloadRoot
        __parser.AddParsedSubObject(__tmp_ctrl2)
        __parser.AddParsedSubObject(Me.__BuildControl__control1385)
        Dim __tmp_ctrl3 As Global.SolneZa.SDK.Web.UI.TextBox
        __tmp_ctrl3 = Me.__BuildControlTextBoxFastDownloadRoot
        __parser.AddParsedSubObject(__tmp_ctrl3)
        __parser.AddParsedSubObject(Me.__BuildControl__control1386)
        Dim __tmp_ctrl4 As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl4 = Me.__BuildControlLabelFastDownloadUrl
        __parser.AddParsedSubObject(__tmp_ctrl4)
        __parser.AddParsedSubObject(Me.__BuildControl__control1387)
        Dim __tmp_ctrl5 As Global.SolneZa.SDK.Web.UI.TextBox
        __tmp_ctrl5 = Me.__BuildControlTextBoxFastDownloadUrl
        __parser.AddParsedSubObject(__tmp_ctrl5)
        __parser.AddParsedSubObject(Me.__BuildControl__control1388)
        Dim __tmp_ctrl6 As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl6 = Me.__BuildControlLabelFastDownloadFiles
        __parser.AddParsedSubObject(__tmp_ctrl6)
        __parser.AddParsedSubObject(Me.__BuildControl__control1389)
        Dim __tmp_ctrl7 As Global.SolneZa.SDK.Web.UI.TextBox
        __tmp_ctrl7 = Me.__BuildControlTextBoxFastDownloadFiles
        __parser.AddParsedSubObject(__tmp_ctrl7)
        __parser.AddParsedSubObject(Me.__BuildControl__control1390)
        Dim __tmp_ctrl8 As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl8 = Me.__BuildControlLabelFastDownloadExcludeFiles
        __parser.AddParsedSubObject(__tmp_ctrl8)
        __parser.AddParsedSubObject(Me.__BuildControl__control1391)
        Dim __tmp_ctrl9 As Global.SolneZa.SDK.Web.UI.TextBox
        __tmp_ctrl9 = Me.__BuildControlTextBoxFastDownloadExcludeFiles
        __parser.AddParsedSubObject(__tmp_ctrl9)
        __parser.AddParsedSubObject(Me.__BuildControl__control1392)
        Dim __tmp_ctrl10 As Global.SolneZa.SDK.Web.UI.CheckBox
        __tmp_ctrl10 = Me.__BuildControlCheckBoxFastDownloadSyncOnCreate
        __parser.AddParsedSubObject(__tmp_ctrl10)
        __parser.AddParsedSubObject(Me.__BuildControl__control1393)
        Dim __tmp_ctrl11 As Global.SolneZa.SDK.Web.UI.CheckBox
        __tmp_ctrl11 = Me.__BuildControlCheckBoxFastDownloadAutoSync
        __parser.AddParsedSubObject(__tmp_ctrl11)
        __parser.AddParsedSubObject(Me.__BuildControl__control1394)
        Dim __tmp_ctrl12 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __tmp_ctrl12 = Me.__BuildControlTRFastDownloadCompressFiles
        __parser.AddParsedSubObject(__tmp_ctrl12)
        __parser.AddParsedSubObject(Me.__BuildControl__control1401)
        Dim __tmp_ctrl13 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __tmp_ctrl13 = Me.__BuildControlTRFastDownloadCompressFormat
        __parser.AddParsedSubObject(__tmp_ctrl13)
        __parser.AddParsedSubObject(Me.__BuildControl__control1409)
        Dim __tmp_ctrl14 As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl14 = Me.__BuildControlLabelFastDownloadMaxCompressSize
        __parser.AddParsedSubObject(__tmp_ctrl14)
        __parser.AddParsedSubObject(Me.__BuildControl__control1410)
        Dim __tmp_ctrl15 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __tmp_ctrl15 = Me.__BuildControlNumericTextBoxFastDownloadMaxCompressSize
        __parser.AddParsedSubObject(__tmp_ctrl15)
        __parser.AddParsedSubObject(Me.__BuildControl__control1411)
        Dim __tmp_ctrl16 As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl16 = Me.__BuildControlLabelFastDownloadDiskSpace
        __parser.AddParsedSubObject(__tmp_ctrl16)
        __parser.AddParsedSubObject(Me.__BuildControl__control1412)
        Dim __tmp_ctrl17 As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __tmp_ctrl17 = Me.__BuildControlNumericTextBoxFastDownloadDiskSpace
        __parser.AddParsedSubObject(__tmp_ctrl17)
        __parser.AddParsedSubObject(Me.__BuildControl__control1413)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 230070, 8107, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1414() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 238177, 14, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlPageViewFastDownload() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView
        __ctrl = New Global.Telerik.Web.UI.RadPageView
        Me.PageViewFastDownload = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewFastDownload"
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control1381)
        Dim __tmp_ctrl As Global.SolneZa.SDK.Web.UI.Panel
        __tmp_ctrl = Me.__BuildControlPanelFastDownload
        __parser.AddParsedSubObject(__tmp_ctrl)
        __parser.AddParsedSubObject(Me.__BuildControl__control1414)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 229969, 8244, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1415() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 238213, 14, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1416() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 238307, 18, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1417() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & ControlChars.CrLf &
            "                        <tr>" & ControlChars.CrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & ControlChars.CrLf & "                            </td>" & ControlChars.CrLf & "                      " &
            "  </tr>" & ControlChars.CrLf & "                        <tr>" & ControlChars.CrLf & "                            <td class=""FieldName"">" & ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 238378, 375, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelFilesAndDirectoriesTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelFilesAndDirectoriesTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelFilesAndDirectoriesTemplate"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Files & Directories:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 238753, 157, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1418() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            </td>" & ControlChars.CrLf & "                            <td class=""FieldValue"">" & ControlChars.CrLf & "                 " &
            "               ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 238910, 122, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDropDownListFileAndDirectoriesTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListFileAndDirectoriesTemplate = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListFileAndDirectoriesTemplate"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239032, 186, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1419() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            </td>" & ControlChars.CrLf & "                        </tr>" & ControlChars.CrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239218, 92, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1422() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239406, 34, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelGamePortsTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelGamePortsTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGamePortsTemplate"
        __ctrl.EnableViewState = False
        __ctrl.Text = "IP & Ports:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239440, 138, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1423() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239578, 30, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1421() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control1422)
        Dim __tmp_ctrl As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl = Me.__BuildControlLabelGamePortsTemplate
        __parser.AddParsedSubObject(__tmp_ctrl)
        __parser.AddParsedSubObject(Me.__BuildControl__control1423)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239384, 229, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1425() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239666, 34, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDropDownListGamePortsTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListGamePortsTemplate = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListGamePortsTemplate"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239700, 177, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1426() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239877, 30, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1424() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control1425)
        Dim __tmp_ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __tmp_ctrl = Me.__BuildControlDropDownListGamePortsTemplate
        __parser.AddParsedSubObject(__tmp_ctrl)
        __parser.AddParsedSubObject(Me.__BuildControl__control1426)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239643, 269, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control1420(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl1 = Me.__BuildControl__control1421
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control1424
        __ctrl.Add(__ctrl2)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlTRGamePortsTemplate() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRGamePortsTemplate = __ctrl
        __ctrl.ID = "TRGamePortsTemplate"
        Me.__BuildControl__control1420(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239310, 633, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1427() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                        <tr>" & ControlChars.CrLf & "                            <td class=""FieldName"">" & ControlChars.CrLf & "                       " &
            "         ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 239943, 116, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelGeneralSettingsTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelGeneralSettingsTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGeneralSettingsTemplate"
        __ctrl.EnableViewState = False
        __ctrl.Text = "General Settings:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240059, 150, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1428() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            </td>" & ControlChars.CrLf & "                            <td class=""FieldValue"">" & ControlChars.CrLf & "                 " &
            "               ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240209, 122, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDropDownListGeneralSettingsTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListGeneralSettingsTemplate = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListGeneralSettingsTemplate"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240331, 183, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1429() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            </td>" & ControlChars.CrLf & "                        </tr>" & ControlChars.CrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240514, 92, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1432() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240708, 34, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlLabelCommandLinesTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelCommandLinesTemplate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCommandLinesTemplate"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Commandlines:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240742, 143, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1433() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240885, 30, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1431() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control1432)
        Dim __tmp_ctrl As Global.SolneZa.SDK.Web.UI.Label
        __tmp_ctrl = Me.__BuildControlLabelCommandLinesTemplate
        __parser.AddParsedSubObject(__tmp_ctrl)
        __parser.AddParsedSubObject(Me.__BuildControl__control1433)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240686, 234, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1435() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 240973, 34, True})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDropDownListCommandLinesTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListCommandLinesTemplate = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListCommandLinesTemplate"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 241007, 180, False})
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control1436() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(ControlChars.CrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 241187, 30, True})
        Return __ctrl
    End Function

End Class
End Namespace
