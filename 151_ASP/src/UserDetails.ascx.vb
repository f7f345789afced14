' Builds the fixed control tree for a user-details control: an outer panel that holds a two-tab
' strip, a tab toolbar, and a multipage with two page views. One page view hosts a virtual file
' system control and the other shows placeholder text. FrameworkInitialize calls
' __BuildControlTree, which calls __BuildControlPanelContainer, which calls each child builder in
' markup order. Each builder creates its control, stores it in the matching inherited field,
' applies the skin and ID, and returns it so the parent can attach it with AddParsedSubObject.
' Every builder also reports its control to an optional tracing helper that is looked up once by
' reflection; when that helper cannot be found, the reports do nothing.
Imports Web.Base

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_solnezaftp_usercontrols_userdetails_ascx
        Inherits Web.SolneZaFtp.UserDetails

        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Shared, so the lookup runs once for the type when the class is first used. The field
        ''' holds Nothing when the helper type or method is absent, which turns every
        ''' __PageInspector_SetTraceData call into a no-op.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' With the app-relative path set, relative URLs inside this control resolve against
            ' the control's own folder rather than the folder of the hosting page.
            Me.AppRelativeVirtualPath = "~/Interface/SolneZaFtp/UserControls/UserDetails.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType throws InvalidCastException when the configured profile object is not a
        ''' DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False stops ASP.NET from wiring handlers such as Page_Load by method name, so
        ''' any lifecycle handler must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As global_asax
            Get
                ' This cast fails unless the running application object is the global_asax type.
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
            ' Opens the first div. It is closed by the literal from __BuildControl__control5, so
            ' the two strings must stay paired.
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 440, 13, True})
            Return __ctrl
        End Function

        Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
            ' With throwOnError False, a missing type or assembly yields Nothing instead of an
            ' exception. Pages therefore still render where the tracing tools are not installed.
            Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod returns Nothing when no public method has this name, so callers must
                ' handle either result.
                Return helperType.GetMethod(helperName)
            End If
            Return Nothing
        End Function

        Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' The target is Nothing because a shared method is invoked. The array is passed as
                ' the argument list, so its element count and types must match the helper's
                ' signature, or Invoke throws.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabCustomVirtualDirectories() As Telerik.Web.UI.RadTab
            Dim __ctrl As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
            ' The field is assigned before any property is set, so code in the inherited class
            ' sees this same instance.
            Me.TabCustomVirtualDirectories = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Text = "Custom Virtual Directories"
            ' This value must equal the ID given in
            ' __BuildControlPageViewCustomVirtualDirectories; the tab strip uses it to choose
            ' which page view to show.
            __ctrl.PageViewID = "PageViewCustomVirtualDirectories"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabCustomVirtualDirectories")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 644, 175, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabFtpSettings() As Telerik.Web.UI.RadTab
            Dim __ctrl As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
            Me.TabFtpSettings = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.Text = "FTP Settings"
            ' This value links the tab to the page view built in
            ' __BuildControlPageViewFtpSettings.
            __ctrl.PageViewID = "PageViewFtpSettings"
            CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabFtpSettings")
            ' The tab starts hidden, but its page view is still built and added to the multipage.
            ' Only the tab strip hides it; the view itself stays in the tree.
            __ctrl.Visible = False
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 833, 151, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Telerik.Web.UI.RadTabCollection)
            ' The tabs are added in this order, so index 0 is Custom Virtual Directories and index
            ' 1 is FTP Settings. The SelectedIndex of 0 on the strip relies on this order.
            Dim __ctrl1 As Telerik.Web.UI.RadTab = Me.__BuildControlTabCustomVirtualDirectories()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadTab = Me.__BuildControlTabFtpSettings()
            __ctrl.Add(__ctrl2)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStripFileSystemPermissions() As Telerik.Web.UI.RadTabStrip
            Dim __ctrl As Telerik.Web.UI.RadTabStrip = New Telerik.Web.UI.RadTabStrip()
            Me.RadTabStripFileSystemPermissions = __ctrl
            ' SkinID is set before ApplyStyleSheetSkin so that the theme skin with this ID is
            ' applied. Setting it afterwards would leave the default skin in place.
            __ctrl.SkinID = "RadTabStrip"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadTabStripFileSystemPermissions"
            ' Must equal the ID set in __BuildControlRadMultiPageFileSystemPermissions, or the
            ' tabs cannot switch views.
            __ctrl.MultiPageID = "RadMultiPageFileSystemPermissions"
            ' Matches the multipage's SelectedIndex of 0 and the first page view's Selected flag,
            ' so the tab and the view agree on first render.
            __ctrl.SelectedIndex = 0
            Me.__BuildControl__control3(__ctrl.Tabs)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 453, 576, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1029, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim __ctrl As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
            ' The field is declared as the base TabToolBar type, so the concrete control is cast
            ' when it is stored.
            Me.TabToolBar1 = CType(__ctrl, Web.Base.TabToolBar)
            ' This initializes the nested user control against the page, so it builds its own
            ' child tree before it is attached here.
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "TabToolBar1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1035, 50, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            ' Closes the div opened by __BuildControl__control2 and opens a second div, which
            ' __BuildControl__control12 closes.
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1085, 40, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1241, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1358, 10, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlVirtualFileSystem1() As interface_base_usercontrols_virtualfilesystem_ascx
            Dim __ctrl As interface_base_usercontrols_virtualfilesystem_ascx = New interface_base_usercontrols_virtualfilesystem_ascx()
            ' As with the toolbar, the concrete control is stored in a field typed as its base
            ' class, VirtualFileSystem.
            Me.VirtualFileSystem1 = CType(__ctrl, Web.Base.VirtualFileSystem)
            ' This initializes the nested control against this page before it is added as a child
            ' of the page view.
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "VirtualFileSystem1"
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1368, 64, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1432, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewCustomVirtualDirectories() As Telerik.Web.UI.RadPageView
            Dim __ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            Me.PageViewCustomVirtualDirectories = __ctrl
            __ctrl.SkinID = "RadPageView"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PageViewCustomVirtualDirectories"
            ' Marks this view as the one shown initially, matching index 0 on both the tab strip
            ' and the multipage.
            __ctrl.Selected = True
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control7()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Children are attached in markup order (whitespace, file system control, whitespace),
            ' and that order is the order they render in.
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As interface_base_usercontrols_virtualfilesystem_ascx = Me.__BuildControlVirtualFileSystem1()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(__ctrl3)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1247, 213, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1460, 6, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            ' This static text is the only content of the FTP settings view.
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "        No settings yet..." & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1548, 34, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewFtpSettings() As Telerik.Web.UI.RadPageView
            Dim __ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            Me.PageViewFtpSettings = __ctrl
            __ctrl.SkinID = "RadPageView"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PageViewFtpSettings"
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control10()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(__ctrl1)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1466, 138, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1604, 2, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageFileSystemPermissions() As Telerik.Web.UI.RadMultiPage
            Dim __ctrl As Telerik.Web.UI.RadMultiPage = New Telerik.Web.UI.RadMultiPage()
            Me.RadMultiPageFileSystemPermissions = __ctrl
            __ctrl.SkinID = "RadMultiPage"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "RadMultiPageFileSystemPermissions"
            ' Starts on the first page view, in step with the tab strip.
            __ctrl.SelectedIndex = 0
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control6()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Whitespace literals are passed to the multipage between the two page views, so the
            ' whole sequence follows the markup order.
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadPageView = Me.__BuildControlPageViewCustomVirtualDirectories()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As Telerik.Web.UI.RadPageView = Me.__BuildControlPageViewFtpSettings()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(__ctrl5)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1125, 504, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
            Dim __ctrl As System.Web.UI.LiteralControl = New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1629, 10, True})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            Dim __ctrl As SolneZa.SDK.Web.UI.Panel = New SolneZa.SDK.Web.UI.Panel()
            Me.PanelContainer = __ctrl
            __ctrl.SkinID = "Panel"
            __ctrl.ApplyStyleSheetSkin(Me.Page)
            __ctrl.ID = "PanelContainer"
            ' Set after the skin is applied, so this value takes precedence over any value the
            ' skin supplies.
            __ctrl.IsHeaderContainer = True
            Dim __ctrl1 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Children are attached in rendering order: opening div, tab strip, whitespace,
            ' toolbar, the literal that closes one div and opens the next, multipage, and the
            ' closing div. Reordering these calls changes the HTML nesting.
            __parser.AddParsedSubObject(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadTabStrip = Me.__BuildControlRadTabStripFileSystemPermissions()
            __parser.AddParsedSubObject(__ctrl2)
            Dim __ctrl3 As System.Web.UI.LiteralControl = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl3)
            Dim __ctrl4 As interface_base_usercontrols_tabtoolbar_ascx = Me.__BuildControlTabToolBar1()
            __parser.AddParsedSubObject(__ctrl4)
            Dim __ctrl5 As System.Web.UI.LiteralControl = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As Telerik.Web.UI.RadMultiPage = Me.__BuildControlRadMultiPageFileSystemPermissions()
            __parser.AddParsedSubObject(__ctrl6)
            Dim __ctrl7 As System.Web.UI.LiteralControl = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(__ctrl7)
            Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 347, 1311, False})
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_solnezaftp_usercontrols_userdetails_ascx)
            Dim __ctrl1 As SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelContainer()
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' The panel is the only direct child of this control; every other control hangs
            ' beneath it.
            __parser.AddParsedSubObject(__ctrl1)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, and then the tree is built. Doing this before
            ' Init fills fields such as TabFtpSettings and VirtualFileSystem1 before any handler
            ' in the inherited class reads them.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
