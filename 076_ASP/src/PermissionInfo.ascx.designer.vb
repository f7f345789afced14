Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_base_usercontrols_permissioninfo_ascx

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<table border=""0"" style=""border-bottom:1px solid;"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td>Module:</td>" & vbCrLf & "        <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 128, 103, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListModule() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListModule = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListModule"
        ctrl.DataValueField = "module_id"
        ctrl.DataTextField = "display_name"
        ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 231, 166, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td>Flags:</td>" & vbCrLf & "        <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 397, 44, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderFlags() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderFlags = ctrl
        ctrl.ID = "PlaceHolderFlags"
        ctrl.FlagColumns = 4
        ctrl.FlagType = "SolneZa.SDK.Security.PermissionFlags, SolneZa.SDK"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 441, 163, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td rowspan=""2"">")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 604, 31, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonDeletePermission() As Global.SolneZa.SDK.Web.UI.Button
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonDeletePermission = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ButtonDeletePermission"
        ctrl.CommandName = "DeletePermission"
        ctrl.Text = "Delete Permission"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 635, 120, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td>Permission:</td>" & vbCrLf & "        <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 755, 70, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListPermission() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListPermission = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DropDownListPermission"
        ctrl.DataValueField = "permission_id"
        ctrl.DataTextField = "display_name"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 825, 154, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td>Custom Flags:</td>" & vbCrLf & "        <td>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 979, 51, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderCustomFlags() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderCustomFlags = ctrl
        ctrl.ID = "PlaceHolderCustomFlags"
        ctrl.FlagColumns = 4
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1030, 108, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td></td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1138, 47, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_permissioninfo_ascx)
        Dim control2 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(control2)
        Dim moduleList As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListModule()
        parser.AddParsedSubObject(moduleList)
        Dim control3 As System.Web.UI.LiteralControl = Me.__BuildControl__control3()
        parser.AddParsedSubObject(control3)
        Dim flags As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderFlags()
        parser.AddParsedSubObject(flags)
        Dim control4 As System.Web.UI.LiteralControl = Me.__BuildControl__control4()
        parser.AddParsedSubObject(control4)
        Dim deleteButton As Global.SolneZa.SDK.Web.UI.Button = Me.__BuildControlButtonDeletePermission()
        parser.AddParsedSubObject(deleteButton)
        Dim control5 As System.Web.UI.LiteralControl = Me.__BuildControl__control5()
        parser.AddParsedSubObject(control5)
        Dim permissionList As Global.SolneZa.SDK.Web.UI.DropDownList = Me.__BuildControlDropDownListPermission()
        parser.AddParsedSubObject(permissionList)
        Dim control6 As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
        parser.AddParsedSubObject(control6)
        Dim customFlags As Global.SolneZa.SDK.Web.UI.PlaceHolder = Me.__BuildControlPlaceHolderCustomFlags()
        parser.AddParsedSubObject(customFlags)
        Dim control7 As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
        parser.AddParsedSubObject(control7)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
