Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_support_usercontrols_subuserdetails_ascx
    Inherits Global.Web.Support.SubUserDetails

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Support/UserControls/SubUserDetails.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 181, 263, True})
        Return literal
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxViewSupportTickets() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxViewSupportTickets = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxViewSupportTickets"
        checkBox.Text = "View support tickets"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 444, 116, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 560, 130, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxCreateSupportTickets() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxCreateSupportTickets = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxCreateSupportTickets"
        checkBox.Text = "Create/update support tickets"
        Me.__PageInspector_SetTraceData(New Object() {checkBox, Nothing, 690, 127, False})
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 817, 131, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        Dim literal2 As System.Web.UI.LiteralControl = __BuildControl__control2()
        Dim viewCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literal3 As System.Web.UI.LiteralControl
        Dim createCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literal4 As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(literal2)
        viewCheckBox = __BuildControlCheckBoxViewSupportTickets()
        parser.AddParsedSubObject(viewCheckBox)
        literal3 = __BuildControl__control3()
        parser.AddParsedSubObject(literal3)
        createCheckBox = __BuildControlCheckBoxCreateSupportTickets()
        parser.AddParsedSubObject(createCheckBox)
        literal4 = __BuildControl__control4()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 128, 839, False})
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_support_usercontrols_subuserdetails_ascx)
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(panel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
