Option Strict On
Option Explicit On


Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_mailtemplates_ascx
        Inherits Global.Web.Base.MailTemplates1

        Private Shared __initialized As Boolean
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/MailTemplates.ascx"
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
        Private Function __BuildControlGridMailTemplates() As interface_base_usercontrols_grid_grid_ascx
            Dim b As New interface_base_usercontrols_grid_grid_ascx()
            GridMailTemplates = b
            b.InitializeAsUserControl(Me.Page)
            b.ID = "GridMailTemplates"
            b.DataSourceClass = "SolneZa.SDK.Objects.CustomMailTemplate"
            b.CanAddNew = False
            b.EnableGrouping = False
            b.EnablePaging = False
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 250, 175, False})
            Return b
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

        Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim b As New System.Web.UI.LiteralControl(vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 549, 326, True})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelBaseTemplate() As SolneZa.SDK.Web.UI.Label
            Dim b As New SolneZa.SDK.Web.UI.Label()
            LabelBaseTemplate = b
            b.SkinID = "Label"
            b.ApplyStyleSheetSkin(Me.Page)
            b.ID = "LabelBaseTemplate"
            b.Text = "Based On:"
            b.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 875, 131, False})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim b As New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 1006, 98, True})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListBaseTemplates() As SolneZa.SDK.Web.UI.DropDownList
            Dim b As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListBaseTemplates = b
            b.SkinID = "DropDownList"
            b.ApplyStyleSheetSkin(Me.Page)
            b.ID = "DropDownListBaseTemplates"
            b.DataValueField = "UniqueKeyValue"
            b.DataTextField = "Name"
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 1104, 172, False})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim b As New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""Centered"" colspan=""2"">" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 1276, 294, True})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonNew() As SolneZa.SDK.Web.UI.LinkButton
            Dim b As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonNew = b
            b.SkinID = "LinkButton"
            b.ApplyStyleSheetSkin(Me.Page)
            b.ID = "LinkButtonNew"
            b.Text = "[ New ]"
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 1570, 116, False})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim b As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 1686, 26, True})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkCancel() As SolneZa.SDK.Web.UI.HyperLink
            Dim b As New SolneZa.SDK.Web.UI.HyperLink()
            HyperLinkCancel = b
            b.SkinID = "HyperLinkCommand"
            b.ApplyStyleSheetSkin(Me.Page)
            b.ID = "HyperLinkCancel"
            b.NavigateUrl = "javascript: void ShowNewMailTemplateDialog();"
            b.Text = "[ Cancel ]"
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 1712, 214, False})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim b As New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 1926, 228, True})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelNewMailTemplate() As SolneZa.SDK.Web.UI.Panel
            Dim b As New SolneZa.SDK.Web.UI.Panel()
            PanelNewMailTemplate = b
            b.ApplyStyleSheetSkin(Me.Page)
            b.ID = "PanelNewMailTemplate"
            b.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
            Dim parser As System.Web.UI.IParserAccessor = b
            parser.AddParsedSubObject(Me.__BuildControl__control2())
            parser.AddParsedSubObject(Me.__BuildControlLabelBaseTemplate())
            parser.AddParsedSubObject(Me.__BuildControl__control3())
            parser.AddParsedSubObject(Me.__BuildControlDropDownListBaseTemplates())
            parser.AddParsedSubObject(Me.__BuildControl__control4())
            parser.AddParsedSubObject(Me.__BuildControlLinkButtonNew())
            parser.AddParsedSubObject(Me.__BuildControl__control5())
            parser.AddParsedSubObject(Me.__BuildControlHyperLinkCancel())
            parser.AddParsedSubObject(Me.__BuildControl__control6())
            Me.__PageInspector_SetTraceData(New Object() {b, Nothing, 437, 1736, False})
            Return b
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_mailtemplates_ascx)
            Dim grid As interface_base_usercontrols_grid_grid_ascx = Me.__BuildControlGridMailTemplates()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(grid)
            Dim panel As SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelNewMailTemplate()
            parser.AddParsedSubObject(panel)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplates.ascx", 191, 59, True})
            __w.Write(vbCrLf & "<div style=""width:100%;height:100%;position:relative;"">" & vbCrLf)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(0).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplates.ascx", 425, 12, True})
            __w.Write(vbCrLf & "    " & vbCrLf & "    ")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            parameterContainer.Controls(1).RenderControl(__w)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplates.ascx", 2173, 123, True})
            __w.Write(vbCrLf & "</div>" & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function ShowNewMailTemplateDialog() {" & vbCrLf & "        SolneZa.LayoutManager.fade('")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplates.ascx", 2296, 35, False})
            __w.Write(PanelNewMailTemplate.ClientID)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/MailTemplates.ascx", 2331, 21, True})
            __w.Write("');" & vbCrLf & "    }" & vbCrLf & "</script>")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace

Namespace __ASP
    Friend Class FastObjectFactory_app_web_mailtemplates_ascx_db696651
        Private Sub New()
        End Sub

        Public Shared Function Create_ASP_interface_base_usercontrols_mailtemplates_ascx() As Object
            Return New Global.ASP.interface_base_usercontrols_mailtemplates_ascx()
        End Function
    End Class
End Namespace
