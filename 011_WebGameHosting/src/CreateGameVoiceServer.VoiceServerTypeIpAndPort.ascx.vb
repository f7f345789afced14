Imports Web.GameHosting
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
        Inherits Global.Web.GameHosting.CreateGameVoiceServer1

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control246() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27846, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlDropDownListVoiceServers() As SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListVoiceServers = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListVoiceServers"
            __ctrl.AutoPostBack = True
            __ctrl.DataTextField = "Name"
            __ctrl.DataValueField = "GameId"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27880, 254, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxShowHiddenVoiceServers() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxShowHiddenVoiceServers = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxShowHiddenVoiceServers"
            __ctrl.Text = "Show hidden"
            __ctrl.ToolTip = "Show voice servers that have 'Show in create list' unchecked."
            __ctrl.Visible = False
            __ctrl.AutoPostBack = True
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28134, 219, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control247() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28353, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control245() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control246()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListVoiceServers()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxShowHiddenVoiceServers()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As LiteralControl = Me.__BuildControl__control247()
            __parser.AddParsedSubObject(__ctrl4)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27823, 565, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control241(ByVal __ctrl As HtmlTableCellCollection)
            Dim __ctrl1 As HtmlTableCell = Me.__BuildControl__control242()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As HtmlTableCell = Me.__BuildControl__control245()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlTRVoiceServerTypes() As HtmlTableRow
            Dim __ctrl As HtmlTableRow = New HtmlTableRow()
            Me.TRVoiceServerTypes = __ctrl
            __ctrl.ID = "TRVoiceServerTypes"
            Me.__BuildControl__control241(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27458, 961, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control250() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28561, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control249() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control250()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28539, 57, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control252() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28649, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlHyperLinkVoiceLicenseAgreement() As SolneZa.SDK.Web.UI.HyperLink
            Dim __ctrl As SolneZa.SDK.Web.UI.HyperLink = New SolneZa.SDK.Web.UI.HyperLink()
            Me.HyperLinkVoiceLicenseAgreement = __ctrl
            __ctrl.SkinID = "Hyperlink"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Text = "Software License Agreement"
            __ctrl.ID = "HyperLinkVoiceLicenseAgreement"
            __ctrl.NavigateUrl = "#"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28683, 202, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control253() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl("&nbsp;")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28885, 6, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxVoiceLicenseAgreement() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxVoiceLicenseAgreement = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Text = "I agree"
            __ctrl.ID = "CheckBoxVoiceLicenseAgreement"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28891, 147, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control254() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29038, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control251() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control252()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.HyperLink = Me.__BuildControlHyperLinkVoiceLicenseAgreement()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control253()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxVoiceLicenseAgreement()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As LiteralControl = Me.__BuildControl__control254()
            __parser.AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28626, 447, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control248(ByVal __ctrl As HtmlTableCellCollection)
            Dim __ctrl1 As HtmlTableCell = Me.__BuildControl__control249()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As HtmlTableCell = Me.__BuildControl__control251()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlTRVoiceLicenseAgreement() As HtmlTableRow
            Dim __ctrl As HtmlTableRow = New HtmlTableRow()
            Me.TRVoiceLicenseAgreement = __ctrl
            __ctrl.ID = "TRVoiceLicenseAgreement"
            __ctrl.Visible = False
            Me.__BuildControl__control248(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28445, 659, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control257() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29222, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlLabelVoiceServerIp() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelVoiceServerIp = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelVoiceServerIp"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Ip Address:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29256, 171, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control258() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29427, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control256() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control257()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelVoiceServerIp()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control258()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29200, 262, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control260() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29515, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlDropDownListVoiceServerIps() As SolneZa.SDK.Web.UI.DropDownList
            Dim __ctrl As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
            Me.DropDownListVoiceServerIps = __ctrl
            __ctrl.SkinID = "DropDownList"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "DropDownListVoiceServerIps"
            __ctrl.DataTextField = "IpAddress"
            __ctrl.DataValueField = "IpAddress"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29549, 244, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control261() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29793, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control259() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control260()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListVoiceServerIps()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control261()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29492, 336, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control255(ByVal __ctrl As HtmlTableCellCollection)
            Dim __ctrl1 As HtmlTableCell = Me.__BuildControl__control256()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As HtmlTableCell = Me.__BuildControl__control259()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlTRVoiceServerIp() As HtmlTableRow
            Dim __ctrl As HtmlTableRow = New HtmlTableRow()
            Me.TRVoiceServerIp = __ctrl
            __ctrl.ID = "TRVoiceServerIp"
            Me.__BuildControl__control255(__ctrl.Cells)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29130, 729, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control264() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29979, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlLabelVoiceServerPort() As SolneZa.SDK.Web.UI.Label
            Dim __ctrl As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
            Me.LabelVoiceServerPort = __ctrl
            __ctrl.SkinID = "Label"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "LabelVoiceServerPort"
            __ctrl.EnableViewState = False
            __ctrl.Text = "Port:"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30013, 167, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control265() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30180, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control263() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control264()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelVoiceServerPort()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As LiteralControl = Me.__BuildControl__control265()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 29957, 258, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control267() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30268, 34, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlNumericTextBoxVoiceServerPort() As SolneZa.SDK.Web.UI.NumericTextBox
            Dim __ctrl As SolneZa.SDK.Web.UI.NumericTextBox = New SolneZa.SDK.Web.UI.NumericTextBox()
            Me.NumericTextBoxVoiceServerPort = __ctrl
            __ctrl.SkinID = "NumericTextBoxUInt"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "NumericTextBoxVoiceServerPort"
            __ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30302, 183, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxVoiceServerAutomaticPort() As SolneZa.SDK.Web.UI.CheckBox
            Dim __ctrl As SolneZa.SDK.Web.UI.CheckBox = New SolneZa.SDK.Web.UI.CheckBox()
            Me.CheckBoxVoiceServerAutomaticPort = __ctrl
            __ctrl.SkinID = "CheckBox"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "CheckBoxVoiceServerAutomaticPort"
            __ctrl.Text = "Automatic"
            __ctrl.Checked = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "voiceServerAutomaticPort();")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30485, 201, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control268() As LiteralControl
            Dim __ctrl As LiteralControl = New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30686, 30, True})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control266() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim __ctrl1 As LiteralControl = Me.__BuildControl__control267()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxVoiceServerPort()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxVoiceServerAutomaticPort()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As LiteralControl = Me.__BuildControl__control268()
            __parser.AddParsedSubObject(__ctrl4)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 30245, 476, False})
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control262(ByVal __ctrl As HtmlTableCellCollection)
            Dim __ctrl1 As HtmlTableCell = Me.__BuildControl__control263()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As HtmlTableCell = Me.__BuildControl__control266()
            __ctrl.Add(__ctrl2)
        End Sub
    End Class
End Namespace
