Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control122() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12790, 116, True})
__BuildControl__control122 = ctrl
        Return __BuildControl__control122
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelGameServer() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label

Me.LabelGameServer = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameServer"
        ctrl.EnableViewState = False
        ctrl.Text = "Game Server:"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 12906, 169, False})
__BuildControlLabelGameServer = ctrl
        Return __BuildControlLabelGameServer
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control123() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13075, 122, True})
__BuildControl__control123 = ctrl
        Return __BuildControl__control123
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListGameServers() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList

Me.DropDownListGameServers = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListGameServers"
        ctrl.AutoPostBack = True
        ctrl.DataTextField = "Name"
        ctrl.DataValueField = "GameId"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13197, 253, False})
__BuildControlDropDownListGameServers = ctrl
        Return __BuildControlDropDownListGameServers
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxShowHiddenGameServers() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox

Me.CheckBoxShowHiddenGameServers = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxShowHiddenGameServers"
        ctrl.Text = "Show hidden"
        ctrl.ToolTip = "Show game servers that have 'Show in create list' unchecked."
        ctrl.Visible = False
        ctrl.AutoPostBack = True
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13450, 217, False})
__BuildControlCheckBoxShowHiddenGameServers = ctrl
        Return __BuildControlCheckBoxShowHiddenGameServers
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control124() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13667, 92, True})
__BuildControl__control124 = ctrl
        Return __BuildControl__control124
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control127() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13874, 30, True})
__BuildControl__control127 = ctrl
        Return __BuildControl__control127
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control126() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl As System.Web.UI.Control
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __ctrl = Me.__BuildControl__control127()
        __parser.AddParsedSubObject(__ctrl)

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13852, 57, False})
__BuildControl__control126 = ctrl
        Return __BuildControl__control126
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control129() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13962, 34, True})
__BuildControl__control129 = ctrl
        Return __BuildControl__control129
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlHyperLinkGameLicenseAgreement() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.HyperLink

Me.HyperLinkGameLicenseAgreement = ctrl
        ctrl.SkinID = "Hyperlink"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Software License Agreement"
        ctrl.ID = "HyperLinkGameLicenseAgreement"
        ctrl.NavigateUrl = "#"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13996, 201, False})
__BuildControlHyperLinkGameLicenseAgreement = ctrl
        Return __BuildControlHyperLinkGameLicenseAgreement
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control130() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl("&nbsp;")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14197, 6, True})
__BuildControl__control130 = ctrl
        Return __BuildControl__control130
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxGameLicenseAgreement() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox

Me.CheckBoxGameLicenseAgreement = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "I agree"
        ctrl.ID = "CheckBoxGameLicenseAgreement"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14203, 146, False})
__BuildControlCheckBoxGameLicenseAgreement = ctrl
        Return __BuildControlCheckBoxGameLicenseAgreement
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control131() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14349, 30, True})
__BuildControl__control131 = ctrl
        Return __BuildControl__control131
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control128() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl As System.Web.UI.Control
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __ctrl = Me.__BuildControl__control129()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlHyperLinkGameLicenseAgreement()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control130()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxGameLicenseAgreement()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control131()
        __parser.AddParsedSubObject(__ctrl)

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13939, 445, False})
__BuildControl__control128 = ctrl
        Return __BuildControl__control128
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control125(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = Me.__BuildControl__control126()
        __ctrl.Add(ctrl)

        ctrl = Me.__BuildControl__control128()
        __ctrl.Add(ctrl)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRGameLicenseAgreement() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow

Me.TRGameLicenseAgreement = ctrl
        ctrl.ID = "TRGameLicenseAgreement"
        ctrl.Visible = False
        Me.__BuildControl__control125(ctrl.Cells)
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 13759, 656, False})
__BuildControlTRGameLicenseAgreement = ctrl
        Return __BuildControlTRGameLicenseAgreement
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control134() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14548, 34, True})
__BuildControl__control134 = ctrl
        Return __BuildControl__control134
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelGameServerIp() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label

Me.LabelGameServerIp = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameServerIp"
        ctrl.EnableViewState = False
        ctrl.Text = "Ip Address:"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14582, 170, False})
__BuildControlLabelGameServerIp = ctrl
        Return __BuildControlLabelGameServerIp
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control135() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14752, 30, True})
__BuildControl__control135 = ctrl
        Return __BuildControl__control135
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control133() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl As System.Web.UI.Control
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __ctrl = Me.__BuildControl__control134()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLabelGameServerIp()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control135()
        __parser.AddParsedSubObject(__ctrl)

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14526, 261, False})
__BuildControl__control133 = ctrl
        Return __BuildControl__control133
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control137() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14840, 34, True})
__BuildControl__control137 = ctrl
        Return __BuildControl__control137
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlDropDownListGameServerIps() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList

