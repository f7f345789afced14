Option Strict On
Option Explicit On

Imports System.Reflection
Imports System.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_mailtemplatedetails_ascx
    Inherits Global.Web.Base.MailTemplateDetails

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/MailTemplateDetails.ascx"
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
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim ctrl As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        Me.RadAjaxManager1 = ctrl
        ctrl.ID = "RadAjaxManager1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 381, 138, False})
        Return ctrl
    End Function

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
        Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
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

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 519, 2, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadSpell1() As Global.Telerik.Web.UI.RadSpell
        Dim ctrl As New Global.Telerik.Web.UI.RadSpell()
        Me.RadSpell1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadSpell1"
        ctrl.SpellCheckProviderTypeName = "SolneZa.SDK.Web.GoogleSpellCheckProvider, SolneZa.SDK.Web"
        ctrl.ButtonType = Global.Telerik.Web.UI.ButtonType.None
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 521, 155, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 676, 2, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 771, 21, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabTemplate() As Global.Telerik.Web.UI.RadTab
        Dim ctrl As New Global.Telerik.Web.UI.RadTab()
        Me.TabTemplate = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.Text = "Mail Template"
        ctrl.PageViewID = "PageViewTemplate"
        CType(ctrl, IAttributeAccessor).SetAttribute("ID", "TabTemplate")
        ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 969, 150, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)
        Dim tab As Global.Telerik.Web.UI.RadTab = Me.__BuildControlTabTemplate()
        __ctrl.Add(tab)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTabStripMailTemplate() As Global.Telerik.Web.UI.RadTabStrip
        Dim ctrl As New Global.Telerik.Web.UI.RadTabStrip()
        Me.RadTabStripMailTemplate = ctrl
        ctrl.SkinID = "RadTabStrip"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadTabStripMailTemplate"
        ctrl.MultiPageID = "RadMultiPageTemplate"
        ctrl.SelectedIndex = 0
        Me.__BuildControl__control5(ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 792, 380, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1172, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        Me.TabToolBar1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1182, 50, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""overflow:hidden;"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1232, 58, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1393, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1502, 331, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelTemplateName() As Global.SolneZa.SDK.Web.UI.Label
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelTemplateName = ctrl
        ctrl.SkinID = "Label"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelTemplateName"
        ctrl.EnableViewState = False
        ctrl.Text = "Template Name:"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1833, 165, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1998, 98, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxTemplateName() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxTemplateName = ctrl
        ctrl.SkinID = "TextBox"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "TextBoxTemplateName"
        ctrl.MaxLength = 100
        ctrl.ToolTip = "The name used to identify the template."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2096, 164, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                        <div class=""Validator"">")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2260, 49, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidatorTemplateName() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator()
        Me.RequiredFieldValidatorTemplateName = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RequiredFieldValidatorTemplateName"
        ctrl.Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ControlToValidate = "TextBoxTemplateName"
        ctrl.ValidationGroup = "MailTemplate"
        ctrl.ErrorMessage = "The template's name is required."
        ctrl.SetFocusOnError = True
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2309, 252, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As LiteralControl
        Dim ctrl As New LiteralControl("</div>" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2561, 175, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxEnabled() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnabled = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxEnabled"
        ctrl.Text = "Enable this template"
        ctrl.ToolTip = "Disable this template if you want to prevent it from being sent."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2736, 162, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2898, 357, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxForceViewNotification() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxForceViewNotification = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "CheckBoxForceViewNotification"
        ctrl.Text = "Force user to view the message"
        ctrl.ToolTip = "If checked, the user must view the message before he can continue using the control panel."
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3255, 212, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3467, 68, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlMailTemplate() As interface_base_usercontrols_mailtemplate_ascx
        Dim ctrl As New interface_base_usercontrols_mailtemplate_ascx()
        Me.MailTemplate = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "MailTemplate"
        ctrl.TemplateTitle = ""
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3535, 70, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3605, 18, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim ctrl As New interface_base_usercontrols_recordinformation_ascx()
        Me.RecordInformation1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "RecordInformation1"
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3623, 86, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3709, 181, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewTemplate() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewTemplate = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewTemplate"
        ctrl.Selected = True
        Dim tableStart As LiteralControl = Me.__BuildControl__control9()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(tableStart)
        Dim labelTemplateName As Global.SolneZa.SDK.Web.UI.Label = Me.__BuildControlLabelTemplateName()
        parser.AddParsedSubObject(labelTemplateName)
        Dim literal10 As LiteralControl = Me.__BuildControl__control10()
        parser.AddParsedSubObject(literal10)
        Dim textBoxTemplateName As Global.SolneZa.SDK.Web.UI.TextBox = Me.__BuildControlTextBoxTemplateName()
        parser.AddParsedSubObject(textBoxTemplateName)
        Dim literal11 As LiteralControl = Me.__BuildControl__control11()
        parser.AddParsedSubObject(literal11)
        Dim validatorTemplateName As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidatorTemplateName()
        parser.AddParsedSubObject(validatorTemplateName)
        Dim literal12 As LiteralControl = Me.__BuildControl__control12()
        parser.AddParsedSubObject(literal12)
        Dim checkBoxEnabledControl As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxEnabled()
        parser.AddParsedSubObject(checkBoxEnabledControl)
        Dim literal13 As LiteralControl = Me.__BuildControl__control13()
        parser.AddParsedSubObject(literal13)
        Dim checkBoxForceView As Global.SolneZa.SDK.Web.UI.CheckBox = Me.__BuildControlCheckBoxForceViewNotification()
        parser.AddParsedSubObject(checkBoxForceView)
        Dim literal14 As LiteralControl = Me.__BuildControl__control14()
        parser.AddParsedSubObject(literal14)
        Dim mailTemplateControl As interface_base_usercontrols_mailtemplate_ascx = Me.__BuildControlMailTemplate()
        parser.AddParsedSubObject(mailTemplateControl)
        Dim literal15 As LiteralControl = Me.__BuildControl__control15()
        parser.AddParsedSubObject(literal15)
        Dim recordInformation As interface_base_usercontrols_recordinformation_ascx = Me.__BuildControlRecordInformation1()
        parser.AddParsedSubObject(recordInformation)
        Dim literal16 As LiteralControl = Me.__BuildControl__control16()
        parser.AddParsedSubObject(literal16)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1407, 2505, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3912, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4006, 14, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewTemplate2() As Global.Telerik.Web.UI.RadPageView
        Dim ctrl As New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewTemplate2 = ctrl
        ctrl.SkinID = "RadPageView"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PageViewTemplate2"
        Dim literal18 As LiteralControl = Me.__BuildControl__control18()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal18)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 3926, 116, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As LiteralControl
        Dim ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4042, 10, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadMultiPageTemplate() As Global.Telerik.Web.UI.RadMultiPage
        Dim ctrl As New Global.Telerik.Web.UI.RadMultiPage()
        Me.RadMultiPageTemplate = ctrl
        ctrl.SkinID = "RadMultiPage"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "RadMultiPageTemplate"
        ctrl.SelectedIndex = 0
        Dim literal8 As LiteralControl = Me.__BuildControl__control8()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal8)
        Dim pageView As Global.Telerik.Web.UI.RadPageView = Me.__BuildControlPageViewTemplate()
        parser.AddParsedSubObject(pageView)
        Dim literal17 As LiteralControl = Me.__BuildControl__control17()
        parser.AddParsedSubObject(literal17)
        Dim pageView2 As Global.Telerik.Web.UI.RadPageView = Me.__BuildControlPageViewTemplate2()
        parser.AddParsedSubObject(pageView2)
        Dim literal19 As LiteralControl = Me.__BuildControl__control19()
        parser.AddParsedSubObject(literal19)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1290, 2785, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As LiteralControl
        Dim ctrl As New LiteralControl("    " & vbCrLf & "    </div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4075, 18, True})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelContainer = ctrl
        ctrl.SkinID = "Panel"
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "PanelContainer"
        ctrl.IsHeaderContainer = True
        Dim literal4 As LiteralControl = Me.__BuildControl__control4()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal4)
        Dim tabStrip As Global.Telerik.Web.UI.RadTabStrip = Me.__BuildControlRadTabStripMailTemplate()
        parser.AddParsedSubObject(tabStrip)
        Dim literal6 As LiteralControl = Me.__BuildControl__control6()
        parser.AddParsedSubObject(literal6)
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx = Me.__BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        Dim literal7 As LiteralControl = Me.__BuildControl__control7()
        parser.AddParsedSubObject(literal7)
        Dim multiPage As Global.Telerik.Web.UI.RadMultiPage = Me.__BuildControlRadMultiPageTemplate()
        parser.AddParsedSubObject(multiPage)
        Dim literal20 As LiteralControl = Me.__BuildControl__control20()
        parser.AddParsedSubObject(literal20)
        Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 678, 3434, False})
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_mailtemplatedetails_ascx)
        Dim ajaxManager As Global.Telerik.Web.UI.RadAjaxManagerProxy = Me.__BuildControlRadAjaxManager1()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(ajaxManager)
        Dim literal2 As LiteralControl = Me.__BuildControl__control2()
        parser.AddParsedSubObject(literal2)
        Dim spell As Global.Telerik.Web.UI.RadSpell = Me.__BuildControlRadSpell1()
        parser.AddParsedSubObject(spell)
        Dim literal3 As LiteralControl = Me.__BuildControl__control3()
        parser.AddParsedSubObject(literal3)
        Dim container As Global.SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelContainer()
        parser.AddParsedSubObject(container)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
