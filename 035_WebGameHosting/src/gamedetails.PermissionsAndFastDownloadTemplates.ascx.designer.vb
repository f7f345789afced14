Option Strict On
Option Explicit On


Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListFeaturePermissionsTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListFeaturePermissionsTemplate = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListFeaturePermissionsTemplate"
        ctrl.AutoPostBack = True
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 244823
        traceData(3) = 186
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1461() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245009
        traceData(3) = 92
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1464() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245196
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelIdentityTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelIdentityTemplate = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelIdentityTemplate"
        ctrl.EnableViewState = False
        ctrl.Text = "Run As:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245230
        traceData(3) = 133
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1465() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245363
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1463() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = __BuildControl__control1464()
        Dim innerControl As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        innerControl = __BuildControlLabelIdentityTemplate()
        parser.AddParsedSubObject(innerControl)
        literalAfter = __BuildControl__control1465()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245174
        traceData(3) = 224
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1467() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245451
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListIdentityTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListIdentityTemplate = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListIdentityTemplate"
        ctrl.AutoPostBack = True
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245485
        traceData(3) = 176
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1468() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245661
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1466() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = __BuildControl__control1467()
        Dim innerControl As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        innerControl = __BuildControlDropDownListIdentityTemplate()
        parser.AddParsedSubObject(innerControl)
        literalAfter = __BuildControl__control1468()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245428
        traceData(3) = 268
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1462(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1463()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1466()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRIdentityTemplate() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRIdentityTemplate = ctrl
        ctrl.ID = "TRIdentityTemplate"
        __BuildControl__control1462(ctrl.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245101
        traceData(3) = 626
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1469() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245727
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1472() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245852
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelFastDownloadTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelFastDownloadTemplate = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelFastDownloadTemplate"
        ctrl.EnableViewState = False
        ctrl.Text = "Fast Download:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245886
        traceData(3) = 144
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1473() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246030
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1471() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = __BuildControl__control1472()
        Dim innerControl As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        innerControl = __BuildControlLabelFastDownloadTemplate()
        parser.AddParsedSubObject(innerControl)
        literalAfter = __BuildControl__control1473()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245830
        traceData(3) = 235
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1475() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246118
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListFastDownloadTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListFastDownloadTemplate = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListFastDownloadTemplate"
        ctrl.AutoPostBack = True
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246152
        traceData(3) = 180
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1476() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246332
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1474() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = __BuildControl__control1475()
        Dim innerControl As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        innerControl = __BuildControlDropDownListFastDownloadTemplate()
        parser.AddParsedSubObject(innerControl)
        literalAfter = __BuildControl__control1476()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246095
        traceData(3) = 272
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1470(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1471()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1474()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRFastDownloadTemplate() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRFastDownloadTemplate = ctrl
        ctrl.ID = "TRFastDownloadTemplate"
        __BuildControl__control1470(ctrl.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 245753
        traceData(3) = 645
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1477() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246398
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1480() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246532
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelFileSystemPermissionsTemplate() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelFileSystemPermissionsTemplate = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelFileSystemPermissionsTemplate"
        ctrl.EnableViewState = False
        ctrl.Text = "File System Permissions:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246566
        traceData(3) = 163
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1481() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246729
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1479() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = __BuildControl__control1480()
        Dim innerControl As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        innerControl = __BuildControlLabelFileSystemPermissionsTemplate()
        parser.AddParsedSubObject(innerControl)
        literalAfter = __BuildControl__control1481()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246510
        traceData(3) = 254
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1483() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246817
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListFileSystemPermissionsTemplate() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim result As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListFileSystemPermissionsTemplate = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListFileSystemPermissionsTemplate"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246851
        traceData(3) = 169
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1484() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 247020
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1482() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = __BuildControl__control1483()
        Dim innerControl As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        innerControl = __BuildControlDropDownListFileSystemPermissionsTemplate()
        parser.AddParsedSubObject(innerControl)
        literalAfter = __BuildControl__control1484()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246794
        traceData(3) = 261
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control1478(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1479()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control1482()
        __ctrl.Add(valueCell)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRFileSystemPermissionsTemplate() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        TRFileSystemPermissionsTemplate = ctrl
        ctrl.ID = "TRFileSystemPermissionsTemplate"
        __BuildControl__control1478(ctrl.Cells)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 246424
        traceData(3) = 662
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1485() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 247086
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1488() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 247206
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelQueryMonitoring() As Global.SolneZa.SDK.Web.UI.Label
        Dim result As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        LabelQueryMonitoring = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelQueryMonitoring"
        ctrl.EnableViewState = False
        ctrl.Text = "Query Monitoring:"
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 247240
        traceData(3) = 142
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1489() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 247382
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1487() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = __BuildControl__control1488()
        Dim innerControl As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literalBefore)
        innerControl = __BuildControlLabelQueryMonitoring()
        parser.AddParsedSubObject(innerControl)
        literalAfter = __BuildControl__control1489()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 247184
        traceData(3) = 233
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control1491() As Global.System.Web.UI.LiteralControl
        Dim result As Global.System.Web.UI.LiteralControl
        Dim ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_gamedetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 247470
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function
End Class
End Namespace
