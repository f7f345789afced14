Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    <DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderGameServerDetails() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderGameServerDetails = ctrl
        ctrl.ID = "PlaceHolderGameServerDetails"
        ctrl.Visible = False
        Dim locationRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerLocation()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(locationRow)
        Dim literal122 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control122()
        parser.AddParsedSubObject(literal122)
        Dim gameServerLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameServer()
        parser.AddParsedSubObject(gameServerLabel)
        Dim literal123 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control123()
        parser.AddParsedSubObject(literal123)
        Dim gameServersList As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListGameServers()
        parser.AddParsedSubObject(gameServersList)
        Dim showHiddenCheck As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxShowHiddenGameServers()
        parser.AddParsedSubObject(showHiddenCheck)
        Dim literal124 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control124()
        parser.AddParsedSubObject(literal124)
        Dim licenseRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameLicenseAgreement()
        parser.AddParsedSubObject(licenseRow)
        Dim ipRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerIp()
        parser.AddParsedSubObject(ipRow)
        Dim portRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerPort()
        parser.AddParsedSubObject(portRow)
        Dim literal146 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control146()
        parser.AddParsedSubObject(literal146)
        Dim slotsLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameServerSlots()
        parser.AddParsedSubObject(slotsLabel)
        Dim literal147 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control147()
        parser.AddParsedSubObject(literal147)
        Dim slotsBox As Global.SolneZa.SDK.Web.UI.NumericTextBox = Me.__BuildControlNumericTextBoxGameServerSlots()
        parser.AddParsedSubObject(slotsBox)
        Dim privateCheck As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxGameServerPrivate()
        parser.AddParsedSubObject(privateCheck)
        Dim literal149 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control149()
        parser.AddParsedSubObject(literal149)
        Dim minSlotsLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameServerMinSlotsReminder()
        parser.AddParsedSubObject(minSlotsLabel)
        Dim maxSlotsLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelGameServerMaxSlotsReminder()
        parser.AddParsedSubObject(maxSlotsLabel)
        Dim literal150 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control150()
        parser.AddParsedSubObject(literal150)
        Dim startupRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerStartup()
        parser.AddParsedSubObject(startupRow)
        Dim priorityRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerPriority()
        parser.AddParsedSubObject(priorityRow)
        Dim affinityRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerAffinity()
        parser.AddParsedSubObject(affinityRow)
        Dim brandedRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerBranded()
        parser.AddParsedSubObject(brandedRow)
        Dim literal178 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control178()
        parser.AddParsedSubObject(literal178)
        Dim startAfterCreationCheck As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxStartGameServerAfterCreation()
        parser.AddParsedSubObject(startAfterCreationCheck)
        Dim literal179 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control179()
        parser.AddParsedSubObject(literal179)
        Dim billingIdRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerBillingId()
        parser.AddParsedSubObject(billingIdRow)
        Dim createUsingRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRCreateGameServerUsing()
        parser.AddParsedSubObject(createUsingRow)
        Dim settingsPlaceHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderCreateGameServerSettings()
        parser.AddParsedSubObject(settingsPlaceHolder)
        Dim literal194 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control194()
        parser.AddParsedSubObject(literal194)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11918, 10834, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control195() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                </tbody>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22752, 58, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelCreateGameServer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelCreateGameServer = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelCreateGameServer"
        Dim literal97 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control97()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal97)
        Dim packageRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerPackage()
        parser.AddParsedSubObject(packageRow)
        Dim literal106 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control106()
        parser.AddParsedSubObject(literal106)
        Dim dedicatedServerRow As Global.System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControlTRGameServerDedicatedServer()
        parser.AddParsedSubObject(dedicatedServerRow)
        Dim literal114 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control114()
        parser.AddParsedSubObject(literal114)
        Dim detailsPlaceHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderGameServerDetails()
        parser.AddParsedSubObject(detailsPlaceHolder)
        Dim literal195 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control195()
        parser.AddParsedSubObject(literal195)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9855, 12974, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control196() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22829, 6, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewCreateGameServer() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewCreateGameServer = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewCreateGameServer"
        Dim literal96 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control96()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(ctrl, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal96)
        Dim createPanel As Global.SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelCreateGameServer()
        parser.AddParsedSubObject(createPanel)
        Dim literal196 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control196()
        parser.AddParsedSubObject(literal196)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9758, 13099, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control197() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22857, 6, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control198() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22951, 10, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control199() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tbody>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23022, 282, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control202() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23413, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerPackage() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelVoiceServerPackage = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelVoiceServerPackage"
        ctrl.EnableViewState = False
        ctrl.Text = "Package:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23443, 169, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control203() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23612, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control201() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal202 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control202()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal202)
        Dim packageLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelVoiceServerPackage()
        parser.AddParsedSubObject(packageLabel)
        Dim literal203 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control203()
        parser.AddParsedSubObject(literal203)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 23391, 252, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control205() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23692, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListVoiceServerPackage() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListVoiceServerPackage = ctrl
        ctrl.SkinID = "DropDownList"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListVoiceServerPackage"
        ctrl.DataValueField = "UserPackageId"
        ctrl.DataTextField = "PackageName"
        ctrl.AutoPostBack = True
        ctrl.ToolTip = "Select the package where the voice server will be created."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23722, 368, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control206() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24090, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelVoiceServerPackageSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelVoiceServerPackageSlots = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelVoiceServerPackageSlots"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24120, 101, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control207() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24221, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control204() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal205 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control205()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal205)
        Dim packageList As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListVoiceServerPackage()
        parser.AddParsedSubObject(packageList)
        Dim literal206 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control206()
        parser.AddParsedSubObject(literal206)
        Dim packageSlotsLabel As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelVoiceServerPackageSlots()
        parser.AddParsedSubObject(packageSlotsLabel)
        Dim literal207 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control207()
        parser.AddParsedSubObject(literal207)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 23669, 583, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control200(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control201()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control204()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRVoiceServerPackage() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRVoiceServerPackage = row
        row.ID = "TRVoiceServerPackage"
        row.Visible = False
        Me.__BuildControl__control200(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 23304, 975, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control208() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24279, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control211() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24392, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control210() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal211 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control211()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal211)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 24370, 53, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control213() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24472, 30, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonCreateTeamSpeakServer() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonCreateTeamSpeakServer = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonCreateTeamSpeakServer"
        ctrl.AutoPostBack = True
        ctrl.GroupName = "VoiceServerType"
        ctrl.Text = "Teamspeak service"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24502, 206, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonCreateOtherVoiceServer() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonCreateOtherVoiceServer = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonCreateOtherVoiceServer"
        ctrl.AutoPostBack = True
        ctrl.GroupName = "VoiceServerType"
        ctrl.Text = "Other voice server"
        ctrl.Checked = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24708, 264, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control214() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 24972, 26, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control212() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal213 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control213()
        Dim parser As Global.System.Web.UI.IParserAccessor = CType(cell, Global.System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal213)
        Dim teamSpeakRadio As Global.SolneZa.SDK.Web.UI.RadioButton = Me.__BuildControlRadioButtonCreateTeamSpeakServer()
        parser.AddParsedSubObject(teamSpeakRadio)
        Dim otherRadio As Global.SolneZa.SDK.Web.UI.RadioButton = Me.__BuildControlRadioButtonCreateOtherVoiceServer()
        parser.AddParsedSubObject(otherRadio)
        Dim literal214 As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control214()
        parser.AddParsedSubObject(literal214)
        Me.__PageInspector_SetTraceData(New Object() {cell, Nothing, 24449, 554, False})
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control209(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control210()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control212()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRVoiceTypeOptions() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRVoiceTypeOptions = row
        row.ID = "TRVoiceTypeOptions"
        Me.__BuildControl__control209(row.Cells)
        Me.__PageInspector_SetTraceData(New Object() {row, Nothing, 24301, 729, False})
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control215() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25030, 22, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control218() As Global.System.Web.UI.LiteralControl
        Dim ctrl As New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 25162, 30, True})
        Return ctrl
    End Function

End Class
End Namespace
