Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gamemailtemplates_ascx
    Inherits Global.Web.GameHosting.GameMailTemplates1

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameMailTemplates.ascx"
        If Not interface_gamehosting_usercontrols_gamemailtemplates_ascx.__initialized Then
            interface_gamehosting_usercontrols_gamemailtemplates_ascx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''SupportAutoEvents property.
    '''</summary>
    '''<remarks>
    '''Auto-events are disabled by default for performance. To enable auto-events, remove the
    '''property or change its value to true.
    '''</remarks>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadSpell1() As Global.Telerik.Web.UI.RadSpell
        Dim __ctrl As Global.Telerik.Web.UI.RadSpell = New Global.Telerik.Web.UI.RadSpell()
        Me.RadSpell1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadSpell1"
        __ctrl.SpellCheckProviderTypeName = "SolneZa.SDK.Web.GoogleSpellCheckProvider, SolneZa.SDK.Web"
        __ctrl.ButtonType = CType(0, Global.Telerik.Web.UI.ButtonType)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 457, 155, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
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

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 612, 2, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 707, 21, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabInstallTemplate() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        Me.TabInstallTemplate = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Text = "Install Template"
        __ctrl.PageViewID = "PageViewInstallTemplate"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabInstallTemplate")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 938, 151, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabReinstallTemplate() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab = New Global.Telerik.Web.UI.RadTab()
        Me.TabReinstallTemplate = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Text = "Reinstall Template"
        __ctrl.PageViewID = "PageViewReinstallTemplate"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabReinstallTemplate")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1107, 157, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        Dim installTab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabInstallTemplate()
        __ctrl.Add(installTab)
        Dim reinstallTab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabReinstallTemplate()
        __ctrl.Add(reinstallTab)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripMailTemplates() As Global.Telerik.Web.UI.RadTabStrip
        Dim __ctrl As Global.Telerik.Web.UI.RadTabStrip = New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStripMailTemplates = __ctrl
        __ctrl.SkinID = "RadTabStrip"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadTabStripMailTemplates"
        __ctrl.MultiPageID = "RadMultiPageTemplates"
        __ctrl.SelectedIndex = 0
        __ctrl.ValidationGroup = "MailTemplate"
        Me.__BuildControl__control4(__ctrl.Tabs)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 728, 589, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1317, 10, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx = New Global.ASP.interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "TabToolBar1"
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1327, 50, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""overflow:hidden;"">" & vbCrLf & "    ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1377, 54, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1535, 10, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName""></td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1647, 361, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableCustomInstallTemplate() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableCustomInstallTemplate = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxEnableCustomInstallTemplate"
        __ctrl.Text = "Enable this custom install template"
        __ctrl.ToolTip = "Enable this game's custom install email template. If disabled, the new game server email template under <b>System > General Settings > Mail Server and Templates</b> will be sent."
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2008, 349, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2357, 46, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMailTemplateUserInstall() As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_mailtemplate_ascx = New Global.ASP.interface_base_usercontrols_mailtemplate_ascx()
        Me.MailTemplateUserInstall = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "MailTemplateUserInstall"
        __ctrl.TemplateTitle = "User Template"
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2403, 94, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2497, 18, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMailTemplateAdminInstall() As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_mailtemplate_ascx = New Global.ASP.interface_base_usercontrols_mailtemplate_ascx()
        Me.MailTemplateAdminInstall = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "MailTemplateAdminInstall"
        __ctrl.TemplateTitle = "Admin Template"
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2515, 96, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2611, 18, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As Global.ASP.interface_base_usercontrols_recordinformation_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_recordinformation_ascx = New Global.ASP.interface_base_usercontrols_recordinformation_ascx()
        Me.RecordInformation1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "RecordInformation1"
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2629, 86, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2715, 173, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewInstallTemplate() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewInstallTemplate = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewInstallTemplate"
        __ctrl.Selected = True
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control8()
        Dim enableCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfterCheckBox As Global.System.Web.UI.LiteralControl
        Dim userTemplate As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim literalAfterUserTemplate As Global.System.Web.UI.LiteralControl
        Dim adminTemplate As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim literalAfterAdminTemplate As Global.System.Web.UI.LiteralControl
        Dim recordInformation As Global.ASP.interface_base_usercontrols_recordinformation_ascx
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(openingLiteral)
        enableCheckBox = Me.__BuildControlCheckBoxEnableCustomInstallTemplate()
        __parser.AddParsedSubObject(enableCheckBox)
        literalAfterCheckBox = Me.__BuildControl__control9()
        __parser.AddParsedSubObject(literalAfterCheckBox)
        userTemplate = Me.__BuildControlMailTemplateUserInstall()
        __parser.AddParsedSubObject(userTemplate)
        literalAfterUserTemplate = Me.__BuildControl__control10()
        __parser.AddParsedSubObject(literalAfterUserTemplate)
        adminTemplate = Me.__BuildControlMailTemplateAdminInstall()
        __parser.AddParsedSubObject(adminTemplate)
        literalAfterAdminTemplate = Me.__BuildControl__control11()
        __parser.AddParsedSubObject(literalAfterAdminTemplate)
        recordInformation = Me.__BuildControlRecordInformation1()
        __parser.AddParsedSubObject(recordInformation)
        closingLiteral = Me.__BuildControl__control12()
        __parser.AddParsedSubObject(closingLiteral)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1545, 1365, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2910, 10, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName""></td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 3008, 361, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableCustomReinstallTemplate() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.CheckBox = New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableCustomReinstallTemplate = __ctrl
        __ctrl.SkinID = "CheckBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "CheckBoxEnableCustomReinstallTemplate"
        __ctrl.Text = "Enable this custom reinstall template"
        __ctrl.ToolTip = "Enable this game's custom reinstall email template. If disabled, the game server reinstalled email template under <b>System Settings > Mail Server and Templates</b> will be sent."
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 3369, 353, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 3722, 46, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMailTemplateUserReinstall() As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_mailtemplate_ascx = New Global.ASP.interface_base_usercontrols_mailtemplate_ascx()
        Me.MailTemplateUserReinstall = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "MailTemplateUserReinstall"
        __ctrl.TemplateTitle = "User Template"
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 3768, 96, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 3864, 18, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMailTemplateAdminReinstall() As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_mailtemplate_ascx = New Global.ASP.interface_base_usercontrols_mailtemplate_ascx()
        Me.MailTemplateAdminReinstall = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "MailTemplateAdminReinstall"
        __ctrl.TemplateTitle = "Admin Template"
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 3882, 98, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 3980, 173, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewReinstallTemplate() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewReinstallTemplate = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewReinstallTemplate"
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control14()
        Dim enableCheckBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim literalAfterCheckBox As Global.System.Web.UI.LiteralControl
        Dim userTemplate As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim literalAfterUserTemplate As Global.System.Web.UI.LiteralControl
        Dim adminTemplate As Global.ASP.interface_base_usercontrols_mailtemplate_ascx
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(openingLiteral)
        enableCheckBox = Me.__BuildControlCheckBoxEnableCustomReinstallTemplate()
        __parser.AddParsedSubObject(enableCheckBox)
        literalAfterCheckBox = Me.__BuildControl__control15()
        __parser.AddParsedSubObject(literalAfterCheckBox)
        userTemplate = Me.__BuildControlMailTemplateUserReinstall()
        __parser.AddParsedSubObject(userTemplate)
        literalAfterUserTemplate = Me.__BuildControl__control16()
        __parser.AddParsedSubObject(literalAfterUserTemplate)
        adminTemplate = Me.__BuildControlMailTemplateAdminReinstall()
        __parser.AddParsedSubObject(adminTemplate)
        closingLiteral = Me.__BuildControl__control17()
        __parser.AddParsedSubObject(closingLiteral)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 2920, 1255, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 4175, 6, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageTemplates() As Global.Telerik.Web.UI.RadMultiPage
        Dim __ctrl As Global.Telerik.Web.UI.RadMultiPage = New Global.Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageTemplates = __ctrl
        __ctrl.SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadMultiPageTemplates"
        __ctrl.SelectedIndex = 0
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control7()
        Dim installPageView As Global.Telerik.Web.UI.RadPageView
        Dim literalBetweenViews As Global.System.Web.UI.LiteralControl
        Dim reinstallPageView As Global.Telerik.Web.UI.RadPageView
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(openingLiteral)
        installPageView = Me.__BuildControlPageViewInstallTemplate()
        __parser.AddParsedSubObject(installPageView)
        literalBetweenViews = Me.__BuildControl__control13()
        __parser.AddParsedSubObject(literalBetweenViews)
        reinstallPageView = Me.__BuildControlPageViewReinstallTemplate()
        __parser.AddParsedSubObject(reinstallPageView)
        closingLiteral = Me.__BuildControl__control18()
        __parser.AddParsedSubObject(closingLiteral)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 1431, 2773, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 4204, 14, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = __ctrl
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = True
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control3()
        Dim tabStrip As Global.Telerik.Web.UI.RadTabStrip
        Dim literalAfterTabStrip As Global.System.Web.UI.LiteralControl
        Dim toolBar As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        Dim literalAfterToolBar As Global.System.Web.UI.LiteralControl
        Dim multiPage As Global.Telerik.Web.UI.RadMultiPage
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(openingLiteral)
        tabStrip = Me.__BuildControlRadTabStripMailTemplates()
        __parser.AddParsedSubObject(tabStrip)
        literalAfterTabStrip = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(literalAfterTabStrip)
        toolBar = Me.__BuildControlTabToolBar1()
        __parser.AddParsedSubObject(toolBar)
        literalAfterToolBar = Me.__BuildControl__control6()
        __parser.AddParsedSubObject(literalAfterToolBar)
        multiPage = Me.__BuildControlRadMultiPageTemplates()
        __parser.AddParsedSubObject(multiPage)
        closingLiteral = Me.__BuildControl__control19()
        __parser.AddParsedSubObject(closingLiteral)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 614, 3623, False}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf)
        Dim traceParameters As Object() = New Object() {__ctrl, Nothing, 4237, 2, True}
        Me.__PageInspector_SetTraceData(traceParameters)
        Return __ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamemailtemplates_ascx)
        Dim spell As Global.Telerik.Web.UI.RadSpell = Me.__BuildControlRadSpell1()
        Dim literalAfterSpell As Global.System.Web.UI.LiteralControl
        Dim container As Global.SolneZa.SDK.Web.UI.Panel
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(spell)
        literalAfterSpell = Me.__BuildControl__control2()
        __parser.AddParsedSubObject(literalAfterSpell)
        container = Me.__BuildControlPanelContainer()
        __parser.AddParsedSubObject(container)
        closingLiteral = Me.__BuildControl__control20()
        __parser.AddParsedSubObject(closingLiteral)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
