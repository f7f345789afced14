Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_teamspeakserviceactions_ascx
    Inherits Global.Web.GameHosting.TeamSpeakServiceActions

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDeleteHint() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDeleteHint = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDeleteHint"
        ctrl.EnableViewState = False
        Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control101()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19520, 142, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control102() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19750, 329, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelScheduleDeletion() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelScheduleDeletion = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelScheduleDeletion"
        ctrl.EnableViewState = False
        ctrl.Text = "Delete:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20079, 133, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control103() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20212, 110, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonDeleteNow() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonDeleteNow = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonDeleteNow"
        ctrl.Checked = True
        ctrl.GroupName = "CreateSchedule"
        ctrl.Text = "Now"
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20322, 161, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control104() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20483, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonDeleteTime() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonDeleteTime = ctrl
        ctrl.SkinID = "RadioButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadioButtonDeleteTime"
        ctrl.GroupName = "CreateSchedule"
        ctrl.Text = "At the specified time"
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20513, 165, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control105() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20678, 162, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDeleteTime() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDeleteTime = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDeleteTime"
        ctrl.EnableViewState = False
        ctrl.Text = "Deletion Time:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 20840, 134, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control106() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20974, 110, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDateTimeDeletionTime() As interface_base_usercontrols_objectselection_datetime_ascx
        Dim ctrl As New interface_base_usercontrols_objectselection_datetime_ascx()
        Me.DateTimeDeletionTime = CType(ctrl, Global.Web.Base.DateTimePicker)
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "DateTimeDeletionTime"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21084, 57, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control107() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""Centered"" colspan=""2"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21141, 330, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonDeleteService() As Global.SolneZa.SDK.Web.UI.Button
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonDeleteService = ctrl
        ctrl.SkinID = "DeleteButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonDeleteService"
        ctrl.Text = "Delete"
        ctrl.ConfirmMessage = "Are you sure you want to delete this Teamspeak service?"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21471, 171, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control108() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21642, 98, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelDeleteSchedule() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelDeleteSchedule = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelDeleteSchedule"
        ctrl.Visible = False
        Dim tableStart As System.Web.UI.LiteralControl = Me.__BuildControl__control102()
        Dim dateTimePicker As interface_base_usercontrols_objectselection_datetime_ascx
        Dim beforeButton As System.Web.UI.LiteralControl
        Dim deleteButton As Global.SolneZa.SDK.Web.UI.Button
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim scheduleLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim afterScheduleLabel As System.Web.UI.LiteralControl
        Dim deleteNowRadio As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim betweenRadios As System.Web.UI.LiteralControl
        Dim deleteTimeRadio As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim afterRadios As System.Web.UI.LiteralControl
        Dim deleteTimeLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim afterDeleteTimeLabel As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        scheduleLabel = Me.__BuildControlLabelScheduleDeletion()
        parser.AddParsedSubObject(scheduleLabel)
        afterScheduleLabel = Me.__BuildControl__control103()
        parser.AddParsedSubObject(afterScheduleLabel)
        deleteNowRadio = Me.__BuildControlRadioButtonDeleteNow()
        parser.AddParsedSubObject(deleteNowRadio)
        betweenRadios = Me.__BuildControl__control104()
        parser.AddParsedSubObject(betweenRadios)
        deleteTimeRadio = Me.__BuildControlRadioButtonDeleteTime()
        parser.AddParsedSubObject(deleteTimeRadio)
        afterRadios = Me.__BuildControl__control105()
        parser.AddParsedSubObject(afterRadios)
        deleteTimeLabel = Me.__BuildControlLabelDeleteTime()
        parser.AddParsedSubObject(deleteTimeLabel)
        afterDeleteTimeLabel = Me.__BuildControl__control106()
        parser.AddParsedSubObject(afterDeleteTimeLabel)
        dateTimePicker = Me.__BuildControlDateTimeDeletionTime()
        parser.AddParsedSubObject(dateTimePicker)
        beforeButton = Me.__BuildControl__control107()
        parser.AddParsedSubObject(beforeButton)
        deleteButton = Me.__BuildControlButtonDeleteService()
        parser.AddParsedSubObject(deleteButton)
        tableEnd = Me.__BuildControl__control108()
        parser.AddParsedSubObject(tableEnd)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 19676, 2083, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control109() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21759, 125, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderDeleteService() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderDeleteService = ctrl
        ctrl.ID = "PlaceHolderDeleteService"
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,256})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,22,16,4})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,22,32,260})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,8196})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,22,32,16388})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,-1,0,8192})"
        Dim rowStart As System.Web.UI.LiteralControl = Me.__BuildControl__control98()
        Dim deleteLink As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim betweenCells As System.Web.UI.LiteralControl
        Dim deleteHint As Global.SolneZa.SDK.Web.UI.Label
        Dim schedulePanel As Global.SolneZa.SDK.Web.UI.Panel
        Dim rowEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(rowStart)
        deleteLink = Me.__BuildControlLinkButtonDeleteService()
        parser.AddParsedSubObject(deleteLink)
        betweenCells = Me.__BuildControl__control100()
        parser.AddParsedSubObject(betweenCells)
        deleteHint = Me.__BuildControlLabelDeleteHint()
        parser.AddParsedSubObject(deleteHint)
        schedulePanel = Me.__BuildControlPanelDeleteSchedule()
        parser.AddParsedSubObject(schedulePanel)
        rowEnd = Me.__BuildControl__control109()
        parser.AddParsedSubObject(rowEnd)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 18815, 3094, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control110() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldValue Top"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22051, 85, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonDetachService() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonDetachService = ctrl
        ctrl.SkinID = "LinkButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LinkButtonDetachService"
        ctrl.EnableViewState = False
        ctrl.Text = "[ Detach ]"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22136, 153, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control111() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue Top"">" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22289, 90, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control112() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("Delete this Teamspeak service from the DATABASE ONLY.")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22472, 53, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDetachHint() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDetachHint = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDetachHint"
        ctrl.EnableViewState = False
        Dim literal As System.Web.UI.LiteralControl = Me.__BuildControl__control112()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22379, 165, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control113() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName""></td>" & vbCrLf & "                                <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22639, 417, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDetachWarning() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDetachWarning = ctrl
        ctrl.SkinID = "ErrorLabel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelDetachWarning"
        ctrl.EnableViewState = False
        ctrl.Text = "Only use this feature if the Teamspeak server is permanently offline."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23056, 197, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control114() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23253, 368, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonDetachService() As Global.SolneZa.SDK.Web.UI.Button
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonDetachService = ctrl
        ctrl.SkinID = "DeleteButton"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonDetachService"
        ctrl.Text = "Detach"
        ctrl.ConfirmMessage = "Are you sure you want to delete this Teamspeak service from the database?"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 23621, 189, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control115() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23810, 130, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelDetachService() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelDetachService = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelDetachService"
        ctrl.Visible = False
        Dim tableStart As System.Web.UI.LiteralControl = Me.__BuildControl__control113()
        Dim warningLabel As Global.SolneZa.SDK.Web.UI.Label
        Dim beforeButton As System.Web.UI.LiteralControl
        Dim detachButton As Global.SolneZa.SDK.Web.UI.Button
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        warningLabel = Me.__BuildControlLabelDetachWarning()
        parser.AddParsedSubObject(warningLabel)
        beforeButton = Me.__BuildControl__control114()
        parser.AddParsedSubObject(beforeButton)
        detachButton = Me.__BuildControlButtonDetachService()
        parser.AddParsedSubObject(detachButton)
        tableEnd = Me.__BuildControl__control115()
        parser.AddParsedSubObject(tableEnd)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 22566, 1393, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control116() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23959, 181, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderDetachService() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderDetachService = ctrl
        ctrl.ID = "PlaceHolderDetachService"
        ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})"
        Dim rowStart As System.Web.UI.LiteralControl = Me.__BuildControl__control110()
        Dim detachLink As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim betweenCells As System.Web.UI.LiteralControl
        Dim detachHint As Global.SolneZa.SDK.Web.UI.Label
        Dim detachPanel As Global.SolneZa.SDK.Web.UI.Panel
        Dim rowEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(rowStart)
        detachLink = Me.__BuildControlLinkButtonDetachService()
        parser.AddParsedSubObject(detachLink)
        betweenCells = Me.__BuildControl__control111()
        parser.AddParsedSubObject(betweenCells)
        detachHint = Me.__BuildControlLabelDetachHint()
        parser.AddParsedSubObject(detachHint)
        detachPanel = Me.__BuildControlPanelDetachService()
        parser.AddParsedSubObject(detachPanel)
        rowEnd = Me.__BuildControl__control116()
        parser.AddParsedSubObject(rowEnd)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 21915, 2250, False})
        Return ctrl
    End Function
End Class
End Namespace
