Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports Web.Base

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameServerSlots() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelGameServerSlots = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameServerSlots"
        ctrl.EnableViewState = False
        ctrl.Text = "Slots:"
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 16232
        traceData(3) = 168
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 16400
        traceData(3) = 122
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control148(ByVal __ctrl As Telerik.Web.UI.InputClientEvents)
        __ctrl.OnValueChanged = "gameServerSlotsChanged"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxGameServerSlots() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim result As SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxGameServerSlots = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxGameServerSlots"
        ctrl.SelectionOnFocus = Telerik.Web.UI.SelectionOnFocus.SelectAll
        __BuildControl__control148(ctrl.ClientEvents)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 16522
        traceData(3) = 290
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxGameServerPrivate() As SolneZa.SDK.Web.UI.CheckBox
        Dim result As SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxGameServerPrivate = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxGameServerPrivate"
        ctrl.Text = "Private"
        DirectCast(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "gameServerPrivateSlots();")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 16812
        traceData(3) = 175
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control149() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 16987
        traceData(3) = 40
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameServerMinSlotsReminder() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelGameServerMinSlotsReminder = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LabelGameServerMinSlotsReminder"
        ctrl.CssClass = "LabelWarning"
        ctrl.Text = ""
        ctrl.Visible = False
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17027
        traceData(3) = 161
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameServerMaxSlotsReminder() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelGameServerMaxSlotsReminder = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.EnableViewState = False
        ctrl.ID = "LabelGameServerMaxSlotsReminder"
        ctrl.CssClass = "LabelWarning"
        ctrl.Text = ""
        ctrl.Visible = False
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17188
        traceData(3) = 161
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control150() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17349
        traceData(3) = 92
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17553
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameServerStartup() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelGameServerStartup = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameServerStartup"
        ctrl.EnableViewState = False
        ctrl.Text = "Startup:"
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17587
        traceData(3) = 172
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control154() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17759
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control152() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control153()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelGameServerStartup()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control154()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 17531
        traceData(3) = 263
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control156() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17847
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListGameServerStartup() As SolneZa.SDK.Web.UI.DropDownList
        Dim result As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListGameServerStartup = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListGameServerStartup"
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.EnumType = "SolneZa.SDK.Resources.Objects.ServiceStartup"
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 17881
        traceData(3) = 277
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 18158
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control155() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control156()
        Dim dropDown As SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        dropDown = __BuildControlDropDownListGameServerStartup()
        parser.AddParsedSubObject(dropDown)
        literalAfter = __BuildControl__control157()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 17824
        traceData(3) = 369
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control151(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control152()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control155()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRGameServerStartup() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        TRGameServerStartup = row
        row.ID = "TRGameServerStartup"
        row.Visible = False
        __BuildControl__control151(row.Cells)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 17441
        traceData(3) = 783
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 18363
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameServerPriority() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelGameServerPriority = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameServerPriority"
        ctrl.EnableViewState = False
        ctrl.Text = "Priority:"
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 18397
        traceData(3) = 174
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control161() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 18571
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control160()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelGameServerPriority()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control161()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 18341
        traceData(3) = 265
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 18659
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListGameServerPriority() As SolneZa.SDK.Web.UI.DropDownList
        Dim result As SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListGameServerPriority = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListGameServerPriority"
        ctrl.EnumAssembly = "SolneZa.SDK"
        ctrl.EnumType = "SolneZa.SDK.Resources.Objects.ProcessPriorityClass"
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 18693
        traceData(3) = 284
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control164() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 18977
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control163()
        Dim dropDown As SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        dropDown = __BuildControlDropDownListGameServerPriority()
        parser.AddParsedSubObject(dropDown)
        literalAfter = __BuildControl__control164()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 18636
        traceData(3) = 376
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control158(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control159()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control162()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRGameServerPriority() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        TRGameServerPriority = row
        row.ID = "TRGameServerPriority"
        row.Visible = False
        __BuildControl__control158(row.Cells)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 18250
        traceData(3) = 793
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control167() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 19182
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelGameServerAffinity() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelGameServerAffinity = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameServerAffinity"
        ctrl.EnableViewState = False
        ctrl.Text = "Affinity:"
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 19216
        traceData(3) = 174
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control168() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 19390
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control166() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control167()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = __BuildControlLabelGameServerAffinity()
        parser.AddParsedSubObject(label)
        literalAfter = __BuildControl__control168()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 19160
        traceData(3) = 265
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control170() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 19478
        traceData(3) = 34
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGameServerAffinity() As interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Dim result As interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Dim ctrl As interface_base_usercontrols_objectselection_serviceaffinity_ascx = New interface_base_usercontrols_objectselection_serviceaffinity_ascx()
        GameServerAffinity = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "GameServerAffinity"
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 19512
        traceData(3) = 62
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control171() As System.Web.UI.LiteralControl
        Dim result As System.Web.UI.LiteralControl
        Dim ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = ctrl
        traceData(1) = Nothing
        traceData(2) = 19574
        traceData(3) = 30
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control169() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        DirectCast(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As System.Web.UI.LiteralControl = __BuildControl__control170()
        Dim affinity As interface_base_usercontrols_objectselection_serviceaffinity_ascx
        Dim literalAfter As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        affinity = __BuildControlGameServerAffinity()
        parser.AddParsedSubObject(affinity)
        literalAfter = __BuildControl__control171()
        parser.AddParsedSubObject(literalAfter)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 19455
        traceData(3) = 154
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control165(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control166()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control169()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRGameServerAffinity() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        TRGameServerAffinity = row
        row.ID = "TRGameServerAffinity"
        row.Visible = False
        __BuildControl__control165(row.Cells)
        Dim owner As interface_gamehosting_usercontrols_creategamevoiceserver_ascx = Me
        Dim traceData(4) As Object
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 19069
        traceData(3) = 571
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

End Class
End Namespace
