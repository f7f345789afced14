' Builds the settings user control's fixed control tree during initialization. FrameworkInitialize
' calls the tree builder, which nests a skinned panel, a div with an inline left margin, and a
' site map whose root level lists nodes in three aligned columns, with whitespace literals around
' each. Each builder stores its control in the matching field (PanelContainer, DivDetail,
' RadSiteMap1) before filling it, so other code can reach those controls by field. Every built
' control is also passed to an optional trace helper found by reflection, and when that helper
' cannot be found every trace call does nothing.
Imports Telerik.Web.UI
Imports System.Reflection
Imports SolneZa.SDK.Web.UI
Imports SolneZa.SDK
Imports System.Web
Imports Web.Base

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_generalsettings_ascx
        Inherits GeneralSettings1

        ''' <summary>
        ''' Shared flag that the first instance sets to True; nothing in this class reads it except
        ''' the constructor.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Resolved once per type load, and it stays Nothing when the helper type or method cannot
        ''' be found.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/GeneralSettings.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType throws InvalidCastException if the context profile is not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops handler methods from being wired to page events by name, so any
        ''' handlers must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                ' Like Profile, this throws InvalidCastException if the running application object
                ' is not of type global_asax.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    <div></div>" & vbCrLf & "    ")
            ' The array holds the control, then markup position values that only the trace helper
            ' interprets.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 221, 23, True})
            Return literal
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As MethodInfo
            ' The two False arguments make the lookup return Nothing instead of throwing when the
            ' type or assembly is absent.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing if there is no public method with that name, which
                ' also disables tracing, and it throws if the name is overloaded.
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The Nothing target means the helper is invoked as a Shared method.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 319, 10, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As SiteMapListLayoutSetting)
            ' With three columns and aligned rows, a root level of seven nodes renders as rows of
            ' 3, 3 and 1.
            __ctrl.RepeatColumns = 3
            __ctrl.AlignRows = True
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As SiteMapLevelSetting
            Dim setting As New SiteMapLevelSetting()
            ' Only level 0 gets explicit settings, so deeper levels keep the control's defaults.
            setting.Level = 0
            __BuildControl__control6(setting.ListLayout)
            Return setting
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As SiteMapLevelSettingCollection)
            Dim setting As SiteMapLevelSetting = __BuildControl__control5()
            __ctrl.Add(setting)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadSiteMap1() As RadSiteMap
            Dim siteMap As New RadSiteMap()
            RadSiteMap1 = siteMap
            ' The theme skin is applied before the explicit properties below, so those values
            ' override any the theme sets.
            siteMap.ApplyStyleSheetSkin(Me.Page)
            siteMap.ID = "RadSiteMap1"
            siteMap.ShowNodeLines = True
            siteMap.Skin = "SolneZa"
            ' Embedded skins are off, so the control emits no built-in skin CSS, and the "SolneZa"
            ' skin styles must come from the application.
            siteMap.EnableEmbeddedSkins = False
            __BuildControl__control4(siteMap.LevelSettings)
            Me.__PageInspector_SetTraceData(New Object() {siteMap, Nothing, 329, 382, False})
            Return siteMap
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 711, 6, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivDetail() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim detailControl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            DivDetail = detailControl
            ' The style is written through IAttributeAccessor, so it goes out as a raw attribute
            ' string.
            CType(detailControl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:block;margin-left:15px;")
            detailControl.ID = "DivDetail"
            Dim firstLiteral As System.Web.UI.LiteralControl = __BuildControl__control3()
            Dim siteMap As RadSiteMap
            Dim lastLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = detailControl
            ' The order of AddParsedSubObject calls sets the render order: leading whitespace,
            ' then the site map, then trailing whitespace.
            parser.AddParsedSubObject(firstLiteral)
            siteMap = __BuildControlRadSiteMap1()
            parser.AddParsedSubObject(siteMap)
            lastLiteral = __BuildControl__control7()
            parser.AddParsedSubObject(lastLiteral)
            Me.__PageInspector_SetTraceData(New Object() {detailControl, Nothing, 244, 479, False})
            Return detailControl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 723, 2, True})
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim container As New SolneZa.SDK.Web.UI.Panel()
            PanelContainer = container
            ' SkinID must be set before ApplyStyleSheetSkin, so the skin named "Panel" is chosen
            ' over the default one.
            container.SkinID = "Panel"
            container.ApplyStyleSheetSkin(Me.Page)
            container.ID = "PanelContainer"
            container.IsHeaderContainer = True
            Dim firstLiteral As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim detailControl As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim lastLiteral As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = container
            ' As in the div builder, children render in the order they are added: whitespace, the
            ' detail div, then whitespace.
            parser.AddParsedSubObject(firstLiteral)
            detailControl = __BuildControlDivDetail()
            parser.AddParsedSubObject(detailControl)
            lastLiteral = __BuildControl__control8()
            parser.AddParsedSubObject(lastLiteral)
            Me.__PageInspector_SetTraceData(New Object() {container, Nothing, 128, 616, False})
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_generalsettings_ascx)
            Dim container As SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The panel is the only direct child of this control, so everything else renders
            ' inside it.
            parser.AddParsedSubObject(container)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base class initializes first, and then the tree is built, so child controls
            ' exist before later lifecycle stages run.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
