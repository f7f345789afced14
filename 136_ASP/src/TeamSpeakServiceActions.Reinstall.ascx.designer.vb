Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_teamspeakserviceactions_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceActions

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15509, 73, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("[ Reinstall ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15689, 13, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonReinstall() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonReinstall = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonReinstall"
        ctrl.EnableViewState = False
        Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control80()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15582, 144, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15726, 78, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("Reinstall this Teamspeak service.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 15905, 33, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelReinstallTeamSpeak() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelReinstallTeamSpeak = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelReinstallTeamSpeak"
        ctrl.EnableViewState = False
        Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control82()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15804, 153, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16051, 361, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelServerName() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelServerName = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelServerName"
        ctrl.EnableViewState = False
        ctrl.Text = "Server Name:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16412, 132, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16544, 122, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxServerName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxServerName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxServerName"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16666, 96, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName Top"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 16762, 186, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelWelcomeMessage() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelWelcomeMessage = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelWelcomeMessage"
        ctrl.EnableViewState = False
        ctrl.Text = "Welcome Message:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 16948, 140, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td class=""FieldValue Top"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17088, 126, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxWelcomeMessage() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxWelcomeMessage = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxWelcomeMessage"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Wrap = False
        ctrl.Columns = 4
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17214, 146, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17360, 92, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17546, 34, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPrivatePassword() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPrivatePassword = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelPrivatePassword"
        ctrl.EnableViewState = False
        ctrl.Text = "Password:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17580, 134, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17714, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control90()
        Dim passwordLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        passwordLabel = Me.__BuildControlLabelPrivatePassword()
        parser.AddParsedSubObject(passwordLabel)
        trailingLiteral = Me.__BuildControl__control91()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 17524, 225, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17802, 34, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxPrivatePassword() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPrivatePassword = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxPrivatePassword"
        ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 17836, 121, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 17957, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As System.Web.UI.LiteralControl = Me.__BuildControl__control93()
        Dim passwordTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim trailingLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        passwordTextBox = Me.__BuildControlTextBoxPrivatePassword()
        parser.AddParsedSubObject(passwordTextBox)
        trailingLiteral = Me.__BuildControl__control94()
        parser.AddParsedSubObject(trailingLiteral)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 17779, 213, False})
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control88(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control89()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control92()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRPrivatePassword() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRPrivatePassword = row
        row.ID = "TRPrivatePassword"
        Me.__BuildControl__control88(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 17452, 571, False})
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control95() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 18023, 300, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonReinstall() As Global.SolneZa.SDK.Web.UI.Button
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonReinstall = ctrl
        ctrl.SkinID = "OKButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonReinstall"
        ctrl.Text = "Reinstall"
        ctrl.ConfirmMessage = "Are you sure you want to reinstall this Teamspeak service?"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18323, 169, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control96() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 18492, 114, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelReinstallService() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelReinstallService = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelReinstallService"
        ctrl.Visible = False
        Dim tableStart As System.Web.UI.LiteralControl = Me.__BuildControl__control83()
        Dim passwordRow As System.Web.UI.HtmlControls.HtmlTableRow
        Dim buttonRowStart As System.Web.UI.LiteralControl
        Dim reinstallButton As Global.SolneZa.SDK.Web.UI.Button
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim serverNameLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim serverNameSeparator As System.Web.UI.LiteralControl
        Dim serverNameTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim welcomeRowStart As System.Web.UI.LiteralControl
        Dim welcomeMessageLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim welcomeMessageSeparator As System.Web.UI.LiteralControl
        Dim welcomeMessageTextBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim welcomeRowEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        serverNameLabel = Me.__BuildControlLabelServerName()
        parser.AddParsedSubObject(serverNameLabel)
        serverNameSeparator = Me.__BuildControl__control84()
        parser.AddParsedSubObject(serverNameSeparator)
        serverNameTextBox = Me.__BuildControlTextBoxServerName()
        parser.AddParsedSubObject(serverNameTextBox)
        welcomeRowStart = Me.__BuildControl__control85()
        parser.AddParsedSubObject(welcomeRowStart)
        welcomeMessageLabel = Me.__BuildControlLabelWelcomeMessage()
        parser.AddParsedSubObject(welcomeMessageLabel)
        welcomeMessageSeparator = Me.__BuildControl__control86()
        parser.AddParsedSubObject(welcomeMessageSeparator)
        welcomeMessageTextBox = Me.__BuildControlTextBoxWelcomeMessage()
        parser.AddParsedSubObject(welcomeMessageTextBox)
        welcomeRowEnd = Me.__BuildControl__control87()
        parser.AddParsedSubObject(welcomeRowEnd)
        passwordRow = Me.__BuildControlTRPrivatePassword()
        parser.AddParsedSubObject(passwordRow)
        buttonRowStart = Me.__BuildControl__control95()
        parser.AddParsedSubObject(buttonRowStart)
        reinstallButton = Me.__BuildControlButtonReinstall()
        parser.AddParsedSubObject(reinstallButton)
        tableEnd = Me.__BuildControl__control96()
        parser.AddParsedSubObject(tableEnd)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15975, 2650, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control97() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            </td>    " & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 18625, 153, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderReinstall() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderReinstall = ctrl
        ctrl.ID = "PlaceHolderReinstall"
        ctrl.Visible = False
        Dim rowStart As System.Web.UI.LiteralControl = Me.__BuildControl__control79()
        Dim reinstallLink As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim cellSeparator As System.Web.UI.LiteralControl
        Dim reinstallLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim reinstallPanel As Global.SolneZa.SDK.Web.UI.Panel
        Dim rowEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(rowStart)
        reinstallLink = Me.__BuildControlLinkButtonReinstall()
        parser.AddParsedSubObject(reinstallLink)
        cellSeparator = Me.__BuildControl__control81()
        parser.AddParsedSubObject(cellSeparator)
        reinstallLabel = Me.__BuildControlLabelReinstallTeamSpeak()
        parser.AddParsedSubObject(reinstallLabel)
        reinstallPanel = Me.__BuildControlPanelReinstallService()
        parser.AddParsedSubObject(reinstallPanel)
        rowEnd = Me.__BuildControl__control97()
        parser.AddParsedSubObject(rowEnd)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 15428, 3375, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control98() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19248, 61, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control99() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("[ Delete ]")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19420, 10, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonDeleteService() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonDeleteService = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonDeleteService"
        ctrl.EnableViewState = False
        Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control99()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19309, 145, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control100() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue Top"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19454, 66, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control101() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("Delete this Teamspeak service.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19613, 30, True})
        Return literal
    End Function
End Class
End Namespace