Me.DropDownListGameServerIps = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListGameServerIps"
        ctrl.DataTextField = "IpAddress"
        ctrl.DataValueField = "IpAddress"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14874, 243, False})
__BuildControlDropDownListGameServerIps = ctrl
        Return __BuildControlDropDownListGameServerIps
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control138() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15117, 30, True})
__BuildControl__control138 = ctrl
        Return __BuildControl__control138
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control136() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl As System.Web.UI.Control
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __ctrl = Me.__BuildControl__control137()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlDropDownListGameServerIps()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control138()
        __parser.AddParsedSubObject(__ctrl)

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14817, 335, False})
__BuildControl__control136 = ctrl
        Return __BuildControl__control136
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control132(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = Me.__BuildControl__control133()
        __ctrl.Add(ctrl)

        ctrl = Me.__BuildControl__control136()
        __ctrl.Add(ctrl)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRGameServerIp() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow

Me.TRGameServerIp = ctrl
        ctrl.ID = "TRGameServerIp"
        ctrl.Visible = False
        Me.__BuildControl__control132(ctrl.Cells)
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 14441, 742, False})
__BuildControlTRGameServerIp = ctrl
        Return __BuildControlTRGameServerIp
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control141() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15318, 34, True})
__BuildControl__control141 = ctrl
        Return __BuildControl__control141
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlLabelGameServerPort() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label

Me.LabelGameServerPort = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelGameServerPort"
        ctrl.EnableViewState = False
        ctrl.Text = "Port:"
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15352, 166, False})
__BuildControlLabelGameServerPort = ctrl
        Return __BuildControlLabelGameServerPort
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control142() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15518, 30, True})
__BuildControl__control142 = ctrl
        Return __BuildControl__control142
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control140() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim __ctrl As System.Web.UI.Control
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __ctrl = Me.__BuildControl__control141()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlLabelGameServerPort()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control142()
        __parser.AddParsedSubObject(__ctrl)

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15296, 257, False})
__BuildControl__control140 = ctrl
        Return __BuildControl__control140
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control144() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15606, 34, True})
__BuildControl__control144 = ctrl
        Return __BuildControl__control144
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlNumericTextBoxGameServerPort() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox

Me.NumericTextBoxGameServerPort = ctrl
        ctrl.SkinID = "NumericTextBoxUInt"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "NumericTextBoxGameServerPort"
        ctrl.SelectionOnFocus = Telerik.Web.UI.SelectionOnFocus.SelectAll
        ctrl.Enabled = False
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15640, 211, False})
__BuildControlNumericTextBoxGameServerPort = ctrl
        Return __BuildControlNumericTextBoxGameServerPort
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCheckBoxGameServerAutomaticPort() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox

Me.CheckBoxGameServerAutomaticPort = ctrl
        ctrl.SkinID = "CheckBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxGameServerAutomaticPort"
        ctrl.Text = "Automatic"
        ctrl.Checked = True
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "GameServerAutomaticPort();")
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15851, 199, False})
__BuildControlCheckBoxGameServerAutomaticPort = ctrl
        Return __BuildControlCheckBoxGameServerAutomaticPort
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control145() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                            ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16050, 30, True})
__BuildControl__control145 = ctrl
        Return __BuildControl__control145
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control143() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim __ctrl As System.Web.UI.Control
        Dim __parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)

        __ctrl = Me.__BuildControl__control144()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlNumericTextBoxGameServerPort()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControlCheckBoxGameServerAutomaticPort()
        __parser.AddParsedSubObject(__ctrl)

        __ctrl = Me.__BuildControl__control145()
        __parser.AddParsedSubObject(__ctrl)

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15583, 502, False})
__BuildControl__control143 = ctrl
        Return __BuildControl__control143
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control139(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = Me.__BuildControl__control140()
        __ctrl.Add(ctrl)

        ctrl = Me.__BuildControl__control143()
        __ctrl.Add(ctrl)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlTRGameServerPort() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim ctrl As New Global.System.Web.UI.HtmlControls.HtmlTableRow

Me.TRGameServerPort = ctrl
        ctrl.ID = "TRGameServerPort"
        ctrl.Visible = False
        Me.__BuildControl__control139(ctrl.Cells)
Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15209, 907, False})
__BuildControlTRGameServerPort = ctrl
        Return __BuildControlTRGameServerPort
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control146() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")

Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16116, 116, True})
__BuildControl__control146 = ctrl
        Return __BuildControl__control146
    End Function

End Class
End Namespace
