Imports Web.GameHosting
Imports System.Web.UI

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_gamedetails_ascx
    Inherits Global.Web.GameHosting.GameDetails

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort9Expression() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort9Expression = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort9Expression"
        ctrl.MaxLength = 255
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
        ctrl.ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 180403, 271, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1219() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 180674, 162, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCustomPort10Expression() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCustomPort10Expression = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCustomPort10Expression"
        ctrl.EnableViewState = False
        ctrl.Text = "Custom Port 10 Expression:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 180836, 158, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1220() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 180994, 110, True})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCustomPort10Expression() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxCustomPort10Expression = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxCustomPort10Expression"
        ctrl.MaxLength = 255
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "window.SelectedExpressionField=this.id")
        ctrl.ToolTip = "Use the custom port expressions for any additional ports that require a special formula."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 181104, 272, False})
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control1221() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 181376, 255, True})
        Return ctrl
    End Function
End Class
End Namespace
