Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_usermassmailer_ascx
    Inherits Global.Web.Base.UserMassMailer

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserMassMailer.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"" valign=""top"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 123, 47, True})
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        End If
        Return Nothing
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelUserStatus() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelUserStatus = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelUserStatus"
        __ctrl.EnableViewState = False
        __ctrl.Text = "User Status:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 170, 132, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 302, 44, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlListBoxUserStatus() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.ListBox = New Global.SolneZa.SDK.Web.UI.ListBox()
        Me.ListBoxUserStatus = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "min-width:300px")
        __ctrl.ID = "ListBoxUserStatus"
        __ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        __ctrl.Rows = 2
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 346, 169, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"" valign=""top"">")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 515, 59, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelUserRole() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelUserRole = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelUserRole"
        __ctrl.EnableViewState = False
        __ctrl.Text = "User Role:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 574, 128, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 702, 44, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlListBoxUserRole() As Global.SolneZa.SDK.Web.UI.ListBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.ListBox = New Global.SolneZa.SDK.Web.UI.ListBox()
        Me.ListBoxUserRole = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "min-width:300px")
        __ctrl.ID = "ListBoxUserRole"
        __ctrl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        __ctrl.Rows = 8
        __ctrl.DataValueField = "RoleId"
        __ctrl.DataTextField = "Name"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 746, 212, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl("</td>" & vbCrLf & "</tr>")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 958, 12, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_usermassmailer_ascx)
        Dim literal2 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim labelUserStatusCtrl As Global.SolneZa.SDK.Web.UI.Label
        Dim literal3 As System.Web.UI.LiteralControl
        Dim listBoxUserStatusCtrl As Global.SolneZa.SDK.Web.UI.ListBox
        Dim literal4 As System.Web.UI.LiteralControl
        Dim labelUserRoleCtrl As Global.SolneZa.SDK.Web.UI.Label
        Dim literal5 As System.Web.UI.LiteralControl
        Dim listBoxUserRoleCtrl As Global.SolneZa.SDK.Web.UI.ListBox
        Dim literal6 As System.Web.UI.LiteralControl
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(literal2)
        labelUserStatusCtrl = Me.__BuildControlLabelUserStatus()
        __parser.AddParsedSubObject(labelUserStatusCtrl)
        literal3 = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(literal3)
        listBoxUserStatusCtrl = Me.__BuildControlListBoxUserStatus()
        __parser.AddParsedSubObject(listBoxUserStatusCtrl)
        literal4 = Me.__BuildControl__control4()
        __parser.AddParsedSubObject(literal4)
        labelUserRoleCtrl = Me.__BuildControlLabelUserRole()
        __parser.AddParsedSubObject(labelUserRoleCtrl)
        literal5 = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(literal5)
        listBoxUserRoleCtrl = Me.__BuildControlListBoxUserRole()
        __parser.AddParsedSubObject(listBoxUserRoleCtrl)
        literal6 = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(literal6)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
