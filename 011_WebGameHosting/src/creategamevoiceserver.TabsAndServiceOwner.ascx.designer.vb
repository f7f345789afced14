Option Strict On
Option Explicit On

Imports Web.GameHosting
Imports Telerik.Web.UI

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Global.Web.GameHosting.CreateGameVoiceServer1

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6872, 13, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabServiceOwner() As RadTab
        Dim __ctrl As New RadTab()
        TabServiceOwner = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabServiceOwner")
        __ctrl.Text = "Service Owner"
        __ctrl.PageViewID = "PageViewServiceOwner"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7066, 138, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabCreateGameServer() As RadTab
        Dim __ctrl As New RadTab()
        TabCreateGameServer = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabCreateGameServer")
        __ctrl.Text = "Create a Game Service"
        __ctrl.PageViewID = "PageViewCreateGameServer"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7218, 154, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabCreateVoiceServer() As RadTab
        Dim __ctrl As New RadTab()
        TabCreateVoiceServer = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabCreateVoiceServer")
        __ctrl.PageViewID = "PageViewCreateVoiceServer"
        __ctrl.Text = "Create a Voice Service"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7386, 157, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabAdvanced() As RadTab
        Dim __ctrl As New RadTab()
        TabAdvanced = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabAdvanced")
        __ctrl.PageViewID = "PageViewAdvanced"
        __ctrl.Text = "Advanced"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7557, 125, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control71(ByVal __ctrl As RadTabCollection)
        Dim tabServiceOwnerCtrl As RadTab = __BuildControlTabServiceOwner()
        __ctrl.Add(tabServiceOwnerCtrl)
        Dim tabCreateGameServerCtrl As RadTab = __BuildControlTabCreateGameServer()
        __ctrl.Add(tabCreateGameServerCtrl)
        Dim tabCreateVoiceServerCtrl As RadTab = __BuildControlTabCreateVoiceServer()
        __ctrl.Add(tabCreateVoiceServerCtrl)
        Dim tabAdvancedCtrl As RadTab = __BuildControlTabAdvanced()
        __ctrl.Add(tabAdvancedCtrl)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripCreateGameServer() As RadTabStrip
        Dim __ctrl As New RadTabStrip()
        RadTabStripCreateGameServer = __ctrl
        __ctrl.SkinID = "RadTabStrip"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadTabStripCreateGameServer"
        __ctrl.MultiPageID = "RadMultiPageCreateGameServer"
        __ctrl.SelectedIndex = 0
        __BuildControl__control71(__ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6885, 842, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7727, 6, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7733, 50, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7783, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7922, 6, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8048, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8114, 237, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8433, 22, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As System.Web.UI.LiteralControl = __BuildControl__control79()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal1)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8411, 49, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8505, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonExistingUser() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonExistingUser = __ctrl
        __ctrl.SkinID = "RadioButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadioButtonExistingUser"
        __ctrl.GroupName = "Owner"
        __ctrl.Checked = True
        __ctrl.Text = "Existing user"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8531, 165, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8696, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonNewUser() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonNewUser = __ctrl
        __ctrl.SkinID = "RadioButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadioButtonNewUser"
        __ctrl.GroupName = "Owner"
        __ctrl.Text = "New user"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8722, 140, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8862, 22, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As System.Web.UI.LiteralControl = __BuildControl__control81()
        Dim existingUserRadio As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim literal2 As System.Web.UI.LiteralControl
        Dim newUserRadio As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim literal3 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal1)
        existingUserRadio = __BuildControlRadioButtonExistingUser()
        __parser.AddParsedSubObject(existingUserRadio)
        literal2 = __BuildControl__control82()
        __parser.AddParsedSubObject(literal2)
        newUserRadio = __BuildControlRadioButtonNewUser()
        __parser.AddParsedSubObject(newUserRadio)
        literal3 = __BuildControl__control83()
        __parser.AddParsedSubObject(literal3)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8482, 407, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control77(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control78()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control80()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRUserOptions() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRUserOptions = __ctrl
        __ctrl.ID = "TRUserOptions"
        __BuildControl__control77(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8351, 561, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8912, 18, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9013, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelServiceOwner() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelServiceOwner = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceOwner"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Owner:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9039, 128, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9167, 22, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal1 As System.Web.UI.LiteralControl = __BuildControl__control87()
        Dim ownerLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim literal2 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal1)
        ownerLabel = __BuildControlLabelServiceOwner()
        __parser.AddParsedSubObject(ownerLabel)
        literal2 = __BuildControl__control88()
        __parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8991, 203, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9239, 26, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlUsersOwner() As interface_base_usercontrols_objectselection_users_ascx
        Dim __ctrl As New interface_base_usercontrols_objectselection_users_ascx()
        UsersOwner = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "UsersOwner"
        __ctrl.ShowCurrentUser = True
        __ctrl.SkipSecurityOnBind = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9265, 93, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9358, 22, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal1 As System.Web.UI.LiteralControl = __BuildControl__control90()
        Dim usersControl As interface_base_usercontrols_objectselection_users_ascx
        Dim literal2 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal1)
        usersControl = __BuildControlUsersOwner()
        __parser.AddParsedSubObject(usersControl)
        literal2 = __BuildControl__control91()
        __parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9216, 169, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control85(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control86()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control89()
        __ctrl.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTRServiceOwner() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow()
        TRServiceOwner = __ctrl
        __ctrl.ID = "TRServiceOwner"
        __BuildControl__control85(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8930, 478, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9408, 177, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlUserDetails1() As interface_base_usercontrols_userdetails_ascx
        Dim __ctrl As New interface_base_usercontrols_userdetails_ascx()
        UserDetails1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "UserDetails1"
        __ctrl.NewUserMode = True
        __ctrl.Visible = False
        __ctrl.DisplayToolBar = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9585, 110, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9695, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelServiceOwner() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelServiceOwner = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelServiceOwner"
        Dim literal1 As System.Web.UI.LiteralControl = __BuildControl__control76()
        Dim userOptionsRow As System.Web.UI.HtmlControls.HtmlTableRow
        Dim literal2 As System.Web.UI.LiteralControl
        Dim serviceOwnerRow As System.Web.UI.HtmlControls.HtmlTableRow
        Dim literal3 As System.Web.UI.LiteralControl
        Dim userDetailsControl As interface_base_usercontrols_userdetails_ascx
        Dim literal4 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(literal1)
        userOptionsRow = __BuildControlTRUserOptions()
        __parser.AddParsedSubObject(userOptionsRow)
        literal2 = __BuildControl__control84()
        __parser.AddParsedSubObject(literal2)
        serviceOwnerRow = __BuildControlTRServiceOwner()
        __parser.AddParsedSubObject(serviceOwnerRow)
        literal3 = __BuildControl__control92()
        __parser.AddParsedSubObject(literal3)
        userDetailsControl = __BuildControlUserDetails1()
        __parser.AddParsedSubObject(userDetailsControl)
        literal4 = __BuildControl__control93()
        __parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8058, 1666, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9724, 6, True})
        Return __ctrl
    End Function
End Class
End Namespace
