' Builds the fixed control tree of an API settings user control when the page framework
' initializes it. FrameworkInitialize calls __BuildControlTree, which sets two dynamic-tab
' properties and adds one container panel whose contents come from nested builder functions. Each
' builder creates a control, stores it in the member of the same name, applies the stylesheet
' skin, sets properties and returns it. Literal controls carry the static HTML between server
' controls, so the order of AddParsedSubObject calls fixes the rendered markup. The tab strip,
' tab, multipage and page view are linked only by matching ID strings, so renaming one means
' renaming its partners.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_apisettings_ascx
    Inherits Web.Base.ApiSettings

    ''' <summary>
    ''' Shared by every instance in the app domain; the first constructor run sets it to True and
    ''' nothing here resets it.
    ''' </summary>
    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' ASP.NET resolves relative URLs and template paths for this control against this .ascx
        ' location rather than the hosting page's.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ApiSettings.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType on the request's profile throws InvalidCastException if the configured profile object
    ''' is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False stops TemplateControl from wiring Page_Load-style handlers by name, so any
    ''' handlers in the base class have to be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Throws InvalidCastException if the running application object is not of type global_asax.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        ' Opens the header div that holds the tab strip and toolbar; the literal from
        ' __BuildControl__control5 closes it.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabApiSettings() As Telerik.Web.UI.RadTab
        Dim tab As New Telerik.Web.UI.RadTab()
        TabApiSettings = tab
        ' The stylesheet skin is applied before the assignments below, so values set here override
        ' the theme's values. No SkinID is set, so the default skin for RadTab applies.
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "General Settings"
        ' Must equal the ID of the page view built in __BuildControlPageViewApiSettings, or
        ' selecting this tab will not show that view.
        tab.PageViewID = "PageViewApiSettings"
        ' The ID is written through IAttributeAccessor rather than as a property assignment.
        CType(tab, System.Web.UI.IAttributeAccessor).SetAttribute("ID", "TabApiSettings")
        Return tab
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal tabs As Telerik.Web.UI.RadTabCollection)
        ' The strip gets exactly one tab, so index 0 below always refers to it.
        Dim tab As Telerik.Web.UI.RadTab = __BuildControlTabApiSettings()
        tabs.Add(tab)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripApiSettings() As Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Telerik.Web.UI.RadTabStrip()
        RadTabStripApiSettings = tabStrip
        ' SkinID is set before ApplyStyleSheetSkin so that the named skin, not the default one, is
        ' applied.
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripApiSettings"
        ' Links the strip to the multipage by ID string; it must match the ID set in
        ' __BuildControlRadMultiPageApiSettings.
        tabStrip.MultiPageID = "RadMultiPageApiSettings"
        ' Index 0 agrees with the multipage's SelectedIndex 0 and the page view's Selected flag,
        ' so the first render shows the settings view.
        tabStrip.SelectedIndex = 0
        __BuildControl__control3(tabStrip.Tabs)
        Return tabStrip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = toolBar
        ' InitializeAsUserControl gives the nested user control its page and runs its framework
        ' initialization, so its own child tree exists before it is added to the panel.
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        ' Closes the header div and opens a block div around the multipage; the literal from
        ' __BuildControl__control13 closes that div.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        ' Opens the settings table. The first row is a two-column spacer, and the second row has
        ' an empty name cell and a value cell that the checkbox fills next.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf &
            "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""FieldName"">" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                    <td class=""FieldValue"">" & vbCrLf &
            "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableBillingApi() As SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxEnableBillingApi = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxEnableBillingApi"
        ' True is only the initial markup value; on postback the posted state replaces it.
        checkBox.Checked = True
        checkBox.Text = "Enabled"
        checkBox.ToolTip = "Enable or disable the SolneZa API."
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""FieldName"">" & vbCrLf &
            "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelDefaultRole() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelDefaultRole = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDefaultRole"
        label.Text = "Default Role:"
        ' View state is off because the text is fixed and is set again on every request.
        label.EnableViewState = False
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf &
            "                    </td>" & vbCrLf &
            "                    <td class=""FieldValue"">" & vbCrLf &
            "                        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListRole() As SolneZa.SDK.Web.UI.DropDownList
        Dim dropDown As New SolneZa.SDK.Web.UI.DropDownList()
        DropDownListRole = dropDown
        dropDown.SkinID = "DropDownList"
        dropDown.ApplyStyleSheetSkin(Me.Page)
        dropDown.ID = "DropDownListRole"
        ' When the list is data-bound, each item is read through the RoleId and Name members, so
        ' the bound data must expose both.
        dropDown.DataValueField = "RoleId"
        dropDown.DataTextField = "Name"
        dropDown.ToolTip = "Select the default role for users when the role is not specified in the command parameters."
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
        ' Closes the role row. RecordInformation1 then sits directly between table rows, so its
        ' output has to be row markup for the table to stay well formed.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "                ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRecordInformation1() As interface_base_usercontrols_recordinformation_ascx
        Dim recordInfo As New interface_base_usercontrols_recordinformation_ascx()
        RecordInformation1 = recordInfo
        recordInfo.InitializeAsUserControl(Me.Page)
        recordInfo.ID = "RecordInformation1"
        Return recordInfo
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf &
            "                <tr>" & vbCrLf &
            "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
            "                    </td>" & vbCrLf &
            "                </tr>" & vbCrLf &
            "            </table>" & vbCrLf &
            "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageViewApiSettings() As Telerik.Web.UI.RadPageView
        Dim pageView As New Telerik.Web.UI.RadPageView()
        PageViewApiSettings = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewApiSettings"
        ' Marks this view as the one shown at first, matching the selected tab and the multipage's
        ' selected index.
        pageView.Selected = True
        Dim parser As System.Web.UI.IParserAccessor = pageView
        ' The literals open and close the table cells around each server control, so the calls
        ' must keep this order or the HTML will be misnested.
        parser.AddParsedSubObject(__BuildControl__control7())
        parser.AddParsedSubObject(__BuildControlCheckBoxEnableBillingApi())
        parser.AddParsedSubObject(__BuildControl__control8())
        parser.AddParsedSubObject(__BuildControlLabelDefaultRole())
        parser.AddParsedSubObject(__BuildControl__control9())
        parser.AddParsedSubObject(__BuildControlDropDownListRole())
        parser.AddParsedSubObject(__BuildControl__control10())
        parser.AddParsedSubObject(__BuildControlRecordInformation1())
        parser.AddParsedSubObject(__BuildControl__control11())
        Return pageView
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageApiSettings() As Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Telerik.Web.UI.RadMultiPage()
        RadMultiPageApiSettings = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageApiSettings"
        multiPage.SelectedIndex = 0
        Dim parser As System.Web.UI.IParserAccessor = multiPage
        ' Whitespace literals surround the page view, so the view is the multipage's only
        ' non-literal child and index 0 refers to it.
        parser.AddParsedSubObject(__BuildControl__control6())
        parser.AddParsedSubObject(__BuildControlPageViewApiSettings())
        parser.AddParsedSubObject(__BuildControl__control12())
        Return multiPage
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim parser As System.Web.UI.IParserAccessor = panel
        ' Panel children render in the order added: header div with tab strip and toolbar, then
        ' the div holding the multipage.
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(__BuildControlRadTabStripApiSettings())
        parser.AddParsedSubObject(__BuildControl__control4())
        parser.AddParsedSubObject(__BuildControlTabToolBar1())
        parser.AddParsedSubObject(__BuildControl__control5())
        parser.AddParsedSubObject(__BuildControlRadMultiPageApiSettings())
        parser.AddParsedSubObject(__BuildControl__control13())
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As interface_base_usercontrols_apisettings_ascx)
        ' DynamicTabsTabStrip names the strip by its ID string, so it must stay equal to the ID
        ' given in __BuildControlRadTabStripApiSettings.
        ctrl.DynamicTabsType = "ApiSettings"
        ctrl.DynamicTabsTabStrip = "RadTabStripApiSettings"
        Dim panel As SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The panel is the only top-level child; every other control in this tree is nested inside
        ' it.
        parser.AddParsedSubObject(panel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first. The whole tree is then built here, so every child
        ' control exists before the control lifecycle's Init and Load stages reach them.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
