' Builds the control tree for a user-deletion confirmation control. FrameworkInitialize calls
' BuildControlTree, which sets two tab-related properties and adds one panel, and each Build
' method below creates a child, stores it in an inherited field, applies its skin and adds its own
' children. The panel holds a single-tab strip, a nested toolbar user control and a multipage
' whose one page view lays out a summary table: a user row, two placeholders and a repeater of
' service links. Children are added through IParserAccessor.AddParsedSubObject in markup order,
' with literal HTML fragments interleaved, so the order of calls decides the nesting of the
' rendered HTML. Each repeater item gets its hyperlink text and address from the bound data item
' when that item binds.
#Region "Imports"

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI

#End Region

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class interface_base_usercontrols_userdelete_ascx
    Inherits Global.Web.Base.UserDelete

    ''' <summary>
    ''' Shared by every instance of this class; the first constructor call sets it to True and
    ''' nothing in this class resets it.
    ''' </summary>
    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Ties the instance to its markup path, so relative URLs used by this control resolve from
        ' that folder.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserDelete.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' With False, handlers are not wired up by method name, so every event handler here has to be
    ''' attached explicitly, as the AddHandler for the hyperlink's DataBinding is.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function BuildLiteralPanelOpen() As LiteralControl
        ' Opens the outer div around the tab strip and toolbar; BuildLiteralMultiPageOpen closes
        ' it.
        Dim literal As New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildTabUserInfo() As RadTab
        Dim tab As New RadTab()
        ' The new tab is assigned to the inherited field before it is configured, so base-class
        ' code can reach the same instance.
        TabUserInfo = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Delete Confirmation"
        ' Must equal the page view ID set in BuildPageViewDeleteUserSummary, or the tab will not
        ' be linked to its content.
        tab.PageViewID = "PageViewDeleteUserSummary"
        ' Sets "ID" as a plain attribute through IAttributeAccessor, not through a control ID
        ' property.
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabUserInfo")
        Return tab
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildTabStripTabs(ByVal tabs As RadTabCollection)
        Dim tab As RadTab = BuildTabUserInfo()
        tabs.Add(tab)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildRadTabStripDeleteUser() As RadTabStrip
        Dim tabStrip As New RadTabStrip()
        RadTabStripDeleteUser = tabStrip
        ' SkinID has to be set before ApplyStyleSheetSkin, because the skin is looked up by this
        ' name when it is applied.
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripDeleteUser"
        tabStrip.SelectedIndex = 0
        ' Must equal the multipage ID in BuildRadMultiPageDeleteUser; index 0 selects the only
        ' tab, and AutoPostBack makes a tab click post back.
        tabStrip.MultiPageID = "RadMultiPageDeleteUser"
        tabStrip.AutoPostBack = True
        ' The tabs are added only after the strip is configured, so the single tab at index 0
        ' matches the selection above.
        BuildTabStripTabs(tabStrip.Tabs)
        Return tabStrip
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterTabStrip() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        ' The field is declared as the toolbar base type, so the concrete control is cast before
        ' it is stored.
        TabToolBar1 = CType(toolBar, Global.Web.Base.TabToolBar)
        ' Runs the nested control's own initialization against this page, which builds its child
        ' tree, before its ID is assigned.
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralMultiPageOpen() As LiteralControl
        ' Closes the tab-strip div and opens a second div that wraps the multipage.
        Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""display:block;"">" & vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralPageViewOpen() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralSummaryTableOpen() As LiteralControl
        ' Opens the summary table: a spacer row, then the start of a row whose FieldName cell
        ' holds LabelUserId.
        Dim literal As New LiteralControl(vbCrLf & "                <table  cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLabelUserId() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelUserId = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelUserId"
        label.Text = "User:"
        ' With view state off, the label shows the static "User:" again on each request, and any
        ' runtime change is lost on postback.
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralUserIdValueCell() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLabelUserIdDisplay() As SolneZa.SDK.Web.UI.Label
        ' No text is given here. View state stays on, so text set at runtime persists across
        ' postbacks.
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelUserIdDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelUserIdDisplay"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralUserIdRowEnd() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildPlaceHolderSummary() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
        ' Created with no children, so it renders nothing unless controls are added to it at
        ' runtime.
        PlaceHolderSummary = placeHolder
        placeHolder.ID = "PlaceHolderSummary"
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterSummary() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralServicesHeaderOpen() As LiteralControl
        ' Adds a spacer row, then opens a centered cell spanning both columns for the Services
        ' caption.
        Dim literal As New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td colspan=""2"" align=""center"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLabelServices() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelServices = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelServices"
        label.EnableViewState = False
        label.Text = "Services"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralServicesHeaderClose() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildPlaceHolderServicesHeader() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
        ' Wrapping the header rows in this placeholder lets them be shown or hidden together by
        ' setting its Visible.
        PlaceHolderServicesHeader = placeHolder
        placeHolder.ID = "PlaceHolderServicesHeader"
        Dim headerOpen As LiteralControl = BuildLiteralServicesHeaderOpen()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim headerClose As LiteralControl
        Dim parser As IParserAccessor = placeHolder
        ' Order is opening rows, caption label, closing rows; changing it would break the row and
        ' cell nesting.
        parser.AddParsedSubObject(headerOpen)
        label = BuildLabelServices()
        parser.AddParsedSubObject(label)
        headerClose = BuildLiteralServicesHeaderClose()
        parser.AddParsedSubObject(headerClose)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforeRepeater() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralHeaderTemplate() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        ' Template content sets TemplateControl to this control because it is created inside
        ' repeater items, not by this control's own build.
        literal.TemplateControl = Me
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildServicesHeaderTemplate(ByVal container As Control)
        Dim literal As LiteralControl = BuildLiteralHeaderTemplate()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildLiteralServiceRowOpen() As LiteralControl
        ' Each item renders a table row with an empty FieldName cell and the link in the
        ' FieldValue cell.
        Dim literal As New LiteralControl(vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName""></td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
        literal.TemplateControl = Me
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildHyperLinkUserService() As SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As New SolneZa.SDK.Web.UI.HyperLink()
        hyperLink.TemplateControl = Me
        hyperLink.SkinID = "HyperLink"
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkUserService"
        ' Opens the service link in a new browser window.
        hyperLink.Target = "_blank"
        ' Text and NavigateUrl are filled only when the containing item is data-bound; before that
        ' the link is empty.
        AddHandler hyperLink.DataBinding, AddressOf DataBindingHyperLinkUserService
        Return hyperLink
    End Function

    ''' <summary>
    ''' Reads Name and Url from the bound item by reflection through DataBinder.Eval, so each data
    ''' item must expose both, or Eval throws. Convert.ToString turns a null value into an empty
    ''' string.
    ''' </summary>
    Public Sub DataBindingHyperLinkUserService(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As RepeaterItem
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink = CType(sender, SolneZa.SDK.Web.UI.HyperLink)
        ' The hyperlink sits directly in the item template, so its BindingContainer is the
        ' RepeaterItem. If it were moved into another binding container, this cast would fail.
        item = CType(hyperLink.BindingContainer, RepeaterItem)
        hyperLink.Text = Convert.ToString(DataBinder.Eval(item, "DataItem.Name"), CultureInfo.CurrentCulture)
        hyperLink.NavigateUrl = Convert.ToString(DataBinder.Eval(item, "DataItem.Url"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildLiteralServiceRowClose() As LiteralControl
        ' Closes the link cell and the row opened by BuildLiteralServiceRowOpen.
        Dim literal As New LiteralControl(vbCrLf & "                                </td>                                " & vbCrLf & "                            </tr>" & vbCrLf & "                        ")
        literal.TemplateControl = Me
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildServicesItemTemplate(ByVal container As Control)
        ' Cell-open literal, hyperlink, then cell-close literal; the order keeps the link inside
        ' its cell.
        Dim rowOpen As LiteralControl = BuildLiteralServiceRowOpen()
        Dim hyperLink As SolneZa.SDK.Web.UI.HyperLink
        Dim rowClose As LiteralControl
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(rowOpen)
        hyperLink = BuildHyperLinkUserService()
        parser.AddParsedSubObject(hyperLink)
        rowClose = BuildLiteralServiceRowClose()
        parser.AddParsedSubObject(rowClose)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildRepeaterServices() As Repeater
        Dim repeater As New Repeater()
        RepeaterServices = repeater
        ' The repeater calls these build methods once for the header and once per item, so each
        ' row gets a fresh hyperlink and literals. Every item's link has the same ID, and the
        ' RepeaterItem naming container keeps their client IDs distinct.
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildServicesHeaderTemplate))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildServicesItemTemplate))
        repeater.ID = "RepeaterServices"
        Return repeater
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralSummaryTableClose() As LiteralControl
        ' Adds a closing spacer row and ends the table opened in BuildLiteralSummaryTableOpen, so
        ' the repeater rows fall inside the table.
        Dim literal As New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildPageViewDeleteUserSummary() As RadPageView
        Dim pageView As New RadPageView()
        PageViewDeleteUserSummary = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        ' This ID is the one TabUserInfo.PageViewID points to.
        pageView.ID = "PageViewDeleteUserSummary"
        Dim tableOpen As LiteralControl = BuildLiteralSummaryTableOpen()
        Dim repeater As Repeater
        Dim tableClose As LiteralControl
        Dim labelUser As SolneZa.SDK.Web.UI.Label
        Dim valueCell As LiteralControl
        Dim labelUserDisplay As SolneZa.SDK.Web.UI.Label
        Dim rowEnd As LiteralControl
        Dim summary As SolneZa.SDK.Web.UI.PlaceHolder
        Dim afterSummary As LiteralControl
        Dim servicesHeader As SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforeRepeater As LiteralControl
        ' Render order follows the order of the calls below: user row, summary placeholder,
        ' services header, repeater, table close. The literals open and close cells around the
        ' controls, so moving a call breaks the table markup.
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(tableOpen)
        labelUser = BuildLabelUserId()
        parser.AddParsedSubObject(labelUser)
        valueCell = BuildLiteralUserIdValueCell()
        parser.AddParsedSubObject(valueCell)
        labelUserDisplay = BuildLabelUserIdDisplay()
        parser.AddParsedSubObject(labelUserDisplay)
        rowEnd = BuildLiteralUserIdRowEnd()
        parser.AddParsedSubObject(rowEnd)
        summary = BuildPlaceHolderSummary()
        parser.AddParsedSubObject(summary)
        afterSummary = BuildLiteralAfterSummary()
        parser.AddParsedSubObject(afterSummary)
        servicesHeader = BuildPlaceHolderServicesHeader()
        parser.AddParsedSubObject(servicesHeader)
        beforeRepeater = BuildLiteralBeforeRepeater()
        parser.AddParsedSubObject(beforeRepeater)
        repeater = BuildRepeaterServices()
        parser.AddParsedSubObject(repeater)
        tableClose = BuildLiteralSummaryTableClose()
        parser.AddParsedSubObject(tableClose)
        Return pageView
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterPageView() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildRadMultiPageDeleteUser() As RadMultiPage
        Dim multiPage As New RadMultiPage()
        RadMultiPageDeleteUser = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageDeleteUser"
        ' Index 0 shows the single page view, matching the strip's selected tab.
        multiPage.SelectedIndex = 0
        Dim pageViewOpen As LiteralControl = BuildLiteralPageViewOpen()
        Dim pageView As RadPageView
        Dim afterPageView As LiteralControl
        Dim parser As IParserAccessor = multiPage
        ' Whitespace, the page view, then whitespace; the page view is the multipage's only
        ' control child.
        parser.AddParsedSubObject(pageViewOpen)
        pageView = BuildPageViewDeleteUserSummary()
        parser.AddParsedSubObject(pageView)
        afterPageView = BuildLiteralAfterPageView()
        parser.AddParsedSubObject(afterPageView)
        Return multiPage
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralPanelClose() As LiteralControl
        ' Closes the div opened by BuildLiteralMultiPageOpen.
        Dim literal As New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        ' As with the other controls, SkinID is set before ApplyStyleSheetSkin so the named skin
        ' is the one applied.
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim panelOpen As LiteralControl = BuildLiteralPanelOpen()
        Dim tabStrip As RadTabStrip
        Dim afterTabStrip As LiteralControl
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim multiPageOpen As LiteralControl
        Dim multiPage As RadMultiPage
        Dim panelClose As LiteralControl
        Dim parser As IParserAccessor = panel
        ' Tab strip, toolbar and multipage are added in that order between literals, so the
        ' toolbar renders between the tabs and their content.
        parser.AddParsedSubObject(panelOpen)
        tabStrip = BuildRadTabStripDeleteUser()
        parser.AddParsedSubObject(tabStrip)
        afterTabStrip = BuildLiteralAfterTabStrip()
        parser.AddParsedSubObject(afterTabStrip)
        toolBar = BuildTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        multiPageOpen = BuildLiteralMultiPageOpen()
        parser.AddParsedSubObject(multiPageOpen)
        multiPage = BuildRadMultiPageDeleteUser()
        parser.AddParsedSubObject(multiPage)
        panelClose = BuildLiteralPanelClose()
        parser.AddParsedSubObject(panelClose)
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildControlTree(ByVal control As interface_base_usercontrols_userdelete_ascx)
        ' These two properties are set on the control before any children are built; the tab strip
        ' value equals the ID given in BuildRadTabStripDeleteUser.
        CType(control, SolneZa.SDK.Web.UI.UserControl).DynamicTabsType = "UserDelete"
        CType(control, SolneZa.SDK.Web.UI.UserControl).DynamicTabsTabStrip = "RadTabStripDeleteUser"
        Dim panel As SolneZa.SDK.Web.UI.Panel = BuildPanelContainer()
        Dim parser As IParserAccessor = control
        ' The panel is the only child added directly to this control; every other control hangs
        ' beneath it.
        parser.AddParsedSubObject(panel)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, then the tree is built, so all child controls and
        ' inherited fields exist before Init and Load handlers run.
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub

End Class
End Namespace
