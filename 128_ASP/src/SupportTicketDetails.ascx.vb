' Builds the server-side control tree of a support-ticket details user control: a tab strip with
' three tabs, a tab toolbar, and a table of field rows for ticket user, department and priority.
' Each builder function creates a control, stores it in the field the rest of the class uses,
' applies theme skin and markup properties, reports it through __PageInspector_SetTraceData, and
' returns it. Composite builders call child builders and add the results in markup order, so call
' order decides render order. Literal controls carry the static HTML between server controls. The
' trace wrappers call optional helpers found by reflection and do nothing when those are absent.
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports Telerik.Web.UI
Imports Telerik.Web.UI.GridExcelBuilder
Imports Web.Base
Imports System.Web
Imports SolneZa.Support.SDK.Objects
Imports System.Reflection

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class interface_support_usercontrols_supportticketdetails_ascx
    Inherits Web.Support.SupportTicketDetails

    ''' <summary>
    ''' Shared flag so the one-time block in the constructor runs only for the first instance
    ''' created in the application domain, not for every request that builds this control.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resolved once, when the type is initialized, through __PageInspector_LoadHelper. It stays
    ''' Nothing when the helper assembly cannot be loaded, and __PageInspector_SetTraceData then
    ''' skips the call, so tracing costs nothing in that case.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")
    ''' <summary>
    ''' Resolved the same way as the field above and, like it, Nothing when the helper type is
    ''' unavailable; its wrapper checks for Nothing before invoking.
    ''' </summary>
    Private Shared __PageInspector_BeginRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    ''' <summary>
    ''' Resolved the same way as the two fields above; __PageInspector_EndRenderTracing guards
    ''' against Nothing in the same way.
    ''' </summary>
    Private Shared __PageInspector_EndRenderTracingMethod As MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

    ''' <summary>
    ''' Runs for every instance: it sets the virtual path on each one, while the shared state in the
    ''' guarded block is set only once per application domain.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' ASP.NET uses the app-relative virtual path of a template control as the base when
        ' resolving "~" and relative URLs inside it, so this must match where the markup lives.
        Me.AppRelativeVirtualPath = "~/Interface/Support/UserControls/SupportTicketDetails.ascx"
        ' The check and the assignment below are not synchronized, so two instances built at the
        ' same moment may both run the block; the block only stores fixed values, so running it
        ' twice leaves the same state.
        If Not __initialized Then
            __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Casts the current context's profile on every read, with no caching; an InvalidCastException
    ''' follows if the configured profile object is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Dim result As System.Web.Profile.DefaultProfile = CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Returning False tells ASP.NET not to bind handlers such as Page_Load by method name, so any
    ''' event handler on this control must be hooked up explicitly, for example with a Handles
    ''' clause.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Dim result As Boolean = False
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Casts the running HttpApplication to global_asax on each access; it throws if the
    ''' application object is of another type.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Dim result As global_asax = CType(Me.Context.ApplicationInstance, global_asax)
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Creates the Ajax manager proxy, stores it in RadAjaxManager1 before setting its ID, and
    ''' reports it for tracing; the proxy carries no further settings here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As RadAjaxManagerProxy
        Dim result As RadAjaxManagerProxy
        Dim control As RadAjaxManagerProxy = New RadAjaxManagerProxy()
        ' The field is assigned first so it already refers to this instance while the remaining
        ' properties are set and when other members of the class reach it by name.
        RadAjaxManager1 = control
        control.ID = "RadAjaxManager1"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        ' In Visual Basic the bound in New Object(4) is the upper index, so the array has five
        ' slots, 0 to 4, and each one is filled below before the call.
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 358
        traceData(3) = 138
        traceData(4) = False
        ' Passes the five values on to the optional helper; if the helper method was not resolved
        ' this call does nothing and the control is still returned unchanged.
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Looks up a public static helper by name on an optional type. It returns Nothing when the
    ''' type cannot be loaded, and Nothing from GetMethod when no public method has that name.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
        Dim result As MethodInfo
        ' The first False asks GetType to return Nothing instead of throwing when the assembly or
        ' type is missing; the second False keeps the type-name match case-sensitive.
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            ' GetMethod throws AmbiguousMatchException if several public overloads share the name;
            ' because this runs from shared field initializers, such an error would surface as a
            ' TypeInitializationException on first use of the class.
            result = helperType.GetMethod(helperName)
        Else
            result = Nothing
        End If
        Return result
    End Function

    ''' <summary>
    ''' Forwards the parameter array as the argument list of the resolved static method; the array
    ''' length and element types must match that method's signature, which this wrapper does not
    ''' check.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            ' Nothing is passed as the target because the helper is static; reflection unpacks the
            ' array into separate arguments.
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as __PageInspector_SetTraceData: it invokes the begin-render helper only when
    ''' that helper was found, and otherwise returns silently.
    ''' </summary>
    Private Sub __PageInspector_BeginRenderTracing(parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Same guarded pattern for the end-render helper.
    ''' </summary>
    Private Sub __PageInspector_EndRenderTracing(parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Literal holding just a line break, placed between server controls so the rendered HTML keeps
    ''' the markup's layout.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 496
        traceData(3) = 2
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim result As LiteralControl
        ' Opens the first div that wraps the tab strip and toolbar; the literal built by
        ' __BuildControl__control6 later closes it.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 591
        traceData(3) = 13
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the first tab. ApplyStyleSheetSkin runs before Text and PageViewID so that values set
    ''' here take precedence over the theme's skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabSupportTicketDetails() As RadTab
        Dim result As RadTab
        Dim control As RadTab = New RadTab()
        TabSupportTicketDetails = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.Text = "Ticket Details"
        ' Links the tab to the page view with this ID; selecting the tab shows that view only if a
        ' page view with exactly this ID exists in the multi-page named by the tab strip.
        control.PageViewID = "PageViewSupportTicketDetails"
        ' The ID is written through IAttributeAccessor as an attribute rather than assigned to a
        ' property of the tab.
        CType(control, IAttributeAccessor).SetAttribute("ID", "TabSupportTicketDetails")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 793
        traceData(3) = 155
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the second tab in the same way as the details tab, pointing it at the notes page
    ''' view.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabSupportTicketNotes() As RadTab
        Dim result As RadTab
        Dim control As RadTab = New RadTab()
        TabSupportTicketNotes = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.Text = "Private Notes"
        control.PageViewID = "PageViewSupportTicketNotes"
        CType(control, IAttributeAccessor).SetAttribute("ID", "TabSupportTicketNotes")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 962
        traceData(3) = 150
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the third tab, pointing it at the options page view.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabSupportTicketOptions() As RadTab
        Dim result As RadTab
        Dim control As RadTab = New RadTab()
        TabSupportTicketOptions = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.Text = "Options"
        control.PageViewID = "PageViewSupportTicketOptions"
        CType(control, IAttributeAccessor).SetAttribute("ID", "TabSupportTicketOptions")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 1126
        traceData(3) = 148
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Fills the tab collection. Add order is tab order, so with SelectedIndex = 0 on the strip the
    ''' selected tab is index 0, "Ticket Details"; index 1 is "Private Notes" and index 2 is
    ''' "Options". Reordering these calls changes which tab opens first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(__ctrl As RadTabCollection)
        Dim detailsTab As RadTab = __BuildControlTabSupportTicketDetails()
        __ctrl.Add(detailsTab)
        Dim notesTab As RadTab = __BuildControlTabSupportTicketNotes()
        __ctrl.Add(notesTab)
        Dim optionsTab As RadTab = __BuildControlTabSupportTicketOptions()
        __ctrl.Add(optionsTab)
    End Sub

    ''' <summary>
    ''' Builds the tab strip, then fills its tabs through __BuildControl__control4 before reporting
    ''' it for tracing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripSupportTicketDetails() As RadTabStrip
        Dim result As RadTabStrip
        Dim control As RadTabStrip = New RadTabStrip()
        RadTabStripSupportTicketDetails = control
        ' SkinID is set before ApplyStyleSheetSkin because the skin lookup uses it; setting it
        ' afterwards would leave the default skin applied.
        control.SkinID = "RadTabStrip"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "RadTabStripSupportTicketDetails"
        ' Names the multi-page whose views the tabs switch between; each tab's PageViewID must
        ' refer to a view inside that multi-page.
        control.MultiPageID = "RadMultiPageSupportTicketDetails"
        ' Index 0 selects the first tab added by __BuildControl__control4, the details tab.
        control.SelectedIndex = 0
        __BuildControl__control4(control.Tabs)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 604
        traceData(3) = 715
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 1319
        traceData(3) = 6
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the nested tab toolbar user control, stores it in TabToolBar1 and gives it its ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim result As interface_base_usercontrols_tabtoolbar_ascx
        Dim control As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = control
        ' A user control created with New instead of being loaded from markup must be attached to
        ' the page this way so it can build and initialize its own child controls.
        control.InitializeAsUserControl(Me.Page)
        control.ID = "TabToolBar1"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 1325
        traceData(3) = 50
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim result As LiteralControl
        ' Closes the div opened before the tab strip and opens a second div, styled display:block,
        ' that holds the field table.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 1375
        traceData(3) = 40
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 1530
        traceData(3) = 10
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "            ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 1647
        traceData(3) = 14
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim result As LiteralControl
        ' Starts the field table with a spacer row spanning both columns; the ticket-user row and
        ' the literal-built department and priority rows follow inside it.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 1721
        traceData(3) = 237
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2055
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the caption label for the ticket-user row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelTicketUser() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim control As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelTicketUser = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelTicketUser"
        control.Text = "User:"
        ' With view state off, a text change made in code is lost on postback and must be applied
        ' again on each request; otherwise the label shows "User:" from the markup.
        control.EnableViewState = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2081
        traceData(3) = 125
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2206
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the name cell of the ticket-user row: a leading literal, the label, then a trailing
    ''' literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim leadingLiteral As LiteralControl = __BuildControl__control12()
        Dim label As SolneZa.SDK.Web.UI.Label
        Dim trailingLiteral As LiteralControl
        ' AddParsedSubObject appends children in call order, so literal, label, literal reproduces
        ' the markup; swapping the calls moves the label within the cell.
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        label = __BuildControlLabelTicketUser()
        parser.AddParsedSubObject(label)
        trailingLiteral = __BuildControl__control13()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 2033
        traceData(3) = 200
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2278
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the user picker nested in the value cell, attaching it to the page with
    ''' InitializeAsUserControl before its other settings.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUsersTicketUser() As interface_base_usercontrols_objectselection_users_ascx
        Dim result As interface_base_usercontrols_objectselection_users_ascx
        Dim control As interface_base_usercontrols_objectselection_users_ascx = New interface_base_usercontrols_objectselection_users_ascx()
        UsersTicketUser = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "UsersTicketUser"
        control.SkipSecurityOnBind = True
        control.ShowSubAdmins = False
        control.ShowAdmins = False
        ' With AutoPostBack on, changing the selected user posts the page back at once instead of
        ' waiting for a submit.
        control.AutoPostBack = True
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2304
        traceData(3) = 136
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2440
        traceData(3) = 22
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the value cell of the ticket-user row around the user picker, with the same literal,
    ''' control, literal layout as the name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim result As System.Web.UI.HtmlControls.HtmlTableCell
        Dim cell As System.Web.UI.HtmlControls.HtmlTableCell = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim leadingLiteral As LiteralControl = __BuildControl__control15()
        Dim usersControl As interface_base_usercontrols_objectselection_users_ascx
        Dim trailingLiteral As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(leadingLiteral)
        usersControl = __BuildControlUsersTicketUser()
        parser.AddParsedSubObject(usersControl)
        trailingLiteral = __BuildControl__control16()
        parser.AddParsedSubObject(trailingLiteral)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = cell
        traceData(1) = Nothing
        traceData(2) = 2255
        traceData(3) = 212
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Adds the name cell before the value cell, which fixes the column order of the ticket-user
    ''' row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(__ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control11()
        __ctrl.Add(nameCell)
        Dim valueCell As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control14()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Only the ticket-user row is a server-side row with an ID; the department and priority rows
    ''' are plain literal HTML, so this row alone can be shown or hidden from code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTRTicketUser() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim result As System.Web.UI.HtmlControls.HtmlTableRow
        Dim row As System.Web.UI.HtmlControls.HtmlTableRow = New System.Web.UI.HtmlControls.HtmlTableRow()
        TRTicketUser = row
        row.ID = "TRTicketUser"
        ' A row with Visible False renders nothing, neither its cells nor the user picker inside;
        ' code has to set it True for the row to appear.
        row.Visible = False
        __BuildControl__control10(row.Cells)
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = row
        traceData(1) = Nothing
        traceData(2) = 1958
        traceData(3) = 532
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = row
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LiteralControl
        Dim result As LiteralControl
        ' Opens the department row and its name cell as plain HTML, so that row cannot be hidden
        ' as a whole from code.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2490
        traceData(3) = 92
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the department caption; like the user label, its text is not kept in view state.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDepartment() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim control As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelDepartment = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelDepartment"
        control.Text = "Department:"
        control.EnableViewState = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2582
        traceData(3) = 131
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim result As LiteralControl
        ' Closes the department name cell and opens its value cell, which holds both the drop-down
        ' and the display label.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2713
        traceData(3) = 98
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the department drop-down; the SkinID and theme skin are applied before the
    ''' data-binding settings.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListDepartment() As SolneZa.SDK.Web.UI.DropDownList
        Dim result As SolneZa.SDK.Web.UI.DropDownList
        Dim control As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListDepartment = control
        control.SkinID = "DropDownList"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListDepartment"
        ' Items bound to this list must expose a Name member for the visible text and a
        ' SupportCategoryId member for each item's value; binding data without them fails.
        control.DataTextField = "Name"
        control.DataValueField = "SupportCategoryId"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2811
        traceData(3) = 172
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds a second, read-only way to show the department in the same cell as the drop-down.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDepartmentDisplay() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim control As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelDepartmentDisplay = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelDepartmentDisplay"
        ' Starts hidden and renders only once Visible is set True; the drop-down beside it has no
        ' Visible setting here, so by default only the drop-down shows.
        control.Visible = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 2983
        traceData(3) = 111
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LiteralControl
        Dim result As LiteralControl
        ' Closes the department row and opens the priority row and its name cell as plain HTML.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td class=""FieldName"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 3094
        traceData(3) = 142
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the priority caption, with view state off like the other captions.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPriority() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim control As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelPriority = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelPriority"
        control.Text = "Priority:"
        control.EnableViewState = False
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 3236
        traceData(3) = 127
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LiteralControl
        Dim result As LiteralControl
        ' Closes the priority name cell and opens the value cell that holds the priority drop-down
        ' and its display label.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td class=""FieldValue"">" & vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 3363
        traceData(3) = 98
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the priority drop-down, which is configured with an enum to list instead of
    ''' data-binding fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListPriority() As SolneZa.SDK.Web.UI.DropDownList
        Dim result As SolneZa.SDK.Web.UI.DropDownList
        Dim control As SolneZa.SDK.Web.UI.DropDownList = New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListPriority = control
        control.SkinID = "DropDownList"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "DropDownListPriority"
        ' The assembly and the full enum type name are plain strings, so a renamed or moved enum
        ' is not caught at compile time and shows up only at run time.
        control.EnumAssembly = "SolneZa.Support.SDK"
        control.EnumType = "SolneZa.Support.SDK.Resources.Objects.SupportTicketPriority"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 3461
        traceData(3) = 220
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 3681
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the read-only priority label, which starts hidden like the department display label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelPriorityDisplay() As SolneZa.SDK.Web.UI.Label
        Dim result As SolneZa.SDK.Web.UI.Label
        Dim control As SolneZa.SDK.Web.UI.Label = New SolneZa.SDK.Web.UI.Label()
        LabelPriorityDisplay = control
        control.SkinID = "Label"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "LabelPriorityDisplay"
        control.Visible = False
        ' Uses the same assembly and enum type strings as DropDownListPriority, so both must be
        ' changed together if the enum moves.
        control.EnumAssembly = "SolneZa.Support.SDK"
        control.EnumType = "SolneZa.Support.SDK.Resources.Objects.SupportTicketPriority"
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 3707
        traceData(3) = 215
        traceData(4) = False
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        Dim result As LiteralControl
        ' Closes the priority value cell and row, leaving the indent for whatever markup follows
        ' in the table.
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 3922
        traceData(3) = 68
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Literal holding a line break and indentation, built and traced like the other whitespace
    ''' literals and returned to its caller for placement in the tree.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim result As LiteralControl
        Dim control As LiteralControl = New LiteralControl(vbCrLf & "                        ")
        Dim owner As interface_support_usercontrols_supportticketdetails_ascx = Me
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = control
        traceData(1) = Nothing
        traceData(2) = 4067
        traceData(3) = 26
        traceData(4) = True
        owner.__PageInspector_SetTraceData(traceData)
        result = control
        Return result
    End Function
End Class
End Namespace
