' Builds the control tree for a game query monitoring settings panel: a Telerik tab strip with
' seven tabs, each linked by PageViewID to a page view with the same ID inside a multi-page, plus
' a toolbar, an AJAX proxy and a script block. FrameworkInitialize runs the base setup and then
' BuildControlTree, which calls the BuildControl functions. Each function creates one control,
' stores it in the member of the same name, applies its skin and properties, and returns it so the
' caller can add it as a child. Page views lay out their fields in HTML tables by placing literal
' fragments from the shared constants between label and input controls, so the order of those
' fragments decides the table structure. Nothing here loads, binds or saves setting values.
Imports System.Web.UI
Imports Telerik.Web.UI
Imports Web.GameHosting
Imports Web.Base

Namespace ASP
''' <summary>
''' None of the members assigned in the builders below, such as RadAjaxManager1 or TabStats, is
''' declared in this class, so they come from GameQueryMonitoring1; any code there that reads them
''' gets the instances created here.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gamequerymonitoring_ascx
    Inherits Global.Web.GameHosting.GameQueryMonitoring1

    ''' <summary>
    ''' A line break plus eight spaces, placed between page views in the multi-page and between the
    ''' tab strip and the toolbar; it is only whitespace, so changing it alters the markup text but
    ''' not the layout.
    ''' </summary>
    Private Const Indent As String = vbCrLf & "        "
    ''' <summary>
    ''' Closes the current value cell and row, opens a new row and leaves a FieldName cell open with
    ''' no trailing line break, so the next label lands right inside it; every use pairs it with
    ''' InlineFieldValueCell, which starts directly with "&lt;/td&gt;".
    ''' </summary>
    Private Const NextRowFieldName As String = vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">"
    ''' <summary>
    ''' NextRowFieldName plus a line break and indent, paired with FieldValueCell, which starts with
    ''' its own line break; the two pairings differ only in whitespace and give the same table
    ''' structure.
    ''' </summary>
    Private Const NextRowFieldNameBreak As String = NextRowFieldName & vbCrLf & "                        "
    ''' <summary>
    ''' Like NextRowFieldName, but the name cell also carries the Top class; every use in this file
    ''' comes right before a script label whose value cell holds an eight-row list box.
    ''' </summary>
    Private Const NextRowFieldNameTop As String = vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName Top"">"
    ''' <summary>
    ''' Closes an open FieldName cell and opens the FieldValue cell of the same row, so a label and
    ''' its input share one row; the value cell stays open for the next control and must later be
    ''' closed by a row fragment or by TableEnd.
    ''' </summary>
    Private Const FieldValueCell As String = vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "
    ''' <summary>
    ''' FieldValueCell without the leading line break, for labels that follow NextRowFieldName or
    ''' NextRowFieldNameTop on the same text line.
    ''' </summary>
    Private Const InlineFieldValueCell As String = "</td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "
    ''' <summary>
    ''' Opens a page view's table with a two-column spacer row, then a row whose FieldName cell is
    ''' empty and whose FieldValue cell is left open, so the first control after it, an enable check
    ''' box on each page that uses it, appears in the value column with nothing beside it.
    ''' </summary>
    Private Const TableStart As String = vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">                        " & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "
    ''' <summary>
    ''' Closes the open value cell and its row, adds a closing spacer row and ends the table; it
    ''' assumes exactly one FieldValue cell is still open, which is why each sequence that ends with
    ''' it puts a value control just before it.
    ''' </summary>
    Private Const TableEnd As String = vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "

    Public Sub New()
        ' This path is what ASP.NET uses to work out the control's directory, so relative URLs
        ' such as the one given to ResolveClientUrl in RenderRadScriptBlock1 resolve from the
        ' UserControls folder and not from the hosting page's folder.
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameQueryMonitoring.ascx"
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' Casts the request's profile to DefaultProfile; a null profile comes back as Nothing,
            ' while a profile of any other type makes CType throw InvalidCastException.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' Returning False stops ASP.NET from wiring lifecycle handlers by method name, such as
            ' Page_Load, so handlers for this control must be attached explicitly, for example
            ' with Handles.
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            ' Gives typed access to the running HttpApplication; the cast throws
            ' InvalidCastException if that instance is not a global_asax.
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    Private Function BuildControlRadAjaxManager1() As RadAjaxManagerProxy
        ' The proxy adds its settings to the page's RadAjaxManager. Its single setting makes a
        ' postback raised by the control with ID DropDownListQueryProtocol refresh
        ' RadTabStripMonitoringConfig through AJAX, and the tab strip is the only updated control
        ' listed, so nothing else is named for that refresh.
        Dim ctl As New RadAjaxManagerProxy()
        ' The member is set before configuration and before the instance is returned, so it refers
        ' to the same object that BuildControlTree adds to the tree; the same pattern holds for
        ' every builder below.
        RadAjaxManager1 = ctl
        ctl.ID = "RadAjaxManager1"
        Dim setting As New AjaxSetting()
        setting.AjaxControlID = "DropDownListQueryProtocol"
        Dim updated As New AjaxUpdatedControl()
        updated.ControlID = "RadTabStripMonitoringConfig"
        setting.UpdatedControls.Add(updated)
        ctl.AjaxSettings.Add(setting)
        Return ctl
    End Function

    Private Function BuildControlTabQueryProtocol() As RadTab
        ' This tab is captioned "Query Interval" although its member name says protocol. Its
        ' PageViewID must match the ID given in BuildControlPageViewQueryInterval, or clicking it
        ' will not switch the multi-page to that view.
        Dim ctl As New RadTab()
        TabQueryProtocol = ctl
        ' No SkinID is set on any tab, so ApplyStyleSheetSkin uses only the theme's default RadTab
        ' skin, if the theme has one.
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.Text = "Query Interval"
        ctl.PageViewID = "PageViewQueryInterval"
        ' The tab's ID is passed as a plain string attribute through IAttributeAccessor, not
        ' assigned through an ID property as on the other controls.
        CType(ctl, IAttributeAccessor).SetAttribute("ID", "TabQueryProtocol")
        Return ctl
    End Function

    Private Function BuildControlTabQueryDetection() As RadTab
        ' Second tab, index 1. It is linked by PageViewID rather than by position, but its place
        ' still matches PageViewQueryFailureDetection as the second page view added to the
        ' multi-page.
        Dim ctl As New RadTab()
        TabQueryDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.Text = "Query Failure Detection"
        ctl.PageViewID = "PageViewQueryFailureDetection"
        CType(ctl, IAttributeAccessor).SetAttribute("ID", "TabQueryDetection")
        Return ctl
    End Function

    Private Function BuildControlTabSlotDetection() As RadTab
        ' Third tab, index 2, opening PageViewSlotDetection; if this ID string and the page view's
        ' ID drift apart, the tab stops switching views.
        Dim ctl As New RadTab()
        TabSlotDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.Text = "Slot Detection"
        ctl.PageViewID = "PageViewSlotDetection"
        CType(ctl, IAttributeAccessor).SetAttribute("ID", "TabSlotDetection")
        Return ctl
    End Function

    Private Function BuildControlTabPrivateDetection() As RadTab
        ' Fourth tab, index 3, linked to PageViewPrivateDetection by its PageViewID string.
        Dim ctl As New RadTab()
        TabPrivateDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.Text = "Private Detection"
        ctl.PageViewID = "PageViewPrivateDetection"
        CType(ctl, IAttributeAccessor).SetAttribute("ID", "TabPrivateDetection")
        Return ctl
    End Function

    Private Function BuildControlTabBrandDetection() As RadTab
        ' Fifth tab, index 4, linked to PageViewBrandDetection by its PageViewID string.
        Dim ctl As New RadTab()
        TabBrandDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.Text = "Brand Detection"
        ctl.PageViewID = "PageViewBrandDetection"
        CType(ctl, IAttributeAccessor).SetAttribute("ID", "TabBrandDetection")
        Return ctl
    End Function

    Private Function BuildControlTabRuleDetection() As RadTab
        ' Sixth tab, index 5, linked to PageViewRuleDetection, the only page view that holds a
        ' grid rather than label and value rows.
        Dim ctl As New RadTab()
        TabRuleDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.Text = "Rule Detection"
        ctl.PageViewID = "PageViewRuleDetection"
        CType(ctl, IAttributeAccessor).SetAttribute("ID", "TabRuleDetection")
        Return ctl
    End Function

    Private Function BuildControlTabStats() As RadTab
        ' Seventh and last tab, index 6, linked to PageViewStats, the last page view added in
        ' BuildControlRadMultiPageMonitoringConfig.
        Dim ctl As New RadTab()
        TabStats = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.Text = "Stats"
        ctl.PageViewID = "PageViewStats"
        CType(ctl, IAttributeAccessor).SetAttribute("ID", "TabStats")
        Return ctl
    End Function

    Private Function BuildControlRadTabStripMonitoringConfig() As RadTabStrip
        ' Tabs are added in call order, giving indexes 0 to 6. MultiPageID links the strip to
        ' RadMultiPageMonitoringConfig by ID string, so renaming either side breaks tab switching.
        Dim ctl As New RadTabStrip()
        RadTabStripMonitoringConfig = ctl
        ' SkinID has to be set before ApplyStyleSheetSkin so the named skin is chosen; properties
        ' assigned after that call, such as MultiPageID and SelectedIndex, override anything the
        ' skin sets.
        ctl.SkinID = "RadTabStrip"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "RadTabStripMonitoringConfig"
        ctl.MultiPageID = "RadMultiPageMonitoringConfig"
        ' The strip starts on index 0, the Query Interval tab, which agrees with the multi-page's
        ' SelectedIndex of 0 and with PageViewQueryInterval.Selected being True.
        ctl.SelectedIndex = 0
        ctl.Tabs.Add(BuildControlTabQueryProtocol())
        ctl.Tabs.Add(BuildControlTabQueryDetection())
        ctl.Tabs.Add(BuildControlTabSlotDetection())
        ctl.Tabs.Add(BuildControlTabPrivateDetection())
        ctl.Tabs.Add(BuildControlTabBrandDetection())
        ctl.Tabs.Add(BuildControlTabRuleDetection())
        ctl.Tabs.Add(BuildControlTabStats())
        Return ctl
    End Function

    Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        ' InitializeAsUserControl gives a user control created in code the page link and
        ' initialization it would get if it were declared in markup; it is called before the ID is
        ' set and before the control joins the tree.
        Dim ctl As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = ctl
        ctl.InitializeAsUserControl(Me.Page)
        ctl.ID = "TabToolBar1"
        Return ctl
    End Function

    ' Query interval page

    Private Function BuildControlLabelQueryInterval() As SolneZa.SDK.Web.UI.Label
        ' Captions in this file are fixed text assigned on every build, so EnableViewState False
        ' keeps them out of view state without losing anything on postback.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryInterval = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelQueryInterval"
        ctl.EnableViewState = False
        ctl.Text = "Query Interval:"
        Return ctl
    End Function

    Private Function BuildControlNumericTextBoxQueryInterval() As SolneZa.SDK.Web.UI.NumericTextBox
        ' Holds the seconds between queries. The tooltip text includes HTML bold tags, so it reads
        ' as intended only where tooltips render markup. No minimum or maximum is set here; the
        ' NumericTextBoxUInt skin is the only constraint applied in this file.
        Dim ctl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxQueryInterval = ctl
        ctl.SkinID = "NumericTextBoxUInt"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "NumericTextBoxQueryInterval"
        ctl.ToolTip = "The <b>seconds</b> between queries. The default is 5 minutes (300 seconds). Set to 0 to disable."
        ' Rounding is turned on for every numeric box in this file, so a value with more digits
        ' than the skin's number format allows is rounded rather than refused by the box.
        ctl.NumberFormat.AllowRounding = True
        Return ctl
    End Function

    Private Function BuildControlLabelQueryIntervalRetry() As SolneZa.SDK.Web.UI.Label
        ' Caption for the retry interval row, the second row of the query interval table.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryIntervalRetry = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelQueryIntervalRetry"
        ctl.EnableViewState = False
        ctl.Text = "Query Interval Retry:"
        Return ctl
    End Function

    Private Function BuildControlNumericTextBoxQueryIntervalRetry() As SolneZa.SDK.Web.UI.NumericTextBox
        ' The retry delay in seconds. Only the tooltip describes the sequence of a first failure,
        ' a wait and a second failure; nothing in this file links this value to
        ' NumericTextBoxQueryInterval.
        Dim ctl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxQueryIntervalRetry = ctl
        ctl.SkinID = "NumericTextBoxUInt"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "NumericTextBoxQueryIntervalRetry"
        ctl.ToolTip = "If the first query fails, the <b>seconds</b> to wait before trying again. The default is 30 seconds. If the query fails the second time the configured actions are taken. Set to 0 to disable."
        ctl.NumberFormat.AllowRounding = True
        Return ctl
    End Function

    Private Function BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        ' Added to PanelQueryInterval after the last field row is closed and before the closing
        ' spacer row, so whatever it renders lands directly inside the table between rows rather
        ' than inside a cell.
        Dim ctl As New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = ctl
        ctl.InitializeAsUserControl(Me.Page)
        ctl.ID = "RecordInformation1"
        Return ctl
    End Function

    Private Function BuildControlPanelQueryInterval() As SolneZa.SDK.Web.UI.Panel
        ' The panel writes its own table instead of using TableStart: the first row places the
        ' interval label in the FieldName cell instead of leaving it empty, and the table is
        ' closed by hand because RecordInformation1 sits between the last row and the spacer row.
        Dim ctl As New SolneZa.SDK.Web.UI.Panel()
        PanelQueryInterval = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PanelQueryInterval"
        Dim parser As IParserAccessor = ctl
        ' This opening fragment ends inside an open FieldName cell, which is why the label comes
        ' next and FieldValueCell follows it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildControlLabelQueryInterval())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlNumericTextBoxQueryInterval())
        ' The Break variant gives the retry label its own indented line; the interval box's value
        ' cell is closed by the first part of this fragment.
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelQueryIntervalRetry())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlNumericTextBoxQueryIntervalRetry())
        ' Closes the retry row completely, so the next child is added at table level rather than
        ' inside a cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                "))
        parser.AddParsedSubObject(BuildControlRecordInformation1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            "))
        Return ctl
    End Function

    Private Function BuildControlPageViewQueryInterval() As RadPageView
        ' The page view holding only PanelQueryInterval. It is the only view marked Selected,
        ' which together with SelectedIndex 0 on both the strip and the multi-page makes it the
        ' view shown on first render.
        Dim ctl As New RadPageView()
        PageViewQueryInterval = ctl
        ctl.SkinID = "RadPageView"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PageViewQueryInterval"
        ctl.Selected = True
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "            "))
        parser.AddParsedSubObject(BuildControlPanelQueryInterval())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "        "))
        Return ctl
    End Function

    ' Query failure detection page

    Private Function BuildControlCheckBoxEnableQueryFailureDetection() As SolneZa.SDK.Web.UI.CheckBox
        ' Goes into the open value cell left by TableStart. It has no SkinID, so only a default
        ' check box skin applies, and it starts unchecked because Checked is never set.
        Dim ctl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableQueryFailureDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "CheckBoxEnableQueryFailureDetection"
        ctl.Text = "Enable query failure detection"
        ctl.ToolTip = "Enables actions to be taken when the query does not return any results."
        Return ctl
    End Function

    Private Function BuildControlLabelQueryFailureActions() As SolneZa.SDK.Web.UI.Label
        ' Caption for the first action row; it follows NextRowFieldName directly, so it uses the
        ' inline value cell fragment.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryFailureActions = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelQueryFailureActions"
        ctl.EnableViewState = False
        ctl.Text = "Failure Actions:"
        Return ctl
    End Function

    Private Function BuildControlPlaceHolderQueryFailureActions() As SolneZa.SDK.Web.UI.PlaceHolder
        ' Unlike most controls in this file, the placeholders never call ApplyStyleSheetSkin, so
        ' no theme skin is applied to them. FlagColumns is set to 4 here and on each of the other
        ' four action placeholders.
        Dim ctl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderQueryFailureActions = ctl
        ctl.ID = "PlaceHolderQueryFailureActions"
        ctl.FlagColumns = 4
        ctl.ToolTip = "The actions to take when the query fails."
        Return ctl
    End Function

    Private Function BuildControlLabelQueryFailureScript() As SolneZa.SDK.Web.UI.Label
        ' Caption placed after NextRowFieldNameTop, so its name cell carries the Top class next to
        ' the tall list box.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryFailureScript = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelQueryFailureScript"
        ctl.EnableViewState = False
        ctl.Text = "Failure Scripts:"
        Return ctl
    End Function

    Private Function BuildControlListBoxQueryFailureScript() As SolneZa.SDK.Web.UI.ListBox
        ' The style attribute is written as an inline min-width of 300 pixels. Eight rows are
        ' visible and several scripts can be selected at once. When a source is bound, each item
        ' shows DescriptionWithOperatingSystem and carries ScriptId as its value, and a source
        ' item without those properties makes the data binding throw.
        Dim ctl As New SolneZa.SDK.Web.UI.ListBox()
        ListBoxQueryFailureScript = ctl
        ctl.SkinID = "ListBox"
        ctl.ApplyStyleSheetSkin(Me.Page)
        CType(ctl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        ctl.Rows = 8
        ctl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        ctl.DataTextField = "DescriptionWithOperatingSystem"
        ctl.DataValueField = "ScriptId"
        ctl.ID = "ListBoxQueryFailureScript"
        ctl.ToolTip = "Scripts that are executed when the query fails."
        Return ctl
    End Function

    Private Function BuildControlLabelQueryFailureUserTemplate() As SolneZa.SDK.Web.UI.Label
        ' EnableViewState is set before ID here, unlike the earlier labels; the order of these two
        ' assignments has no effect.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryFailureUserTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelQueryFailureUserTemplate"
        ctl.Text = "User Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListQueryFailureUserTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Items take their text from Name and their value from UniqueKeyValue; the admin list
        ' below uses the same fields, so both can be bound to one source.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListQueryFailureUserTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListQueryFailureUserTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlLabelQueryFailureAdminTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the admin template row that closes the query failure group.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelQueryFailureAdminTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelQueryFailureAdminTemplate"
        ctl.Text = "Admin Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListQueryFailureAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Last control of the query failure group; the literal added after it closes this value
        ' cell and inserts a blank row before the max failures group.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListQueryFailureAdminTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListQueryFailureAdminTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlLabelMaxFailures() As SolneZa.SDK.Web.UI.Label
        ' The caption reads "Max Failures:", but the box it labels is NumericTextBoxMaxRestarts,
        ' whose tooltip describes a number of restarts; the member names and the caption do not
        ' match.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelMaxFailures = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelMaxFailures"
        ctl.Text = "Max Failures:"
        Return ctl
    End Function

    Private Function BuildControlNumericTextBoxMaxRestarts() As SolneZa.SDK.Web.UI.NumericTextBox
        ' Count box for the max failures group. Its tooltip says 0 disables it, but nothing in
        ' this file treats 0 differently from any other value.
        Dim ctl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxMaxRestarts = ctl
        ctl.SkinID = "NumericTextBoxUInt"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "NumericTextBoxMaxRestarts"
        ctl.ToolTip = "The maximum number of restarts when the query does not respond. Set to 0 to disable."
        ctl.NumberFormat.AllowRounding = True
        Return ctl
    End Function

    Private Function BuildControlLabelMaxQueryFailuresActions() As SolneZa.SDK.Web.UI.Label
        ' Caption for the max failures actions row, the second row of the max failures group.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelMaxQueryFailuresActions = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelMaxQueryFailuresActions"
        ctl.EnableViewState = False
        ctl.Text = "Max Failures Actions:"
        Return ctl
    End Function

    Private Function BuildControlPlaceHolderMaxQueryFailuresActions() As SolneZa.SDK.Web.UI.PlaceHolder
        ' Second action placeholder on this page, set up the same way as
        ' PlaceHolderQueryFailureActions but with its own ID and tooltip.
        Dim ctl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderMaxQueryFailuresActions = ctl
        ctl.ID = "PlaceHolderMaxQueryFailuresActions"
        ctl.FlagColumns = 4
        ctl.ToolTip = "The actions to take when the query failures reaches the maximum allowed."
        Return ctl
    End Function

    Private Function BuildControlLabelMaxQueryFailuresScript() As SolneZa.SDK.Web.UI.Label
        ' Caption next to the max failures script list, placed after NextRowFieldNameTop like the
        ' first group's script caption.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelMaxQueryFailuresScript = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelMaxQueryFailuresScript"
        ctl.EnableViewState = False
        ctl.Text = "Max Failures Scripts:"
        Return ctl
    End Function

    Private Function BuildControlListBoxMaxQueryFailuresScript() As SolneZa.SDK.Web.UI.ListBox
        ' Same layout and bound fields as ListBoxQueryFailureScript, but holds its own selection,
        ' so the two groups can run different scripts.
        Dim ctl As New SolneZa.SDK.Web.UI.ListBox()
        ListBoxMaxQueryFailuresScript = ctl
        ctl.SkinID = "ListBox"
        ctl.ApplyStyleSheetSkin(Me.Page)
        CType(ctl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        ctl.Rows = 8
        ctl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        ctl.DataTextField = "DescriptionWithOperatingSystem"
        ctl.DataValueField = "ScriptId"
        ctl.ID = "ListBoxMaxQueryFailuresScript"
        ctl.ToolTip = "Scripts that are executed when the query failures reaches the maximum allowed."
        Return ctl
    End Function

    Private Function BuildControlLabelMaxQueryFailuresUserTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the user template row of the max failures group.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelMaxQueryFailuresUserTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelMaxQueryFailuresUserTemplate"
        ctl.Text = "User Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListMaxQueryFailuresUserTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Bound through the same Name and UniqueKeyValue fields as the other template lists.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListMaxQueryFailuresUserTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListMaxQueryFailuresUserTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlLabelMaxQueryFailuresAdminTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the last row on this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelMaxQueryFailuresAdminTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelMaxQueryFailuresAdminTemplate"
        ctl.Text = "Admin Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListMaxQueryFailuresAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Last value control on the page; the value cell it sits in stays open until TableEnd
        ' closes it.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListMaxQueryFailuresAdminTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListMaxQueryFailuresAdminTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlPageViewQueryFailureDetection() As RadPageView
        ' Two groups share one table. From TableStart the trace runs: check box, actions row,
        ' script row, user template row, admin template row, then a blank spacer row, then the max
        ' failures count, actions, scripts and two template rows, then TableEnd. Each fragment
        ' leaves one cell open for the control after it.
        Dim ctl As New RadPageView()
        PageViewQueryFailureDetection = ctl
        ctl.SkinID = "RadPageView"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PageViewQueryFailureDetection"
        Dim parser As IParserAccessor = ctl
        ' TableStart leaves the value cell open, so the enable check box becomes the only content
        ' of the first data row.
        parser.AddParsedSubObject(New LiteralControl(TableStart))
        parser.AddParsedSubObject(BuildControlCheckBoxEnableQueryFailureDetection())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldName))
        parser.AddParsedSubObject(BuildControlLabelQueryFailureActions())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlPlaceHolderQueryFailureActions())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameTop))
        parser.AddParsedSubObject(BuildControlLabelQueryFailureScript())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlListBoxQueryFailureScript())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelQueryFailureUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListQueryFailureUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelQueryFailureAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListQueryFailureAdminTemplate())
        ' Closes the admin template row, adds a separator row with an empty name cell and a
        ' non-breaking space in the value cell, and opens the FieldName cell for the max failures
        ' caption.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName""></td>" & vbCrLf & "                    <td class=""FieldValue"">&nbsp;</td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildControlLabelMaxFailures())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlNumericTextBoxMaxRestarts())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldName))
        parser.AddParsedSubObject(BuildControlLabelMaxQueryFailuresActions())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlPlaceHolderMaxQueryFailuresActions())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameTop))
        parser.AddParsedSubObject(BuildControlLabelMaxQueryFailuresScript())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlListBoxMaxQueryFailuresScript())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelMaxQueryFailuresUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListMaxQueryFailuresUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelMaxQueryFailuresAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListMaxQueryFailuresAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(TableEnd))
        Return ctl
    End Function

    ' Slot detection page

    Private Function BuildControlCheckBoxEnableSlotDetection() As SolneZa.SDK.Web.UI.CheckBox
        ' Enable switch for slot detection, placed in the open value cell that TableStart leaves;
        ' it starts unchecked.
        Dim ctl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableSlotDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "CheckBoxEnableSlotDetection"
        ctl.Text = "Enable slot detection"
        ctl.ToolTip = "Enables actions to be taken when the slots have been increased."
        Return ctl
    End Function

    Private Function BuildControlLabelAdditionalSlotsAllowed() As SolneZa.SDK.Web.UI.Label
        ' Caption for the extra slot count row, the first labelled row on this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelAdditionalSlotsAllowed = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelAdditionalSlotsAllowed"
        ctl.EnableViewState = False
        ctl.Text = "Additional Allowed:"
        Return ctl
    End Function

    Private Function BuildControlNumericTextBoxAditionalSlotsAllowed() As SolneZa.SDK.Web.UI.NumericTextBox
        ' The member and ID keep the spelling "Aditional", so any lookup by ID string has to use
        ' exactly that spelling. Rounding and the UInt skin match the other numeric boxes.
        Dim ctl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxAditionalSlotsAllowed = ctl
        ctl.SkinID = "NumericTextBoxUInt"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "NumericTextBoxAditionalSlotsAllowed"
        ctl.ToolTip = "The number of additional slots that are allowed for this game. For example this can be used to allow an additional slot for HLTV."
        ctl.NumberFormat.AllowRounding = True
        Return ctl
    End Function

    Private Function BuildControlLabelSlotActions() As SolneZa.SDK.Web.UI.Label
        ' Caption text "Actions:" is shared with the private and brand pages; each label is still
        ' a separate control with its own ID.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelSlotActions = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelSlotActions"
        ctl.EnableViewState = False
        ctl.Text = "Actions:"
        Return ctl
    End Function

    Private Function BuildControlPlaceHolderSlotActions() As SolneZa.SDK.Web.UI.PlaceHolder
        ' Action placeholder for this page, with no skin applied, like the other action
        ' placeholders.
        Dim ctl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderSlotActions = ctl
        ctl.ID = "PlaceHolderSlotActions"
        ctl.FlagColumns = 4
        ctl.ToolTip = "The actions to take when the slots have been increased."
        Return ctl
    End Function

    Private Function BuildControlLabelSlotDetectionScript() As SolneZa.SDK.Web.UI.Label
        ' Caption placed after NextRowFieldNameTop, next to the script list.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelSlotDetectionScript = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelSlotDetectionScript"
        ctl.EnableViewState = False
        ctl.Text = "Scripts:"
        Return ctl
    End Function

    Private Function BuildControlListBoxSlotDetectionScript() As SolneZa.SDK.Web.UI.ListBox
        ' Multi-select script list set up the same way as the list boxes on the query failure
        ' page, with ScriptId as the item value.
        Dim ctl As New SolneZa.SDK.Web.UI.ListBox()
        ListBoxSlotDetectionScript = ctl
        ctl.SkinID = "ListBox"
        ctl.ApplyStyleSheetSkin(Me.Page)
        CType(ctl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        ctl.Rows = 8
        ctl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        ctl.DataTextField = "DescriptionWithOperatingSystem"
        ctl.DataValueField = "ScriptId"
        ctl.ID = "ListBoxSlotDetectionScript"
        ctl.ToolTip = "Scripts that are executed when the slots have increased."
        Return ctl
    End Function

    Private Function BuildControlLabelSlotDetectionUserTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the user template row of this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelSlotDetectionUserTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelSlotDetectionUserTemplate"
        ctl.Text = "User Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListSlotDetectionUserTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Template list bound through Name and UniqueKeyValue like every other template list.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListSlotDetectionUserTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListSlotDetectionUserTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlLabelSlotDetectionAdminTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the admin template row, the last row on this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelSlotDetectionAdminTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelSlotDetectionAdminTemplate"
        ctl.Text = "Admin Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListSlotDetectionAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Last value control on the page; TableEnd closes the cell it sits in.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListSlotDetectionAdminTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListSlotDetectionAdminTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlPageViewSlotDetection() As RadPageView
        Dim ctl As New RadPageView()
        PageViewSlotDetection = ctl
        ctl.SkinID = "RadPageView"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PageViewSlotDetection"
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(TableStart))
        parser.AddParsedSubObject(BuildControlCheckBoxEnableSlotDetection())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelAdditionalSlotsAllowed())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlNumericTextBoxAditionalSlotsAllowed())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldName))
        parser.AddParsedSubObject(BuildControlLabelSlotActions())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlPlaceHolderSlotActions())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameTop))
        parser.AddParsedSubObject(BuildControlLabelSlotDetectionScript())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlListBoxSlotDetectionScript())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelSlotDetectionUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListSlotDetectionUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelSlotDetectionAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListSlotDetectionAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(TableEnd))
        Return ctl
    End Function

    ' Private detection page

    Private Function BuildControlCheckBoxEnablePrivateDetection() As SolneZa.SDK.Web.UI.CheckBox
        ' Enable switch for private detection, sitting in TableStart's open value cell and
        ' unchecked at first.
        Dim ctl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnablePrivateDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "CheckBoxEnablePrivateDetection"
        ctl.Text = "Enable private detection"
        ctl.ToolTip = "Enables actions to be taken when the service changes from private to public."
        Return ctl
    End Function

    Private Function BuildControlLabelPrivateActions() As SolneZa.SDK.Web.UI.Label
        ' Caption for the actions row, the first labelled row on this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelPrivateActions = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelPrivateActions"
        ctl.EnableViewState = False
        ctl.Text = "Actions:"
        Return ctl
    End Function

    Private Function BuildControlPlaceHolderPrivateActions() As SolneZa.SDK.Web.UI.PlaceHolder
        ' Action placeholder for this page; FlagColumns is 4 and no skin is applied.
        Dim ctl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderPrivateActions = ctl
        ctl.ID = "PlaceHolderPrivateActions"
        ctl.FlagColumns = 4
        ctl.ToolTip = "The actions to take when the service changes from private to public."
        Return ctl
    End Function

    Private Function BuildControlLabelPrivateDetectionScript() As SolneZa.SDK.Web.UI.Label
        ' Caption placed after NextRowFieldNameTop, next to the script list.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelPrivateDetectionScript = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelPrivateDetectionScript"
        ctl.EnableViewState = False
        ctl.Text = "Scripts:"
        Return ctl
    End Function

    Private Function BuildControlListBoxPrivateDetectionScript() As SolneZa.SDK.Web.UI.ListBox
        ' Multi-select script list with the same bound fields as the other script lists.
        Dim ctl As New SolneZa.SDK.Web.UI.ListBox()
        ListBoxPrivateDetectionScript = ctl
        ctl.SkinID = "ListBox"
        ctl.ApplyStyleSheetSkin(Me.Page)
        CType(ctl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        ctl.Rows = 8
        ctl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        ctl.DataTextField = "DescriptionWithOperatingSystem"
        ctl.DataValueField = "ScriptId"
        ctl.ID = "ListBoxPrivateDetectionScript"
        ctl.ToolTip = "Scripts that are executed when the service changes from private to public."
        Return ctl
    End Function

    Private Function BuildControlLabelPrivateDetectionUserTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the user template row.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelPrivateDetectionUserTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelPrivateDetectionUserTemplate"
        ctl.Text = "User Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListPrivateDetectionUserTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' User template list with the shared Name and UniqueKeyValue binding.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListPrivateDetectionUserTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListPrivateDetectionUserTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlLabelPrivateDetectionAdminTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the last row on this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelPrivateDetectionAdminTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelPrivateDetectionAdminTemplate"
        ctl.Text = "Admin Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListPrivateDetectionAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Last value control before TableEnd closes the page's table.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListPrivateDetectionAdminTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListPrivateDetectionAdminTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlPageViewPrivateDetection() As RadPageView
        ' Builds exactly one query failure group: check box, actions, scripts, user template and
        ' admin template, from TableStart to TableEnd, with no count row.
        Dim ctl As New RadPageView()
        PageViewPrivateDetection = ctl
        ctl.SkinID = "RadPageView"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PageViewPrivateDetection"
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(TableStart))
        parser.AddParsedSubObject(BuildControlCheckBoxEnablePrivateDetection())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldName))
        parser.AddParsedSubObject(BuildControlLabelPrivateActions())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlPlaceHolderPrivateActions())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameTop))
        parser.AddParsedSubObject(BuildControlLabelPrivateDetectionScript())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlListBoxPrivateDetectionScript())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelPrivateDetectionUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListPrivateDetectionUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelPrivateDetectionAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListPrivateDetectionAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(TableEnd))
        Return ctl
    End Function

    ' Brand detection page

    Private Function BuildControlCheckBoxEnableBrandDetection() As SolneZa.SDK.Web.UI.CheckBox
        ' Enable switch for brand detection, placed in TableStart's open value cell and unchecked
        ' at first.
        Dim ctl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableBrandDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "CheckBoxEnableBrandDetection"
        ctl.Text = "Enable brand detection"
        ctl.ToolTip = "Enables actions to be taken when the service's branding has been removed."
        Return ctl
    End Function

    Private Function BuildControlLabelBrandingActions() As SolneZa.SDK.Web.UI.Label
        ' Unlike the private page, this caption follows the Break fragment but is still paired
        ' with InlineFieldValueCell, which leaves only a small whitespace difference in the
        ' markup.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelBrandingActions = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelBrandingActions"
        ctl.EnableViewState = False
        ctl.Text = "Actions:"
        Return ctl
    End Function

    Private Function BuildControlPlaceHolderBrandingActions() As SolneZa.SDK.Web.UI.PlaceHolder
        ' Action placeholder for this page, set up like the other four.
        Dim ctl As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderBrandingActions = ctl
        ctl.ID = "PlaceHolderBrandingActions"
        ctl.FlagColumns = 4
        ctl.ToolTip = "The actions to take when the service's branding has been removed."
        Return ctl
    End Function

    Private Function BuildControlLabelBrandDetectionScript() As SolneZa.SDK.Web.UI.Label
        ' Caption placed after NextRowFieldNameTop, next to the script list.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelBrandDetectionScript = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelBrandDetectionScript"
        ctl.EnableViewState = False
        ctl.Text = "Scripts:"
        Return ctl
    End Function

    Private Function BuildControlListBoxBrandDetectionScript() As SolneZa.SDK.Web.UI.ListBox
        ' Multi-select script list; its selection is separate from the lists on the other pages.
        Dim ctl As New SolneZa.SDK.Web.UI.ListBox()
        ListBoxBrandDetectionScript = ctl
        ctl.SkinID = "ListBox"
        ctl.ApplyStyleSheetSkin(Me.Page)
        CType(ctl, IAttributeAccessor).SetAttribute("style", "min-width:300px")
        ctl.Rows = 8
        ctl.SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple
        ctl.DataTextField = "DescriptionWithOperatingSystem"
        ctl.DataValueField = "ScriptId"
        ctl.ID = "ListBoxBrandDetectionScript"
        ctl.ToolTip = "Scripts that are executed when the service's branding is removed."
        Return ctl
    End Function

    Private Function BuildControlLabelBrandDetectionUserTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the user template row.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelBrandDetectionUserTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelBrandDetectionUserTemplate"
        ctl.Text = "User Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListBrandDetectionUserTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' User template list with the shared Name and UniqueKeyValue binding.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListBrandDetectionUserTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListBrandDetectionUserTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlLabelBrandDetectionAdminTemplate() As SolneZa.SDK.Web.UI.Label
        ' Caption for the last row on this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelBrandDetectionAdminTemplate = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.EnableViewState = False
        ctl.ID = "LabelBrandDetectionAdminTemplate"
        ctl.Text = "Admin Mail Template:"
        Return ctl
    End Function

    Private Function BuildControlDropDownListBrandDetectionAdminTemplate() As SolneZa.SDK.Web.UI.DropDownList
        ' Last value control; TableEnd closes the cell it sits in.
        Dim ctl As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListBrandDetectionAdminTemplate = ctl
        ctl.SkinID = "DropDownList"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "DropDownListBrandDetectionAdminTemplate"
        ctl.DataTextField = "Name"
        ctl.DataValueField = "UniqueKeyValue"
        Return ctl
    End Function

    Private Function BuildControlPageViewBrandDetection() As RadPageView
        ' Same row sequence as PageViewPrivateDetection, except for the whitespace fragment after
        ' the check box.
        Dim ctl As New RadPageView()
        PageViewBrandDetection = ctl
        ctl.SkinID = "RadPageView"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PageViewBrandDetection"
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(TableStart))
        parser.AddParsedSubObject(BuildControlCheckBoxEnableBrandDetection())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelBrandingActions())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlPlaceHolderBrandingActions())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameTop))
        parser.AddParsedSubObject(BuildControlLabelBrandDetectionScript())
        parser.AddParsedSubObject(New LiteralControl(InlineFieldValueCell))
        parser.AddParsedSubObject(BuildControlListBoxBrandDetectionScript())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelBrandDetectionUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListBrandDetectionUserTemplate())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelBrandDetectionAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlDropDownListBrandDetectionAdminTemplate())
        parser.AddParsedSubObject(New LiteralControl(TableEnd))
        Return ctl
    End Function

    ' Rule detection page

    Private Function BuildControlCheckBoxEnableRuleDetection() As SolneZa.SDK.Web.UI.CheckBox
        ' The only field placed in this page's first table; that table is closed right after it so
        ' the grid can use a table of its own.
        Dim ctl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableRuleDetection = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "CheckBoxEnableRuleDetection"
        ctl.Text = "Enable rule detection"
        ctl.ToolTip = "Enables actions to be taken when the game service's rules have changed."
        Return ctl
    End Function

    Private Function BuildControlGridRules() As interface_base_usercontrols_grid_grid_ascx
        ' The grid user control is initialized for the page and then viewed as Web.Base.Grid to
        ' set its options. Adding rows, the header and the footer are on; caching, export,
        ' filtering, settings, paging, refresh, sorting, grouping and the always-on message are
        ' off, so every rule row shows at once in a fixed order.
        Dim ctl As New interface_base_usercontrols_grid_grid_ascx()
        GridRules = ctl
        ctl.InitializeAsUserControl(Me.Page)
        ctl.ID = "GridRules"
        Dim grid As Global.Web.Base.Grid = ctl
        grid.CanAddNew = True
        grid.EnableCache = False
        grid.EnableExport = False
        grid.EnableFiltering = False
        grid.EnableGridSettings = False
        grid.EnablePaging = False
        grid.ShowFooter = True
        grid.ShowHeader = True
        grid.EnableRefresh = False
        grid.EnableSorting = False
        grid.AlwaysShowMessage = False
        grid.EnableGrouping = False
        Return ctl
    End Function

    Private Function BuildControlPageViewRuleDetection() As RadPageView
        ' Does not use TableEnd: the fragment after the check box closes the first table itself
        ' and opens a second, 500 pixel wide table whose single cell holds GridRules; the final
        ' fragment closes that cell, row and table.
        Dim ctl As New RadPageView()
        PageViewRuleDetection = ctl
        ctl.SkinID = "RadPageView"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PageViewRuleDetection"
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(TableStart))
        parser.AddParsedSubObject(BuildControlCheckBoxEnableRuleDetection())
        ' This fragment closes the check box cell and row, adds the closing spacer row, ends the
        ' first table and opens the grid table, leaving one cell open for the grid.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""500px"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildControlGridRules())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </table>" & vbCrLf & "        "))
        Return ctl
    End Function

    ' Stats page

    Private Function BuildControlCheckBoxEnableLiveStats() As SolneZa.SDK.Web.UI.CheckBox
        Dim ctl As New SolneZa.SDK.Web.UI.CheckBox()
        ' The only check box in this file that starts checked; because the builder sets it, a
        ' first render shows live stats as enabled until other code assigns Checked.
        CheckBoxEnableLiveStats = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "CheckBoxEnableLiveStats"
        ctl.Checked = True
        ctl.Text = "Enable live stats"
        ctl.ToolTip = "Saves the last query results to tc_game_service_live_stats. This allows the use of the Live Stats widget and custom coding on your website."
        Return ctl
    End Function

    Private Function BuildControlCheckBoxEnableStats() As SolneZa.SDK.Web.UI.CheckBox
        ' Second check box on the stats page, unchecked at first.
        Dim ctl As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableStats = ctl
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "CheckBoxEnableStats"
        ctl.Text = "Enable activity and resource usage stats"
        ctl.ToolTip = "Enables the collection of player activity and resource usage for this game."
        Return ctl
    End Function

    Private Function BuildControlLabelStatsCollectionInterval() As SolneZa.SDK.Web.UI.Label
        ' Caption for the collection interval row.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelStatsCollectionInterval = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelStatsCollectionInterval"
        ctl.EnableViewState = False
        ctl.Text = "Collection Interval:"
        Return ctl
    End Function

    Private Function BuildControlNumericTextBoxStatsCollectionInterval() As SolneZa.SDK.Web.UI.NumericTextBox
        ' Its tooltip requires a value at least as large as the query interval, for example 900
        ' against a query interval of 300 passes while 120 would not, but no validator in this
        ' file compares this box with NumericTextBoxQueryInterval.
        Dim ctl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxStatsCollectionInterval = ctl
        ctl.SkinID = "NumericTextBoxUInt"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "NumericTextBoxStatsCollectionInterval"
        ctl.ToolTip = "The interval in <b>seconds</b> at which the stats are collected. The default is 15 minutes (900 seconds). This value must be equal or greater than 'Query Interval'.<br/><br/><span style=""color:#FF0000;"">*The lower the value, the more space and CPU time it will take to store this information.</span>"
        ctl.NumberFormat.AllowRounding = True
        Return ctl
    End Function

    Private Function BuildControlLabelDetailedStatsMaxDays() As SolneZa.SDK.Web.UI.Label
        ' Caption for the detailed data retention row.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelDetailedStatsMaxDays = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelDetailedStatsMaxDays"
        ctl.EnableViewState = False
        ctl.Text = "Max Detailed Days:"
        Return ctl
    End Function

    Private Function BuildControlNumericTextBoxDetailedStatsMaxDays() As SolneZa.SDK.Web.UI.NumericTextBox
        ' Number of days detailed stats are kept; only the tooltip gives the meaning of 0, and no
        ' range is set here.
        Dim ctl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxDetailedStatsMaxDays = ctl
        ctl.SkinID = "NumericTextBoxUInt"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "NumericTextBoxDetailedStatsMaxDays"
        ctl.ToolTip = "The maximum number of days that the detailed data is kept in the database. The default is 7 days. Records older than the specified number of days will be converted to historical information. Set to 0 to never convert to historical stats."
        ctl.NumberFormat.AllowRounding = True
        Return ctl
    End Function

    Private Function BuildControlLabelHistoricalStatsMaxDays() As SolneZa.SDK.Web.UI.Label
        ' Caption for the historical retention row, the last row on this page.
        Dim ctl As New SolneZa.SDK.Web.UI.Label()
        LabelHistoricalStatsMaxDays = ctl
        ctl.SkinID = "Label"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "LabelHistoricalStatsMaxDays"
        ctl.EnableViewState = False
        ctl.Text = "Max Historical Days:"
        Return ctl
    End Function

    Private Function BuildControlNumericTextBoxHistoricalStatsMaxDays() As SolneZa.SDK.Web.UI.NumericTextBox
        ' Number of days historical stats are kept; it is the last value control, so TableEnd
        ' closes its cell.
        Dim ctl As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxHistoricalStatsMaxDays = ctl
        ctl.SkinID = "NumericTextBoxUInt"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "NumericTextBoxHistoricalStatsMaxDays"
        ctl.ToolTip = "The maximum number of days that the historical data is kept in the database. The default is 30 days. Historical data uses less disk space, only 1 database record per service per hour. Set to 0 to never delete historical stats."
        ctl.NumberFormat.AllowRounding = True
        Return ctl
    End Function

    Private Function BuildControlPageViewStats() As RadPageView
        ' Both check boxes sit in the value column: TableStart opens the first empty-name row, and
        ' the fragment after live stats repeats that pattern for a second row. Three caption and
        ' number rows follow, then TableEnd.
        Dim ctl As New RadPageView()
        PageViewStats = ctl
        ctl.SkinID = "RadPageView"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PageViewStats"
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(TableStart))
        parser.AddParsedSubObject(BuildControlCheckBoxEnableLiveStats())
        ' Closes the live stats row and opens a new row whose FieldName cell is empty, the same
        ' shape as the last part of TableStart.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">                        " & vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(BuildControlCheckBoxEnableStats())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelStatsCollectionInterval())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlNumericTextBoxStatsCollectionInterval())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelDetailedStatsMaxDays())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlNumericTextBoxDetailedStatsMaxDays())
        parser.AddParsedSubObject(New LiteralControl(NextRowFieldNameBreak))
        parser.AddParsedSubObject(BuildControlLabelHistoricalStatsMaxDays())
        parser.AddParsedSubObject(New LiteralControl(FieldValueCell))
        parser.AddParsedSubObject(BuildControlNumericTextBoxHistoricalStatsMaxDays())
        parser.AddParsedSubObject(New LiteralControl(TableEnd))
        Return ctl
    End Function

    Private Function BuildControlRadMultiPageMonitoringConfig() As RadMultiPage
        ' Page views are added in the same order as the tabs, and their IDs match the tabs'
        ' PageViewID strings; SelectedIndex 0 shows the query interval view first.
        Dim ctl As New RadMultiPage()
        RadMultiPageMonitoringConfig = ctl
        ctl.SkinID = "RadMultiPage"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "RadMultiPageMonitoringConfig"
        ctl.SelectedIndex = 0
        ' Scroll bars are turned off. DontChangeOverFlow is passed only as a string attribute
        ' through IAttributeAccessor, so it reaches the control as markup rather than as a typed
        ' property.
        ctl.ScrollBars = MultiPageScrollBars.None
        CType(ctl, IAttributeAccessor).SetAttribute("DontChangeOverFlow", "true")
        Dim parser As IParserAccessor = ctl
        ' Indent literals between views only separate them in the markup and add nothing between
        ' the views.
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlPageViewQueryInterval())
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlPageViewQueryFailureDetection())
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlPageViewSlotDetection())
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlPageViewPrivateDetection())
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlPageViewBrandDetection())
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlPageViewRuleDetection())
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlPageViewStats())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctl
    End Function

    Private Function BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        ' Top-level container. The tab strip and the toolbar are wrapped in one div, and the
        ' multi-page follows after that div, so the toolbar renders between the tabs and the page
        ' content.
        Dim ctl As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = ctl
        ctl.SkinID = "Panel"
        ctl.ApplyStyleSheetSkin(Me.Page)
        ctl.ID = "PanelContainer"
        ' IsHeaderContainer is set after the skin is applied, so this value wins over any value
        ' from the Panel skin.
        ctl.IsHeaderContainer = True
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        "))
        parser.AddParsedSubObject(BuildControlRadTabStripMonitoringConfig())
        parser.AddParsedSubObject(New LiteralControl(Indent))
        parser.AddParsedSubObject(BuildControlTabToolBar1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        parser.AddParsedSubObject(BuildControlRadMultiPageMonitoringConfig())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Return ctl
    End Function

    Private Function BuildControlRadScriptBlock1() As RadScriptBlock
        ' SetRenderMethodDelegate makes the block render through RenderRadScriptBlock1 instead of
        ' rendering child controls, so the script text is written while the page renders.
        Dim ctl As New RadScriptBlock()
        RadScriptBlock1 = ctl
        ctl.ID = "RadScriptBlock1"
        ctl.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRadScriptBlock1))
        Return ctl
    End Function

    Private Sub RenderRadScriptBlock1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Defines MailTemplateTemplateDialog(field, variables) on the client, which stores the
        ' field name on window.CurrentMailTemplate and then opens the template dialog window.
        writer.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "function MailTemplateTemplateDialog(field, variables) {" & vbCrLf & "    window.CurrentMailTemplate=field;" & vbCrLf & "    SolneZa.Utility.openWindow('")
        ' Tracing this call with gameid=7: the string becomes
        ' "../MailTemplateDialog.aspx?gameid=7&template=", resolved from the UserControls folder
        ' to the GameHosting folder and made relative to the requesting page. If gameid is
        ' missing, UrlEncode returns Nothing, String.Format writes it as empty and the URL
        ' contains "gameid=&template=".
        writer.Write(Me.ResolveClientUrl(String.Format("../MailTemplateDialog.aspx?gameid={0}&template=", System.Web.HttpUtility.UrlEncode(Me.Request.QueryString("gameid")))))
        ' The client side appends the field name and "&variables=" plus the variables argument to
        ' the server-resolved URL when the function runs.
        writer.Write("' + field + ""&variables="" + variables, 'MailTemplateDialog', 'Email Template');" & vbCrLf & "}" & vbCrLf & "</script>" & vbCrLf)
    End Sub

    Private Sub BuildControlTree(ByVal ctrl As interface_gamehosting_usercontrols_gamequerymonitoring_ascx)
        ' Adds the AJAX proxy, the container panel and the script block in that order, separated
        ' by line breaks; this order sets their render order within the control.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(BuildControlRadAjaxManager1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(BuildControlPanelContainer())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(BuildControlRadScriptBlock1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        ' The base class is initialized first, and the whole tree is built before the Init phase,
        ' so every member assigned by the builders is set before any Init or Load handler runs.
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub

End Class
End Namespace
