' Builds a fixed control tree for a user control that shows game variables in two tabbed grids,
' one per tab. FrameworkInitialize starts the build, which nests a panel holding a tab strip and a
' multi-page with one page view per tab. The tabs and page views are linked only by matching ID
' strings, and the strip is linked to the multi-page by its ID. Each builder stores its new
' control in the matching field before configuring it, so other code can reach the strip, views
' and grids by field. The order of AddParsedSubObject calls fixes child order and rendering order.
Option Strict On
Option Explicit On

Imports System.Web.UI

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gamecustomvariables_ascx
    Inherits Global.Web.GameHosting.GameCustomVariables1

    ''' <summary>
    ''' The app-relative path names this control's own markup location; the "~" URLs given to the
    ''' grids below are app-root relative strings.
    ''' </summary>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameCustomVariables.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Overloads ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType on a reference type throws InvalidCastException if the context profile is not
            ' a DefaultProfile, and passes Nothing through unchanged.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''Gets a value indicating whether the control should automatically wire-up to events declared on the control.
    '''</summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Global.System.Boolean
        Get
            ' Returning False turns off wiring of handlers by method name, such as Page_Load, so
            ' any event handler must be attached explicitly.
            Return False
        End Get
    End Property

    '''<summary>
    '''Gets the Application object of the web application.
    '''</summary>
    Protected Overloads ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            ' Gives a strongly typed view of the running application object; the cast throws if
            ' the instance is of another type.
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Private Function __BuildControl__control2() As LiteralControl
        ' Opens a div that the literal from __BuildControl__control4 closes, so the div wraps only
        ' the tab strip and not the multi-page.
        Dim literal As New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Return literal
    End Function

    Private Function __BuildControlTabCustomVariables() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        ' The field is assigned before any property is set, so it refers to this same instance
        ' once the build completes.
        TabCustomVariables = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Custom Variables"
        ' Must equal the ID given to the page view in __BuildControlPageViewCustomVariables; if
        ' the two strings differ, the tab no longer selects its view.
        tab.PageViewID = "PageViewCustomVariables"
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabCustomVariables")
        Return tab
    End Function

    Private Function __BuildControlTabDefaultVariables() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        TabDefaultVariables = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Default Variables"
        ' Pairs with the ID set in __BuildControlPageViewDefaultVariables, in the same way as the
        ' custom tab.
        tab.PageViewID = "PageViewDefaultVariables"
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabDefaultVariables")
        Return tab
    End Function

    Private Sub __BuildControl__control3(ByVal tabs As Global.Telerik.Web.UI.RadTabCollection)
        ' Add order sets tab indexes: Custom Variables becomes index 0 and Default Variables index
        ' 1. The strip's SelectedIndex of 0 and the page view order in the multi-page depend on
        ' this.
        Dim customTab As Global.Telerik.Web.UI.RadTab = __BuildControlTabCustomVariables()
        tabs.Add(customTab)
        Dim defaultTab As Global.Telerik.Web.UI.RadTab = __BuildControlTabDefaultVariables()
        tabs.Add(defaultTab)
    End Sub

    Private Function __BuildControlRadTabStripVariables() As Global.Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripVariables = tabStrip
        ' SkinID is set before ApplyStyleSheetSkin so the named theme skin is used; values
        ' assigned afterwards override whatever the skin set.
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripVariables"
        ' Names the multi-page built in __BuildControlRadMultiPageVariables; this string is the
        ' only link between the strip and its views.
        tabStrip.MultiPageID = "RadMultiPageVariables"
        ' Index 0 is the Custom Variables tab, matching the multi-page's SelectedIndex of 0 and
        ' Selected = True on the custom page view.
        tabStrip.SelectedIndex = 0
        __BuildControl__control3(tabStrip.Tabs)
        Return tabStrip
    End Function

    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    ")
        Return literal
    End Function

    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    Private Function __BuildControlGridCustomVariables() As interface_base_usercontrols_grid_grid_ascx
        Dim grid As New interface_base_usercontrols_grid_grid_ascx()
        GridCustomVariables = CType(grid, Global.Web.Base.Grid)
        ' The grid is initialized against the page before its properties are set, in the same
        ' order as the other builders.
        grid.InitializeAsUserControl(Me.Page)
        grid.ID = "GridCustomVariables"
        ' The two URLs use different placeholder styles, $[gameid] here and positional {0} and {1}
        ' in OnRowClickUrl. Nothing in this file substitutes them.
        grid.AddNewUrl = "~/Interface/GameHosting/CreateGameCustomVariable.aspx?gameid=$[gameid]"
        grid.CanAddNew = True
        ' The data source is named only by assembly and class strings, so nothing at compile time
        ' checks that these names exist.
        grid.DataSourceAssembly = "SolneZa.SDK"
        grid.DataSourceClass = "SolneZa.SDK.Objects.CustomVariable"
        grid.OnRowClickUrl = "~/Interface/GameHosting/EditGameCustomVariable.aspx?gameid={0}&variableid={1}"
        Return grid
    End Function

    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    Private Function __BuildControlPageViewCustomVariables() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewCustomVariables = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewCustomVariables"
        ' Marks this view as the initially shown one, consistent with index 0 on both the tab
        ' strip and the multi-page.
        pageView.Selected = True
        Dim leadingLiteral As LiteralControl = __BuildControl__control6()
        Dim grid As interface_base_usercontrols_grid_grid_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = pageView
        ' Children go in as leading whitespace, then the grid, then trailing whitespace; the same
        ' pattern is used for the default view.
        parser.AddParsedSubObject(leadingLiteral)
        grid = __BuildControlGridCustomVariables()
        parser.AddParsedSubObject(grid)
        trailingLiteral = __BuildControl__control7()
        parser.AddParsedSubObject(trailingLiteral)
        Return pageView
    End Function

    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    Private Function __BuildControlGridDefaultVariables() As interface_base_usercontrols_grid_grid_ascx
        Dim grid As New interface_base_usercontrols_grid_grid_ascx()
        GridDefaultVariables = CType(grid, Global.Web.Base.Grid)
        grid.InitializeAsUserControl(Me.Page)
        grid.ID = "GridDefaultVariables"
        ' Unlike the custom grid, this one sets no AddNewUrl or OnRowClickUrl and turns adding
        ' off, so it shows no add link or row-click target.
        grid.CanAddNew = False
        grid.DataSourceAssembly = "SolneZa.SDK"
        grid.DataSourceClass = "SolneZa.SDK.Objects.DefaultVariable"
        Return grid
    End Function

    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    Private Function __BuildControlPageViewDefaultVariables() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewDefaultVariables = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewDefaultVariables"
        Dim leadingLiteral As LiteralControl = __BuildControl__control9()
        Dim grid As interface_base_usercontrols_grid_grid_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(leadingLiteral)
        grid = __BuildControlGridDefaultVariables()
        parser.AddParsedSubObject(grid)
        trailingLiteral = __BuildControl__control10()
        parser.AddParsedSubObject(trailingLiteral)
        Return pageView
    End Function

    Private Function __BuildControl__control11() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    Private Function __BuildControlRadMultiPageVariables() As Global.Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageVariables = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageVariables"
        ' Starts on the first page view, which is the custom view added below.
        multiPage.SelectedIndex = 0
        Dim firstLiteral As LiteralControl = __BuildControl__control5()
        Dim customPageView As Global.Telerik.Web.UI.RadPageView
        Dim middleLiteral As LiteralControl
        Dim defaultPageView As Global.Telerik.Web.UI.RadPageView
        Dim lastLiteral As LiteralControl
        Dim parser As IParserAccessor = multiPage
        parser.AddParsedSubObject(firstLiteral)
        ' Page views are added in the same order as the tabs, custom then default, keeping view
        ' order aligned with tab indexes.
        customPageView = __BuildControlPageViewCustomVariables()
        parser.AddParsedSubObject(customPageView)
        middleLiteral = __BuildControl__control8()
        parser.AddParsedSubObject(middleLiteral)
        defaultPageView = __BuildControlPageViewDefaultVariables()
        parser.AddParsedSubObject(defaultPageView)
        lastLiteral = __BuildControl__control11()
        parser.AddParsedSubObject(lastLiteral)
        Return multiPage
    End Function

    Private Function __BuildControl__control12() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Return literal
    End Function

    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        ' The panel's children are added in render order: opening div, tab strip, closing div,
        ' multi-page, trailing newline.
        Dim openLiteral As LiteralControl = __BuildControl__control2()
        Dim tabStrip As Global.Telerik.Web.UI.RadTabStrip
        Dim closeLiteral As LiteralControl
        Dim multiPage As Global.Telerik.Web.UI.RadMultiPage
        Dim lastLiteral As LiteralControl
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(openLiteral)
        tabStrip = __BuildControlRadTabStripVariables()
        parser.AddParsedSubObject(tabStrip)
        closeLiteral = __BuildControl__control4()
        parser.AddParsedSubObject(closeLiteral)
        multiPage = __BuildControlRadMultiPageVariables()
        parser.AddParsedSubObject(multiPage)
        lastLiteral = __BuildControl__control12()
        parser.AddParsedSubObject(lastLiteral)
        Return panel
    End Function

    Private Sub __BuildControlTree(ByVal container As interface_gamehosting_usercontrols_gamecustomvariables_ascx)
        ' The whole tree hangs under the single panel, which becomes this control's only parsed
        ' child.
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(panel)
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, then the tree is built, so all child controls and
        ' fields exist before later lifecycle stages run.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
