Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_processscript_ascx
    Inherits Global.ProcessScript

    Private Shared __initialized As Boolean
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ProcessScript.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return DirectCast(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<tr>" & vbCrLf & "    <td class=""FieldName"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 226, 44, True})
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
    Private Function __BuildControlLabelScript() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelScript = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelScript"
        label.Text = "Script:"
        label.EnableViewState = False
        Me.__PageInspector_SetTraceData(New Object() {label, Nothing, 270, 123, False})
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    <td class=""FieldValue"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 393, 50, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListScript() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListScript = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListScript"
        dropDown.AutoPostBack = True
        dropDown.DataTextField = "Name"
        dropDown.DataValueField = "ScriptId"
        Me.__PageInspector_SetTraceData(New Object() {dropDown, Nothing, 443, 179, False})
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 622, 30, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        <table cellpadding=""0"" cellspacing=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 702, 191, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFormViewer1() As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim viewer As New interface_base_usercontrols_dynamicforms_formviewer_ascx()
        FormViewer1 = viewer
        viewer.InitializeAsUserControl(Me.Page)
        viewer.ID = "FormViewer1"
        Me.__PageInspector_SetTraceData(New Object() {viewer, Nothing, 893, 50, False})
        Return viewer
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 943, 215, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelConfig() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelConfig = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelConfig"
        Dim tableStart As System.Web.UI.LiteralControl = __BuildControl__control5()
        Dim viewer As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(tableStart)
        viewer = __BuildControlFormViewer1()
        parser.AddParsedSubObject(viewer)
        tableEnd = __BuildControl__control6()
        parser.AddParsedSubObject(tableEnd)
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 652, 525, False})
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "</tr>")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 1177, 7, True})
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_processscript_ascx)
        Dim rowStart As System.Web.UI.LiteralControl = __BuildControl__control2()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim cellBreak As System.Web.UI.LiteralControl
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim rowBreak As System.Web.UI.LiteralControl
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim rowEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(rowStart)
        label = __BuildControlLabelScript()
        parser.AddParsedSubObject(label)
        cellBreak = __BuildControl__control3()
        parser.AddParsedSubObject(cellBreak)
        dropDown = __BuildControlDropDownListScript()
        parser.AddParsedSubObject(dropDown)
        rowBreak = __BuildControl__control4()
        parser.AddParsedSubObject(rowBreak)
        panel = __BuildControlPanelConfig()
        parser.AddParsedSubObject(panel)
        rowEnd = __BuildControl__control7()
        parser.AddParsedSubObject(rowEnd)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
