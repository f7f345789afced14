' Builds the About page: a license-information form placed into the master page's
' ContentPlaceHolderMain region. Every named control is exposed through a field declared in
' Web.Base.About, so code in that base class can fill the controls and show or hide them.
' Construction starts in FrameworkInitialize, which calls __BuildControlTree; that method
' registers a template whose builder, __BuildControlContent1, drives a chain of __BuildControl
' functions. Each of those functions creates one control, stores it in its field, applies its skin
' and properties, builds its children and attaches them in markup order. Static HTML between the
' server controls is emitted as LiteralControl fragments whose tags only balance when read in
' sequence. The license tab, the key text box, the save area, three table rows and one div start
' hidden, and every built control is also passed to an optional trace hook that does nothing
' unless its helper type can be loaded.
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Reflection
Imports System.Reflection.Emit
Imports System.Resources
Imports System.Web.Security
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml.Serialization
Imports SolneZa.API.Licensing.Objects.Enum
Imports SolneZa.API.Licensing.Messaging
Imports SolneZa.API.User.Messaging
Imports SolneZa.GameHosting.SDK
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Enumerations
Imports SolneZa.SDK.FileSystem
Imports SolneZa.SDK.Objects
Imports Telerik.Web.UI

Namespace ASP
''' <summary>
''' Page class registered under the virtual path ~/Interface/Base/About.aspx. It implements
''' IReadOnlySessionState, which itself extends IRequiresSessionState. As a result, session data is
''' loaded for each request, but the page takes only a read-only lock. Code in the base class can
''' read session values, but this request does not hold the exclusive session lock that a writable
''' handler would.
''' </summary>
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_about_aspx
    Inherits Global.Web.Base.About
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.SessionState.IReadOnlySessionState

    ''' <summary>
    ''' Hides the inherited Profile with a property typed as DefaultProfile, so callers get its
    ''' members without casting. CType throws InvalidCastException if the configured profile is some
    ''' other type. If Context.Profile is Nothing, it returns Nothing unchanged.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(MyBase.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic event wiring by method name. A method in the base class
    ''' called Page_Load, Page_Init or similar is therefore not hooked up just because of its name.
    ''' Every handler must be attached explicitly, for example with a Handles clause, or it never
    ''' runs.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return false
        End Get
    End Property

    ''' <summary>
    ''' Typed view of the HttpApplication object serving this request, so members of global_asax can
    ''' be reached without a cast at each call site. The CType throws InvalidCastException if the
    ''' application instance is not of that type.
    ''' </summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(MyBase.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Line break (characters 13 and 10, CR LF) emitted as the first child of the content region,
    ''' before the AJAX proxy. Setting TemplateControl ties this literal to the page as its owning
    ''' template, as is done for the other direct children of the content region.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        __ctrl.TemplateControl = Me
        ' Hands the new control and three fixed values to the trace hook. When no helper method
        ' was found, the call returns at once, so the page renders the same whether tracing is
        ' present or not. The same call closes every builder below.
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 365, 2, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Shared field, resolved once when the class's shared fields are initialized, then reused by
    ''' every instance and every builder call. It stays Nothing when the helper type cannot be
    ''' loaded, and that Nothing is the switch __PageInspector_SetTraceData tests.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    ''' <summary>
    ''' Looks up a public method by name on a trace helper type, returning Nothing instead of
    ''' failing when either the type or the method is missing. Its only caller is the initializer of
    ''' __PageInspector_SetTraceDataMethod.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(Byval helperName As String) As Global.System.Reflection.MethodInfo
        Dim helper As Global.System.Reflection.MethodInfo = Nothing
        ' The type is requested by its assembly-qualified name, so it resolves only if that exact
        ' assembly can be loaded into the application. The two False arguments turn off throwing
        ' on failure and case-insensitive matching, so a missing assembly simply yields Nothing.
        Dim helpersType = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)

        ' With no helper type there is nothing to search, and helper keeps its initial Nothing.
        If Not (helpersType Is Nothing) Then
            ' GetMethod returns Nothing when the type has no public method of that name, which the
            ' caller treats the same as a missing type.
            helper = helpersType.GetMethod(helperName)
        End If

        Return helper
    End Function

    ''' <summary>
    ''' Forwards the ParamArray as the argument list of a static call, because the target passed to
    ''' Invoke is Nothing. The null check is what makes tracing optional. Without it, every control
    ''' builder would throw NullReferenceException on servers where the helper type cannot be
    ''' loaded.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal ParamArray parameters As Object())
        If Not (__PageInspector_SetTraceDataMethod Is Nothing) Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Creates the RadAjaxManagerProxy and stores it in RadAjaxManager1, so the base class reaches
    ''' it through that field. A proxy lets a content page add AJAX settings to the single
    ''' RadAjaxManager a page allows. No settings are configured on it here, so any such settings
    ''' must come from code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim __parser As Global.System.Web.UI.TemplateControl = Me
        Dim __ctrl As Global.Telerik.Web.UI.RadAjaxManagerProxy

        __ctrl = New Global.Telerik.Web.UI.RadAjaxManagerProxy
        ' The field is assigned right after construction and before any property is set, so the
        ' field and the control tree always point at the same instance.
        Me.RadAjaxManager1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "RadAjaxManager1"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 367, 138, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Line break placed between the AJAX proxy and PanelContainer inside the content region.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 505, 2, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens a plain div that wraps the tab strip and the toolbar. The first tag of
    ''' __BuildControl__control7 closes it, so editing either literal means keeping the pair
    ''' balanced.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "<div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 600, 13, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the only tab of RadTabStripAbout. ApplyStyleSheetSkin is called with no SkinID set,
    ''' so only the theme's default skin for RadTab applies. The call comes before Text and
    ''' PageViewID, so those explicit values override anything the skin sets.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabLicenseInfo() As Global.Telerik.Web.UI.RadTab
        Dim __ctrl As Global.Telerik.Web.UI.RadTab

        __ctrl = New Global.Telerik.Web.UI.RadTab
        ' Stored in TabLicenseInfo before configuration, so the base class can later switch the
        ' tab on.
        Me.TabLicenseInfo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Text = "License Information"
        ' PageViewID must equal the ID given in __BuildControlPageViewLicenseInformation. That
        ' string is the only link between this tab and the page view it selects inside
        ' RadMultiPageAbout, so renaming one without the other leaves the tab pointing at nothing.
        __ctrl.PageViewID = "PageViewLicenseInformation"
        ' The tab's ID goes through IAttributeAccessor into its attribute collection rather than
        ' through an ID property.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabLicenseInfo")
        ' Hidden by default, so the strip shows no tab until the base class sets Visible to True.
        ' Nothing in this class ties the tab's visibility to the page view, which is selected on
        ' its own in __BuildControlPageViewLicenseInformation.
        __ctrl.Visible = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 772, 165, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the strip's Tabs collection. A single call to __BuildControlTabLicenseInfo leaves the
    ''' strip with exactly one tab, at index 0, which is the index SelectedIndex points at.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.Telerik.Web.UI.RadTabCollection)

        Dim __tab As Global.Telerik.Web.UI.RadTab
        __tab = __BuildControlTabLicenseInfo()
        __ctrl.Add(__tab)
    End Sub

    ''' <summary>
    ''' Creates the tab strip and stores it in RadTabStripAbout. SkinID is set before
    ''' ApplyStyleSheetSkin because that call uses SkinID to choose the theme skin. If the two lines
    ''' were swapped, the default RadTabStrip skin would apply instead of the named one.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripAbout() As Global.Telerik.Web.UI.RadTabStrip
        Dim __ctrl As Global.Telerik.Web.UI.RadTabStrip

        __ctrl = New Global.Telerik.Web.UI.RadTabStrip
        Me.RadTabStripAbout = __ctrl
        __ctrl.SkinID = "RadTabStrip"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadTabStripAbout"
        ' MultiPageID links the strip to RadMultiPageAbout by ID string, so choosing a tab
        ' switches page views in that multipage. The strip and the multipage both start at index
        ' 0, which keeps the selected tab and the shown view in step.
        __ctrl.MultiPageID = "RadMultiPageAbout"
        __ctrl.SelectedIndex = 0
        ' Tabs are added only after the strip's own properties are set, so the collection is
        ' filled on a fully configured strip.
        Me.__BuildControl__control5(__ctrl.Tabs)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 613, 369, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation between the tab strip and the toolbar inside the first div.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 982, 6, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Instantiates the toolbar user control class with New, then stores it in TabToolBar1, a field
    ''' typed as Web.Base.TabToolBar. That CType succeeds only while the user control class keeps
    ''' deriving from that base type.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx

        __ctrl = New Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        Me.TabToolBar1 = CType(__ctrl, Global.Web.Base.TabToolBar)
        ' A user control created with New has not yet built its own contents.
        ' InitializeAsUserControl binds it to this page and runs its initialization, which builds
        ' its child controls. It is called before the ID is set and before the control joins the
        ' tree.
        __ctrl.InitializeAsUserControl(Page)
        __ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 988, 50, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the div opened in __BuildControl__control4, then opens a second div with
    ''' display:block that holds RadMultiPageAbout. That second div stays open until
    ''' __BuildControl__control60 closes it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "<div style=""display:block;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1038, 44, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Line break and indentation placed before the single page view inside RadMultiPageAbout.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1182, 10, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Starts the field table of the license page view: a two-column spacer row, then the first
    ''' data row and its FieldName cell, which LabelKey fills. The table stays open across many
    ''' later literals and server rows and is closed only by __BuildControl__control58. Any row
    ''' added in between must supply its own tr and td tags.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1297, 311, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the key row. Its Text is fixed here, so EnableViewState is off: the caption is
    ''' rebuilt with the same value on every request and gains nothing from being saved in view
    ''' state.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelKey() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelKey = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelKey"
        __ctrl.Text = "License Key:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1608, 125, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the caption cell and opens the FieldValue cell that holds both LabelKeyDisplay and
    ''' TextBoxKey. The key can therefore appear either as read-only text or as an editable box in
    ''' the same place, depending on which one the base class makes visible.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1733, 98, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the key. No Text is set, and view state stays on, so a value the base
    ''' class writes into it survives postbacks without being written again.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelKeyDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelKeyDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelKeyDisplay"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1831, 88, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation separating the key display label from the key text box within the same cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1919, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Masked input for a license key, stored in TextBoxKey. SkinID is set before
    ''' ApplyStyleSheetSkin so the MaskedTextBox skin is chosen, and the mask, width and focus
    ''' behaviour set afterwards override the skin.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxKey() As Global.SolneZa.SDK.Web.UI.MaskedTextBox
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.MaskedTextBox

        __ctrl = New Global.SolneZa.SDK.Web.UI.MaskedTextBox
        Me.TextBoxKey = __ctrl
        __ctrl.SkinID = "MaskedTextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxKey"
        ' Five groups of five mask characters joined by hyphens. That gives 5 × 5 = 25 input
        ' positions plus 4 literal hyphens, 29 characters in all. The hyphens are part of the
        ' mask, so the user types only the 25 characters.
        __ctrl.Mask = "aaaaa-aaaaa-aaaaa-aaaaa-aaaaa"
        ' Fixed width of 300 pixels, built as a Unit of type Pixel so theme or browser sizing does
        ' not change it.
        __ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Focusing the box selects its whole content, so a key pasted in replaces the old value
        ' instead of being inserted into the middle of it.
        __ctrl.SelectionOnFocus = Global.Telerik.Web.UI.SelectionOnFocus.SelectAll
        ' Hidden by default. With Visible False the box is not rendered at all, so the base class
        ' must show it before a key can be typed.
        __ctrl.Visible = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1945, 178, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the key row and opens the FieldName cell of the Licensed To row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2123, 142, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the licensee name row, with fixed text and view state off, like the other fixed
    ''' captions.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicensedTo() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicensedTo = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicensedTo"
        __ctrl.Text = "Licensed To:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2265, 132, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the caption cell and opens the FieldValue cell that holds the name box and its
    ''' validator.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2397, 98, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the TextBoxLabel for the licensee name. Unlike most controls here, it gets no
    ''' ApplyStyleSheetSkin call; instead it takes two skin IDs, one for its text box and one for
    ''' its label. Its ID is the ControlToValidate target of RequiredFieldValidatorLicensedTo, so
    ''' renaming it breaks that validator.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxLabelLicensedTo() As Global.SolneZa.SDK.Web.UI.TextBoxLabel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBoxLabel

        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBoxLabel
        Me.TextBoxLabelLicensedTo = __ctrl
        __ctrl.ID = "TextBoxLabelLicensedTo"
        __ctrl.TextBoxSkinID = "TextBox"
        __ctrl.LabelSkinID = "Label"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2495, 138, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens a div with class Validator around the name validator, so its message sits below the
    ''' box in the same cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        <div class=""Validator"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                            ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2633, 79, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Requires a value in TextBoxLabelLicensedTo, which it names only by ID string. Its
    ''' ValidationGroup matches ButtonSaveLicense, so only a postback from that button runs this
    ''' check, together with the company check in the same group.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorLicensedTo() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator

        __ctrl = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Me.RequiredFieldValidatorLicensedTo = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RequiredFieldValidatorLicensedTo"
        ' Dynamic display reserves no space for the message until validation fails, so the
        ' Validator div takes up no room on a valid form.
        __ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ' The target is looked up by this ID string when validation runs, not held as a reference,
        ' so the string must match the ID set in __BuildControlTextBoxLabelLicensedTo.
        __ctrl.ControlToValidate = "TextBoxLabelLicensedTo"
        __ctrl.ValidationGroup = "SaveLicense"
        __ctrl.ErrorMessage = "The name is required."
        ' When this check fails, focus moves to the empty name field, so the user lands on the
        ' field that needs input.
        __ctrl.SetFocusOnError = true
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2712, 241, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the name validator div and the name row, then opens the company row with an empty
    ''' FieldName cell. The company box therefore sits under the name box with no caption of its
    ''' own. The literal ends by opening the FieldValue cell that holds the company box.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 2953, 246, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' TextBoxLabel for the licensee's company, built the same way as the name box: two skin IDs
    ''' and no ApplyStyleSheetSkin call. Its ID is the ControlToValidate target of
    ''' RequiredFieldValidatorLicensedToCompany.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxLabelLicensedToCompany() As Global.SolneZa.SDK.Web.UI.TextBoxLabel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.TextBoxLabel

        __ctrl = New Global.SolneZa.SDK.Web.UI.TextBoxLabel
        Me.TextBoxLabelLicensedToCompany = __ctrl
        __ctrl.ID = "TextBoxLabelLicensedToCompany"
        __ctrl.TextBoxSkinID = "TextBox"
        __ctrl.LabelSkinID = "Label"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 3199, 145, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens the Validator div for the company check, mirroring the one around the name validator.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        <div class=""Validator"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                            ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 3344, 79, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Requires a company name, in the same SaveLicense group as the name check. Example: with the
    ''' name filled and the company blank, Save fails. Only "The company name is required." appears,
    ''' and focus moves to the company box.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidatorLicensedToCompany() As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator

        __ctrl = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        Me.RequiredFieldValidatorLicensedToCompany = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RequiredFieldValidatorLicensedToCompany"
        __ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        __ctrl.ControlToValidate = "TextBoxLabelLicensedToCompany"
        __ctrl.ValidationGroup = "SaveLicense"
        __ctrl.ErrorMessage = "The company name is required."
        __ctrl.SetFocusOnError = true
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 3423, 263, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the company validator div, its cell and the company row. The next table content comes
    ''' from PlaceHolderSave.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        </div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 3686, 84, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' First child of PlaceHolderSave. It emits a spacer row, then a row whose single centered cell
    ''' spans both columns and holds the Save button. Because these rows live inside the
    ''' placeholder, hiding the placeholder removes them together with the button and leaves no
    ''' empty row in the table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""Centered"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 3846, 244, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Save button of the license form, stored in ButtonSaveLicense. No click handler is attached
    ''' here, and automatic event wiring is off, so a click is handled only if the base class
    ''' subscribes to it explicitly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonSaveLicense() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Button

        __ctrl = New Global.SolneZa.SDK.Web.UI.Button
        Me.ButtonSaveLicense = __ctrl
        __ctrl.SkinID = "SaveButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonSaveLicense"
        ' Only the fixed Text and ValidationGroup are set on the button, so its view state is
        ' turned off.
        __ctrl.EnableViewState = false
        __ctrl.Text = "Save"
        ' The SaveLicense group ties the button to the two required-field validators. A click
        ' validates exactly those two fields and no others.
        __ctrl.ValidationGroup = "SaveLicense"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4090, 163, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the centered cell and the button row, then adds a trailing spacer row, all still
    ''' inside PlaceHolderSave.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4253, 193, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Wraps the save rows in a placeholder stored in PlaceHolderSave. Visible is False by default,
    ''' and a hidden parent hides all its children. ButtonSaveLicense is therefore never rendered
    ''' until the base class shows the placeholder, even though the two validators above are always
    ''' present.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderSave() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.PlaceHolder

        __ctrl = New Global.SolneZa.SDK.Web.UI.PlaceHolder
        Me.PlaceHolderSave = __ctrl
        __ctrl.ID = "PlaceHolderSave"
        __ctrl.Visible = false

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control18()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Button
        __ctrl2 = __BuildControlButtonSaveLicense()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control19()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' AddParsedSubObject order is render order: the spacer and opening row, then the button,
        ' then the closing tags. Reordering these three calls would push the button outside its
        ' table cell.
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 3770, 701, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens the License Type row and its FieldName cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4471, 92, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the license type row, with fixed text and view state off.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicenseType() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicenseType = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicenseType"
        __ctrl.Text = "License Type:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4563, 134, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the caption cell and opens the value cell of the license type row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4697, 98, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the license type. It keeps view state, so a value written by the base
    ''' class persists across postbacks.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicenseTypeDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicenseTypeDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicenseTypeDisplay"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4795, 96, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the license type row. Its trailing indentation sits before TRLicensedRemoteServers,
    ''' the first table row built as a server control rather than as literal tags.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4891, 68, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the caption cell of the remote servers row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5051, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the remote servers row, with fixed text and view state off.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicensedRemotes() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicensedRemotes = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicensedRemotes"
        __ctrl.Text = "Remote Servers:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5077, 140, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the end of the remote servers caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5217, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption cell of TRLicensedRemoteServers, built as an HtmlTableCell so it belongs to the
    ''' row's Cells collection instead of being literal text. The class attribute goes through
    ''' IAttributeAccessor and is rendered exactly as written.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control25()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelLicensedRemotes()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control26()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5029, 215, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the remote servers value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5289, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the remote server value, with view state left on for values set in code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicensedRemotesDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicensedRemotesDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicensedRemotesDisplay"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5315, 100, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the end of the remote servers value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5415, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of TRLicensedRemoteServers, holding LabelLicensedRemotesDisplay between two
    ''' whitespace literals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control28()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelLicensedRemotesDisplay()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control29()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5266, 176, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the caption cell and then the value cell to the row. The order of the two Add calls is
    ''' the column order, which matches the FieldName and FieldValue columns of the literal rows.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __cell As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __cell = __BuildControl__control24()
        __ctrl.Add(__cell)

        __cell = __BuildControl__control27()
        __ctrl.Add(__cell)
    End Sub

    ''' <summary>
    ''' Server-side row, so the base class can show or hide the whole row through
    ''' TRLicensedRemoteServers. Unlike the three server rows after it, Visible is never set here,
    ''' so this row renders unless code hides it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRLicensedRemoteServers() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRLicensedRemoteServers = __ctrl
        __ctrl.ID = "TRLicensedRemoteServers"
        ' Cells are built after the row's ID is set, and each cell builder fills its own content
        ' before being added.
        Me.__BuildControl__control23(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 4959, 506, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace between the remote servers row and the user remotes row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5465, 18, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the user remotes caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5593, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the user remotes row, with fixed text and view state off.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicensedUserRemotes() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicensedUserRemotes = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicensedUserRemotes"
        __ctrl.Text = "User Remote Servers:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5619, 149, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the end of the user remotes caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5768, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption cell of TRLicensedUserRemotes. Its class attribute carries two classes, FieldName
    ''' and Top, the same Top class its value cell uses, so both cells of this taller row share it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName Top")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control33()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelLicensedUserRemotes()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control34()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5567, 228, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the user remotes value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5844, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the user remote servers value. It is the first of two displays in this
    ''' cell, above DivDedicatedServers.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicensedUserRemotesDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicensedUserRemotesDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicensedUserRemotesDisplay"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5870, 104, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace between the user remotes value and the dedicated servers div.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5974, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption for the server count inside DivDedicatedServers. Unlike the other fixed captions it
    ''' keeps view state, because EnableViewState is not set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDedicatedServers() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelDedicatedServers = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDedicatedServers"
        __ctrl.Text = "Servers:"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6061, 110, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' A non-breaking space keeps the caption and its value apart on one line inside the div.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl("&nbsp;")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6171, 6, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the dedicated server count, filled by code elsewhere.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDedicatedServersDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelDedicatedServersDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDedicatedServersDisplay"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6177, 101, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Server-side div inside the user remotes value cell, under LabelLicensedUserRemotesDisplay,
    ''' stored in DivDedicatedServers. It starts hidden, so the div and both of its labels stay out
    ''' of the output until the base class shows it. Because it sits inside TRLicensedUserRemotes,
    ''' that row must be visible as well, or the div still does not appear.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDivDedicatedServers() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.DivDedicatedServers = __ctrl
        __ctrl.Visible = false
        __ctrl.ID = "DivDedicatedServers"

        Dim __ctrl1 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl1 = __BuildControlLabelDedicatedServers()

        Dim __ctrl2 As Global.System.Web.UI.LiteralControl
        __ctrl2 = __BuildControl__control38()

        Dim __ctrl3 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl3 = __BuildControlLabelDedicatedServersDisplay()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' Caption, space, then value: the div renders as a single line of the form caption and
        ' number.
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6000, 284, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Trailing indentation of the user remotes value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6284, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of TRLicensedUserRemotes with five children in order: whitespace, the user
    ''' remotes value, whitespace, DivDedicatedServers, then trailing whitespace. The class adds
    ''' Top, matching the caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue Top")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control36()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelLicensedUserRemotesDisplay()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control37()

        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        __ctrl4 = __BuildControlDivDedicatedServers()

        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        __ctrl5 = __BuildControl__control39()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(__ctrl5)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5817, 494, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the caption cell and then the value cell of the user remotes row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __cell As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __cell = __BuildControl__control32()
        __ctrl.Add(__cell)

        __cell = __BuildControl__control35()
        __ctrl.Add(__cell)
    End Sub

    ''' <summary>
    ''' Server-side row for user remote servers. It is hidden by default, so it and everything in
    ''' it, including DivDedicatedServers, render only after the base class sets Visible to True.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRLicensedUserRemotes() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRLicensedUserRemotes = __ctrl
        __ctrl.Visible = false
        __ctrl.ID = "TRLicensedUserRemotes"
        Me.__BuildControl__control31(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 5483, 851, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace between the user remotes row and the dedicated packages row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6334, 18, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the packages caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6458, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the dedicated packages row, with fixed text and view state off.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicensedPackages() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicensedPackages = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicensedPackages"
        __ctrl.Text = "Dedicated Packages:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6484, 145, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the end of the packages caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6629, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption cell of TRLicensePackages, with the FieldName and Top classes like the row above.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName Top")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control43()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelLicensedPackages()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control44()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6432, 224, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the packages value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6705, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the licensed packages. It is the only label in this page that sets
    ''' HtmlEncode, and it sets it to False. Its content is therefore handled under that setting,
    ''' not the one the other display labels use. Keep this difference in mind when changing what
    ''' the base class writes into it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLicensedPackagesDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLicensedPackagesDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLicensedPackagesDisplay"
        __ctrl.HtmlEncode = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6731, 120, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the end of the packages value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6851, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of TRLicensePackages, with the FieldValue and Top classes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue Top")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control46()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelLicensedPackagesDisplay()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control47()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6678, 200, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the caption cell and then the value cell of the packages row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __cell As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __cell = __BuildControl__control42()
        __ctrl.Add(__cell)

        __cell = __BuildControl__control45()
        __ctrl.Add(__cell)
    End Sub

    ''' <summary>
    ''' Server-side row for dedicated packages, hidden by default and shown only when the base class
    ''' sets Visible to True on TRLicensePackages.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRLicensePackages() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRLicensePackages = __ctrl
        __ctrl.Visible = false
        __ctrl.ID = "TRLicensePackages"
        Me.__BuildControl__control41(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6352, 549, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace between the packages row and the API key row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6901, 18, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the API key caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7012, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the API key row, with fixed text and view state off.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelApiKey() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelApiKey = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelApiKey"
        __ctrl.Text = "Datacenter API Key:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7038, 135, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the end of the API key caption cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control52() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7173, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption cell of TRApiKey. It uses the plain FieldName class without Top, unlike the two rows
    ''' before it, since its value is a single line.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control51()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelApiKey()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control52()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6990, 210, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the start of the API key value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7245, 26, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the API key, filled by code elsewhere, with view state on.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelApiKeyDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelApiKeyDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelApiKeyDisplay"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7271, 91, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Indentation at the end of the API key value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7362, 22, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Value cell of TRApiKey, holding LabelApiKeyDisplay.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control54()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelApiKeyDisplay()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control55()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7222, 167, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the caption cell and then the value cell of the API key row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __cell As Global.System.Web.UI.HtmlControls.HtmlTableCell
        __cell = __BuildControl__control50()
        __ctrl.Add(__cell)

        __cell = __BuildControl__control53()
        __ctrl.Add(__cell)
    End Sub

    ''' <summary>
    ''' Server-side row for the API key, hidden by default. Together with TRLicensedUserRemotes and
    ''' TRLicensePackages, it is one of three rows the base class must switch on before it is
    ''' rendered.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRApiKey() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        Me.TRApiKey = __ctrl
        __ctrl.Visible = false
        __ctrl.ID = "TRApiKey"
        Me.__BuildControl__control49(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 6919, 493, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Returns to literal table markup after the server rows. It emits a spacer row, then opens the
    ''' Last Update row and its FieldName cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldName"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7412, 233, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Caption of the Last Update row, with fixed text and view state off.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLastUpdate() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLastUpdate = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLastUpdate"
        __ctrl.Text = "Last Update:"
        __ctrl.EnableViewState = false
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7645, 132, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the Last Update caption cell and opens its value cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""FieldValue"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7777, 98, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Display label for the last update value, filled by code elsewhere.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelLastUpdateDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label

        __ctrl = New Global.SolneZa.SDK.Web.UI.Label
        Me.LabelLastUpdateDisplay = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLastUpdateDisplay"
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7875, 95, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the Last Update row, adds a final spacer row and closes the table opened in
    ''' __BuildControl__control9. This is the only closing table tag, so rows added after this point
    ''' would fall outside the table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                <tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                    </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "                </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "            </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "        ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 7970, 223, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the one page view of RadMultiPageAbout along with every control of the license table.
    ''' All 35 children are created first, each builder storing its own field as it runs, and only
    ''' then are they attached in markup order.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewLicenseInformation() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView

        __ctrl = New Global.Telerik.Web.UI.RadPageView
        Me.PageViewLicenseInformation = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' This ID is the value TabLicenseInfo names in PageViewID, so the tab and the view must
        ' change together.
        __ctrl.ID = "PageViewLicenseInformation"
        ' Marks this page view as the one shown. It agrees with SelectedIndex 0 on the multipage,
        ' since this view is added there at index 0.
        __ctrl.Selected = true

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control9()

        Dim __ctrl2 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl2 = __BuildControlLabelKey()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control10()

        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl4 = __BuildControlLabelKeyDisplay()

        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        __ctrl5 = __BuildControl__control11()

        Dim __ctrl6 As Global.SolneZa.SDK.Web.UI.MaskedTextBox
        __ctrl6 = __BuildControlTextBoxKey()

        Dim __ctrl7 As Global.System.Web.UI.LiteralControl
        __ctrl7 = __BuildControl__control12()

        Dim __ctrl8 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl8 = __BuildControlLabelLicensedTo()

        Dim __ctrl9 As Global.System.Web.UI.LiteralControl
        __ctrl9 = __BuildControl__control13()

        Dim __ctrl10 As Global.SolneZa.SDK.Web.UI.TextBoxLabel
        __ctrl10 = __BuildControlTextBoxLabelLicensedTo()

        Dim __ctrl11 As Global.System.Web.UI.LiteralControl
        __ctrl11 = __BuildControl__control14()

        Dim __ctrl12 As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        __ctrl12 = __BuildControlRequiredFieldValidatorLicensedTo()

        Dim __ctrl13 As Global.System.Web.UI.LiteralControl
        __ctrl13 = __BuildControl__control15()

        Dim __ctrl14 As Global.SolneZa.SDK.Web.UI.TextBoxLabel
        __ctrl14 = __BuildControlTextBoxLabelLicensedToCompany()

        Dim __ctrl15 As Global.System.Web.UI.LiteralControl
        __ctrl15 = __BuildControl__control16()

        Dim __ctrl16 As Global.SolneZa.SDK.Web.UI.RequiredFieldValidator
        __ctrl16 = __BuildControlRequiredFieldValidatorLicensedToCompany()

        Dim __ctrl17 As Global.System.Web.UI.LiteralControl
        __ctrl17 = __BuildControl__control17()

        Dim __ctrl18 As Global.SolneZa.SDK.Web.UI.PlaceHolder
        __ctrl18 = __BuildControlPlaceHolderSave()

        Dim __ctrl19 As Global.System.Web.UI.LiteralControl
        __ctrl19 = __BuildControl__control20()

        Dim __ctrl20 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl20 = __BuildControlLabelLicenseType()

        Dim __ctrl21 As Global.System.Web.UI.LiteralControl
        __ctrl21 = __BuildControl__control21()

        Dim __ctrl22 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl22 = __BuildControlLabelLicenseTypeDisplay()

        Dim __ctrl23 As Global.System.Web.UI.LiteralControl
        __ctrl23 = __BuildControl__control22()

        Dim __ctrl24 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl24 = __BuildControlTRLicensedRemoteServers()

        Dim __ctrl25 As Global.System.Web.UI.LiteralControl
        __ctrl25 = __BuildControl__control30()

        Dim __ctrl26 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl26 = __BuildControlTRLicensedUserRemotes()

        Dim __ctrl27 As Global.System.Web.UI.LiteralControl
        __ctrl27 = __BuildControl__control40()

        Dim __ctrl28 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl28 = __BuildControlTRLicensePackages()

        Dim __ctrl29 As Global.System.Web.UI.LiteralControl
        __ctrl29 = __BuildControl__control48()

        Dim __ctrl30 As Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl30 = __BuildControlTRApiKey()

        Dim __ctrl31 As Global.System.Web.UI.LiteralControl
        __ctrl31 = __BuildControl__control56()

        Dim __ctrl32 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl32 = __BuildControlLabelLastUpdate()

        Dim __ctrl33 As Global.System.Web.UI.LiteralControl
        __ctrl33 = __BuildControl__control57()

        Dim __ctrl34 As Global.SolneZa.SDK.Web.UI.Label
        __ctrl34 = __BuildControlLabelLastUpdateDisplay()

        Dim __ctrl35 As Global.System.Web.UI.LiteralControl
        __ctrl35 = __BuildControl__control58()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' The literal fragments between these calls carry the table's opening and closing tags.
        ' Moving one call, or dropping a literal, breaks the nesting of the rendered table.
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(__ctrl12)
        __parser.AddParsedSubObject(__ctrl13)
        __parser.AddParsedSubObject(__ctrl14)
        __parser.AddParsedSubObject(__ctrl15)
        __parser.AddParsedSubObject(__ctrl16)
        __parser.AddParsedSubObject(__ctrl17)
        __parser.AddParsedSubObject(__ctrl18)
        __parser.AddParsedSubObject(__ctrl19)
        __parser.AddParsedSubObject(__ctrl20)
        __parser.AddParsedSubObject(__ctrl21)
        __parser.AddParsedSubObject(__ctrl22)
        __parser.AddParsedSubObject(__ctrl23)
        __parser.AddParsedSubObject(__ctrl24)
        __parser.AddParsedSubObject(__ctrl25)
        __parser.AddParsedSubObject(__ctrl26)
        __parser.AddParsedSubObject(__ctrl27)
        __parser.AddParsedSubObject(__ctrl28)
        __parser.AddParsedSubObject(__ctrl29)
        __parser.AddParsedSubObject(__ctrl30)
        __parser.AddParsedSubObject(__ctrl31)
        __parser.AddParsedSubObject(__ctrl32)
        __parser.AddParsedSubObject(__ctrl33)
        __parser.AddParsedSubObject(__ctrl34)
        __parser.AddParsedSubObject(__ctrl35)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1192, 7023, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Line break and indentation after the page view, closing out the multipage's content.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "    ")

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 8215, 6, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the multipage that holds the license page view and stores it in RadMultiPageAbout.
    ''' SkinID is set before ApplyStyleSheetSkin so the RadMultiPage skin is chosen.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageAbout() As Global.Telerik.Web.UI.RadMultiPage
        Dim __ctrl As Global.Telerik.Web.UI.RadMultiPage

        __ctrl = New Global.Telerik.Web.UI.RadMultiPage
        Me.RadMultiPageAbout = __ctrl
        __ctrl.SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadMultiPageAbout"
        ' With a single page view added below at index 0, SelectedIndex 0 selects
        ' PageViewLicenseInformation. A second view would need its own index and a tab whose
        ' PageViewID names it.
        __ctrl.SelectedIndex = 0

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control8()

        Dim __ctrl2 As Global.Telerik.Web.UI.RadPageView
        __ctrl2 = __BuildControlPageViewLicenseInformation()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control59()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 1082, 7162, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the display:block div opened in __BuildControl__control7, ending the last block
    ''' inside PanelContainer.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
            "</div>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 8244, 10, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Outer SolneZa Panel that holds the toolbar div, the tab strip and the multipage, stored in
    ''' PanelContainer. It gets this page as its TemplateControl, is skinned with the Panel skin
    ''' before its ID and IsHeaderContainer are set, and has seven children that alternate between
    ''' literal markup and three server controls.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Panel

        __ctrl = New Global.SolneZa.SDK.Web.UI.Panel
        Me.PanelContainer = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = true

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control4()

        Dim __ctrl2 As Global.Telerik.Web.UI.RadTabStrip
        __ctrl2 = __BuildControlRadTabStripAbout()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control6()

        Dim __ctrl4 As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
        __ctrl4 = __BuildControlTabToolBar1()

        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        __ctrl5 = __BuildControl__control7()

        Dim __ctrl6 As Global.Telerik.Web.UI.RadMultiPage
        __ctrl6 = __BuildControlRadMultiPageAbout()

        Dim __ctrl7 As Global.System.Web.UI.LiteralControl
        __ctrl7 = __BuildControl__control60()

        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        ' Attach order: opening div, tab strip, whitespace, toolbar, closing and reopening div,
        ' multipage, closing div. Only this order keeps the two divs balanced.
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(__ctrl7)
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 507, 7766, false)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Trailing line break after PanelContainer, the last child of the content region. Like the
    ''' other direct children, it is tied to the page through TemplateControl.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl

        Dim __parser As Global.System.Web.UI.TemplateControl = Me

        __ctrl = New Global.System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))

        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(__ctrl, Nothing, 8273, 2, true)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Template builder for ContentPlaceHolderMain. It is passed as a delegate in
    ''' __BuildControlTree and runs only when the master page instantiates that template, with
    ''' __ctrl as the container the master supplies. It builds the entire visible subtree, so the
    ''' control fields are filled only once this call has run.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim __parser As Global.System.Web.UI.IParserAccessor = __ctrl

        Dim __ctrl1 As Global.System.Web.UI.LiteralControl
        __ctrl1 = __BuildControl__control2()

        Dim __ctrl2 As Global.Telerik.Web.UI.RadAjaxManagerProxy
        __ctrl2 = __BuildControlRadAjaxManager1()

        Dim __ctrl3 As Global.System.Web.UI.LiteralControl
        __ctrl3 = __BuildControl__control3()

        Dim __ctrl4 As Global.SolneZa.SDK.Web.UI.Panel
        __ctrl4 = __BuildControlPanelContainer()

        Dim __ctrl5 As Global.System.Web.UI.LiteralControl
        __ctrl5 = __BuildControl__control61()

        ' Adds the five children to the container in order: line break, AJAX proxy, line break,
        ' PanelContainer, line break.
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(__ctrl5)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As Global.ASP.interface_base_about_aspx)
        ' The cast reaches PageId through the SolneZa page type this class derives from. It is set
        ' first, before the master page and content are attached.
        CType(__ctrl, Global.SolneZa.SDK.Web.UI.Page).PageId = 27
        ' The master page supplies the outer layout. This content is placed only into its
        ' ContentPlaceHolderMain placeholder, registered below. The setting comes from
        ' FrameworkInitialize, early enough for a master page to be assigned.
        __ctrl.MasterPageFile = "~/App_Themes_Code/Default/Main.master"
        ' View state is always encrypted, so the values the display labels keep in view state are
        ' not sent in readable form.
        __ctrl.ViewStateEncryptionMode = Global.System.Web.UI.ViewStateEncryptionMode.Always
        ' After a postback, such as a Save that fails validation, the browser is returned to the
        ' scroll position it had, rather than to the top of the page.
        __ctrl.MaintainScrollPositionOnPostBack = true
        ' InitializeCulture runs after the master page is chosen and before the content template
        ' is registered. The base class can set the request culture here before any control of the
        ' template is created.
        Me.InitializeCulture()
        ' Registering the template builds nothing yet. The CompiledTemplateBuilder wraps
        ' __BuildControlContent1 and calls it when the template is instantiated into a container.
        ' The name must match the placeholder ID in the master page.
        Me.AddContentTemplate("ContentPlaceHolderMain", New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControlContent1))
    End Sub

    ''' <summary>
    ''' Shared flag so that only the first instance computes the dependency list. Later instances
    ''' see True and reuse the shared result.
    ''' </summary>
    Private Shared __initialized As Boolean = false

    ''' <summary>
    ''' Wrapped form of the four dependency paths, shared by all instances and handed to
    ''' AddWrappedFileDependencies in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the page's virtual path, fills the shared dependency data on first construction and
    ''' raises the script timeout. It runs before FrameworkInitialize for every instance.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New
        Me.AppRelativeVirtualPath = "~/Interface/Base/About.aspx"
        If Global.ASP.interface_base_about_aspx.__initialized = false Then
            ' VB array bounds are inclusive, so (3) declares four slots, indexes 0 through 3. This
            ' local array shadows the shared field of the same name, which is why the result below
            ' is stored through the fully qualified class name.
            Dim __fileDependencies(3) As String
            __fileDependencies(0) = "~/Interface/Base/About.aspx"
            __fileDependencies(1) = "~/App_Themes_Code/Default/Main.master"
            __fileDependencies(2) = "~/Interface/Base/UserControls/SessionInformation.ascx"
            __fileDependencies(3) = "~/Interface/Base/UserControls/TabToolBar.ascx"
            ' Converts the four paths (the page, its master page and the two user controls) into
            ' the wrapped form that AddWrappedFileDependencies accepts, tying this page to those
            ' files.
            Global.ASP.interface_base_about_aspx.__fileDependencies = Me.GetWrappedFileDependencies(__fileDependencies)
            ' The flag is set only after the shared list is stored, so an instance that sees True
            ' always finds the list already filled.
            Global.ASP.interface_base_about_aspx.__initialized = true
        End If
        ' ScriptTimeout is measured in seconds, so 30000000 is about 347 days (30000000 / 86400 ≈
        ' 347.2), far longer than any normal request.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Runs the base initialization, then builds the page-level settings and template, then
    ''' registers file dependencies. This happens before the page life cycle reaches PreInit, which
    ''' is why the master page can be set here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize
        Me.__BuildControlTree(Me)
        ' Uses the shared list prepared in the constructor. Every instance is constructed before
        ' this method runs, and the first constructor fills the list, so it is already set when
        ' this line executes.
        Me.AddWrappedFileDependencies(Global.ASP.interface_base_about_aspx.__fileDependencies)
    End Sub

    ''' <summary>
    ''' Returns the same fixed value on every call, for every instance and request.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1865294825
    End Function

    ''' <summary>
    ''' Passes straight to the base implementation, which runs the full page life cycle, including
    ''' FrameworkInitialize above.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
