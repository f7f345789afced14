Option Strict On
Option Explicit On

Namespace ASP
Partial Public Class interface_gamehosting_usercontrols_serviceactions_ascx
    Inherits Global.Web.GameHosting.ServiceActions

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRadioButtonDeleteTime() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RadioButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.RadioButton()
        Me.RadioButtonDeleteTime = __ctrl
        __ctrl.SkinID = "RadioButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadioButtonDeleteTime"
        __ctrl.GroupName = "CreateSchedule"
        __ctrl.Text = "At the specified time"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23360, 165, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control95() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23525, 162, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelDeleteTime() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDeleteTime = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDeleteTime"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Deletion Time:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23687, 134, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control96() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23821, 110, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlDateTimeDeletionTime() As interface_base_usercontrols_objectselection_datetime_ascx
        Dim __ctrl As interface_base_usercontrols_objectselection_datetime_ascx
        __ctrl = New interface_base_usercontrols_objectselection_datetime_ascx()
        Me.DateTimeDeletionTime = CType(__ctrl, Global.Web.Base.DateTimePicker)
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "DateTimeDeletionTime"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23931, 57, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control97() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""Centered"" colspan=""2"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 23988, 330, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlButtonDeleteService() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
        __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonDeleteService = __ctrl
        __ctrl.SkinID = "DeleteButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonDeleteService"
        __ctrl.Text = "Delete"
        __ctrl.ConfirmMessage = "Are you sure you want to delete this service?"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24318, 161, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control98() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24479, 98, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPanelDeleteSchedule() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
        __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelDeleteSchedule = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelDeleteSchedule"
        __ctrl.Visible = False
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control92()
        Dim __ctrl10 As interface_base_usercontrols_objectselection_datetime_ascx
        Dim __ctrl11 As System.Web.UI.LiteralControl
        Dim __ctrl12 As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl13 As System.Web.UI.LiteralControl
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl5 As System.Web.UI.LiteralControl
        Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim __ctrl7 As System.Web.UI.LiteralControl
        Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl9 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelScheduleDeletion()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control93()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlRadioButtonDeleteNow()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control94()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControlRadioButtonDeleteTime()
        __parser.AddParsedSubObject(__ctrl6)
        __ctrl7 = Me.__BuildControl__control95()
        __parser.AddParsedSubObject(__ctrl7)
        __ctrl8 = Me.__BuildControlLabelDeleteTime()
        __parser.AddParsedSubObject(__ctrl8)
        __ctrl9 = Me.__BuildControl__control96()
        __parser.AddParsedSubObject(__ctrl9)
        __ctrl10 = Me.__BuildControlDateTimeDeletionTime()
        __parser.AddParsedSubObject(__ctrl10)
        __ctrl11 = Me.__BuildControl__control97()
        __parser.AddParsedSubObject(__ctrl11)
        __ctrl12 = Me.__BuildControlButtonDeleteService()
        __parser.AddParsedSubObject(__ctrl12)
        __ctrl13 = Me.__BuildControl__control98()
        __parser.AddParsedSubObject(__ctrl13)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 22523, 2073, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control99() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24596, 125, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderDeleteService() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderDeleteService = __ctrl
        __ctrl.ID = "PlaceHolderDeleteService"
        __ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,3,0,128})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,7,16,1})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,18,16,2})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,7,32,129})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,18,32,130})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,-1,64,1024})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,7,32,2049})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,18,32,2050})"
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control90()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl5 As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl6 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLinkButtonDeleteService()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control91()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLabelDeleteHint()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControlPanelDeleteSchedule()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControl__control99()
        __parser.AddParsedSubObject(__ctrl6)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 21535, 3211, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control100() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "        <tr>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24982, 73, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLinkButtonDetachService() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
        Me.LinkButtonDetachService = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonDetachService"
        __ctrl.EnableViewState = False
        __ctrl.Text = "[ Detach ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25055, 153, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control101() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td class=""FieldValue Top"">" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25208, 78, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelDetachHint() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDetachHint = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDetachHint"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Delete this service from the DATABASE ONLY."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25286, 163, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control102() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""FieldName""></td>" & vbCrLf & "                            <td class=""FieldValue"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25540, 385, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabelDetachWarning() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDetachWarning = __ctrl
        __ctrl.SkinID = "ErrorLabel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDetachWarning"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Only use this feature if the master/remote is permanently offline."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25925, 194, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control103() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26119, 336, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlButtonDetachService() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button
        __ctrl = New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonDetachService = __ctrl
        __ctrl.SkinID = "DeleteButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonDetachService"
        __ctrl.Text = "Detach"
        __ctrl.ConfirmMessage = "Are you sure you want to delete this service from the database?"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26455, 179, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control104() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26634, 114, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPanelDetachService() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel
        __ctrl = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelDetachService = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelDetachService"
        __ctrl.Visible = False
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control102()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl5 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLabelDetachWarning()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control103()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlButtonDetachService()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control104()
        __parser.AddParsedSubObject(__ctrl5)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 25467, 1300, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control105() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 26767, 153, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPlaceHolderDetachService() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        Me.PlaceHolderDetachService = __ctrl
        __ctrl.ID = "PlaceHolderDetachService"
        __ctrl.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,0})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,29,0,1})({d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9,31,0,2})"
        Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control100()
        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl3 As System.Web.UI.LiteralControl
        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl5 As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl6 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControlLinkButtonDetachService()
        __parser.AddParsedSubObject(__ctrl2)
        __ctrl3 = Me.__BuildControl__control101()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControlLabelDetachHint()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControlPanelDetachService()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControl__control105()
        __parser.AddParsedSubObject(__ctrl6)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 24752, 2193, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control107() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldValue Top"">" & vbCrLf & "                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27114, 97, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control108() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCustomAction"
        __ctrl.CommandName = "CustomAction"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control108
        RemoveHandler __ctrl.Load, AddressOf Me.CustomActionLoad
        AddHandler __ctrl.Load, AddressOf Me.CustomActionLoad
        RemoveHandler __ctrl.Click, AddressOf Me.ExecuteCustomAction
        AddHandler __ctrl.Click, AddressOf Me.ExecuteCustomAction
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 27211, 884, False})
        Return __ctrl
    End Function

    Public Sub __DataBinding__control108(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim dataBindingExpressionBuilderTarget As Global.SolneZa.SDK.Web.UI.LinkButton = CType(sender, Global.SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        dataBindingExpressionBuilderTarget.ConfirmMessage = System.Convert.ToString(IIf(String.IsNullOrEmpty(CStr(System.Web.UI.DataBinder.Eval(Container, "DataItem.CustomPrompt"))), Global.SolneZa.GameHosting.SDK.Web.Resources.PostBackIconEventHandlers.CustomScriptHandler.Message_Confirm, System.Web.UI.DataBinder.Eval(Container, "DataItem.CustomPrompt")), System.Globalization.CultureInfo.CurrentCulture)
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(String.Format(LinkButton_CustomTask, System.Web.UI.DataBinder.Eval(Container, "DataItem.Name")), System.Globalization.CultureInfo.CurrentCulture)
        dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(String.Format("{0}|{1}|{2}", System.Web.UI.DataBinder.Eval(Container, "DataItem.ScriptId"), System.Web.UI.DataBinder.Eval(Container, "DataItem.ModId"), System.Web.UI.DataBinder.Eval(Container, "DataItem.GameId")), System.Globalization.CultureInfo.CurrentCulture)
        dataBindingExpressionBuilderTarget.Visible = Not CBool(System.Web.UI.DataBinder.Eval(Container, "DataItem.PromptVariables")) And Not Global.SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control109() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl
        __ctrl = New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28095, 26, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control110() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.HyperLink
        __ctrl = New Global.SolneZa.SDK.Web.UI.HyperLink()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "HyperLinkCommand"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "HyperLinkCustomActionMVC"
        __ctrl.Target = "_parent"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control110
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 28121, 955, False})
        Return __ctrl
    End Function

End Class
End Namespace
