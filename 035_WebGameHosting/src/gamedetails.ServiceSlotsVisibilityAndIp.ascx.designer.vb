Imports Web.GameHosting
Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control56() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;&nbsp;&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15190, 18, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxDisableSlotMonitoring() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxDisableSlotMonitoring = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxDisableSlotMonitoring"
        __ctrl.Text = "Disable monitoring"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15208, 117, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control57() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("  &nbsp;" & vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15325, 42, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelMinSlotsReminder() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMinSlotsReminder = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelMinSlotsReminder"
        __ctrl.CssClass = "LabelWarning"
        __ctrl.Text = ""
        __ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15367, 151, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelMaxSlotsReminder() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelMaxSlotsReminder = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.EnableViewState = False
        __ctrl.ID = "LabelMaxSlotsReminder"
        __ctrl.CssClass = "LabelWarning"
        __ctrl.Text = ""
        __ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15518, 151, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control58() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                        </tr>" & vbCrLf & _
            "                        <tr>" & vbCrLf & _
            "                            <td class=""FieldName"">" & vbCrLf & _
            "                            </td>" & vbCrLf & _
            "                            <td class=""FieldValue"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15669, 270, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRadioButtonPublic() As Global.SolneZa.SDK.Web.UI.RadioButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RadioButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.RadioButton
        Me.RadioButtonPublic = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadioButtonPublic"
        __ctrl.Text = "Public"
        __ctrl.Checked = True
        __ctrl.GroupName = "Private"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 15939, 113, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlRadioButtonPrivate() As Global.SolneZa.SDK.Web.UI.RadioButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RadioButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.RadioButton
        Me.RadioButtonPrivate = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadioButtonPrivate"
        __ctrl.Text = "Private"
        __ctrl.GroupName = "Private"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16052, 100, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control59() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;&nbsp;&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16152, 18, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxDisablePrivateMonitoring() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxDisablePrivateMonitoring = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxDisablePrivateMonitoring"
        __ctrl.Text = "Disable monitoring"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16170, 120, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control60() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                        </tr>" & vbCrLf & _
            "                        <tr>" & vbCrLf & _
            "                            <td class=""FieldName"">" & vbCrLf & _
            "                            </td>" & vbCrLf & _
            "                            <td class=""FieldValue"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16290, 270, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxBranded() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxBranded = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxBranded"
        __ctrl.Text = " Branded"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16560, 75, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control61() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;&nbsp;&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16635, 18, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxDisableBrandedMonitoring() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxDisableBrandedMonitoring = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxDisableBrandedMonitoring"
        __ctrl.Text = "Disable monitoring"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16653, 120, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control62() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                        </tr>" & vbCrLf & _
            "                        <tr>" & vbCrLf & _
            "                            <td class=""FieldName"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16773, 182, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelServiceIP() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelServiceIP = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceIP"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Server IP:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 16955, 112, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control63() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                            <td class=""FieldValue"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17067, 122, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlDropDownListServerIps() As Global.SolneZa.SDK.Web.UI.DropDownList

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList
        __ctrl = New Global.SolneZa.SDK.Web.UI.DropDownList
        Me.DropDownListServerIps = __ctrl
        __ctrl.SkinID = "DropDownList"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListServerIps"
        __ctrl.DataTextField = "IpAddress"
        __ctrl.DataValueField = "IpAddress"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17189, 202, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control64() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                        </tr>" & vbCrLf & _
            "                        <tr>" & vbCrLf & _
            "                            <td class=""FieldName"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17391, 182, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelServiceGamePort() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelServiceGamePort = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceGamePort"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Game Port:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17573, 118, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control65() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                            <td class=""FieldValue"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17691, 122, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control66(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)

        __ctrl.AllowRounding = True

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlNumericTextBoxServiceGamePort() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxServiceGamePort = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceGamePort"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "The game port used by the service."
        Me.__BuildControl__control66(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 17813, 304, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control67() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18117, 34, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLinkButtonCheckGamePort() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonCheckGamePort = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckGamePort"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18151, 128, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control68() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                        </tr>" & vbCrLf & _
            "                        <tr>" & vbCrLf & _
            "                            <td class=""FieldName"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18279, 182, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelServiceQueryPort() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelServiceQueryPort = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceQueryPort"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Query Port:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18461, 137, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control69() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                            <td class=""FieldValue"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18598, 122, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control70(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)

        __ctrl.AllowRounding = True

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlNumericTextBoxServiceQueryPort() As Global.SolneZa.SDK.Web.UI.NumericTextBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.NumericTextBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.NumericTextBox
        Me.NumericTextBoxServiceQueryPort = __ctrl
        __ctrl.SkinID = "NumericTextBoxUInt"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "NumericTextBoxServiceQueryPort"
        __ctrl.EmptyMessage = "0"
        __ctrl.ToolTip = "The query port used by the service."
        Me.__BuildControl__control70(__ctrl.NumberFormat)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 18720, 306, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control71() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19026, 34, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLinkButtonCheckQueryPort() As Global.SolneZa.SDK.Web.UI.LinkButton

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.LinkButton
        __ctrl = New Global.SolneZa.SDK.Web.UI.LinkButton
        Me.LinkButtonCheckQueryPort = __ctrl
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonCheckQueryPort"
        __ctrl.Text = "[ Check ]"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19060, 129, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control72() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                &nbsp;&nbsp;&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19189, 52, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlCheckBoxDisableQueryMonitoring() As Global.SolneZa.SDK.Web.UI.CheckBox

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox
        __ctrl = New Global.SolneZa.SDK.Web.UI.CheckBox
        Me.CheckBoxDisableQueryMonitoring = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxDisableQueryMonitoring"
        __ctrl.Text = "Disable monitoring"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19241, 118, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control73() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                        </tr>" & vbCrLf & _
            "                        <tr>" & vbCrLf & _
            "                            <td class=""FieldName"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19359, 182, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlLabelServiceRconPort() As Global.SolneZa.SDK.Web.UI.Label

        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label
        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelServiceRconPort = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelServiceRconPort"
        __ctrl.EnableViewState = False
        __ctrl.Text = "RCon Port:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19541, 135, False})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control74() As Global.System.Web.UI.LiteralControl

        Dim __ctrl As Global.System.Web.UI.LiteralControl
        __ctrl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & _
            "                            <td class=""FieldValue"">" & vbCrLf & _
            "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 19676, 122, True})

        Return __ctrl

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control75(ByVal __ctrl As Global.Telerik.Web.UI.NumberFormatSettings)

        __ctrl.AllowRounding = True

    End Sub

End Class
End Namespace
