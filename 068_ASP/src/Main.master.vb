' Builds and renders the page shell that content pages in the MVC theme share: an XHTML document
' whose head holds the head content slot, a Page-Enter meta tag, a title and a script block, and
' whose body holds a single server form. FrameworkInitialize calls __BuildControlTree, which
' builds the head and then the form through chains of __BuildControl functions. Each function
' creates one control, stores it in its field and adds its children in markup order. Rendering
' does not walk the tree normally: __RenderPage writes the html element and a class list taken
' from Theme flags and the page's ModuleId and PageId, then renders child 0 and child 1 by index.
' The two content slots are filled from the content page's templates when they are built, while
' the sidebar, slider, breadcrumb and debug console are preset controls that other code reaches
' through their fields.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Web.UI

Namespace ASP
Partial Public Class app_themes_code_mvc_main_master
    Inherits Global.SolneZa.SDK.Web.UI.MasterPage

    ''' <summary>
    ''' Holds the template the content page supplies for the head slot. The setter lets it be
    ''' assigned directly, but __BuildControlContentPlaceHolderHead overwrites it from
    ''' ContentTemplates whenever that dictionary exists.
    ''' </summary>
    Private __Template_ContentPlaceHolderHead As System.Web.UI.ITemplate
    ''' <summary>
    ''' Same role as the head template field, for the main slot that sits inside the form.
    ''' </summary>
    Private __Template_ContentPlaceHolderMain As System.Web.UI.ITemplate
    ''' <summary>
    ''' Shared by every instance in the application domain, so only the first instance constructed
    ''' assigns __stringResource, and later instances reuse it as it stands.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Passed to SetStringResourcePointer in FrameworkInitialize, so the constructor must assign it
    ''' before that call runs.
    ''' </summary>
    Private Shared __stringResource As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Gives the master its own app-relative virtual path, against which relative paths used by
        ' its controls are resolved.
        Me.AppRelativeVirtualPath = "~/App_Themes_Code/MVC/Main.master"
        If Not __initialized Then
            __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            __initialized = True
        End If
        ' Registers the two slot names in lower case; a Content control in a content page that
        ' names a slot not in this list is rejected.
        Me.ContentPlaceHolders.Add("contentplaceholderhead")
        Me.ContentPlaceHolders.Add("contentplaceholdermain")
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the configured profile is not a DefaultProfile, and
    ''' passes Nothing through unchanged.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Typed access to the running application object; the cast fails with InvalidCastException if
    ''' the application is not a global_asax.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' TemplateInstance.Single means the template is instantiated only once, so controls inside it
    ''' can be reached directly as members of the page.
    ''' </summary>
    <System.Web.UI.TemplateInstance(System.Web.UI.TemplateInstance.Single)>
    <System.Web.UI.TemplateContainer(GetType(Global.SolneZa.SDK.Web.UI.MasterPage))>
    Public Overridable Property Template_ContentPlaceHolderHead As System.Web.UI.ITemplate
        Get
            Return __Template_ContentPlaceHolderHead
        End Get
        Set(ByVal value As System.Web.UI.ITemplate)
            __Template_ContentPlaceHolderHead = value
        End Set
    End Property

    <System.Web.UI.TemplateInstance(System.Web.UI.TemplateInstance.Single)>
    <System.Web.UI.TemplateContainer(GetType(Global.SolneZa.SDK.Web.UI.MasterPage))>
    Public Overridable Property Template_ContentPlaceHolderMain As System.Web.UI.ITemplate
        Get
            Return __Template_ContentPlaceHolderMain
        End Get
        Set(ByVal value As System.Web.UI.ITemplate)
            __Template_ContentPlaceHolderMain = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlContentPlaceHolderHead() As System.Web.UI.WebControls.ContentPlaceHolder
        Dim ctrl As New System.Web.UI.WebControls.ContentPlaceHolder()
        ContentPlaceHolderHead = ctrl
        ctrl.ID = "ContentPlaceHolderHead"
        ' When ContentTemplates exists, it wins over any template set through the property. If the
        ' lookup yields Nothing, no content is instantiated and the slot stays empty.
        If Me.ContentTemplates IsNot Nothing Then
            __Template_ContentPlaceHolderHead = CType(Me.ContentTemplates("ContentPlaceHolderHead"), System.Web.UI.ITemplate)
        End If
        If __Template_ContentPlaceHolderHead IsNot Nothing Then
            ' The content page's head controls become children of this placeholder. Because the
            ' placeholder is the head's first child, that markup comes before the Page-Enter meta
            ' tag.
            Me.InstantiateInContentPlaceHolder(ctrl, __Template_ContentPlaceHolderHead)
        End If
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMetaPageEnter() As System.Web.UI.HtmlControls.HtmlMeta
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlMeta()
        ' http-equiv is set as a raw attribute and written into the meta tag as given, together
        ' with Content.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("http-equiv", "Page-Enter")
        ctrl.Content = "Alpha(opacity=100)"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTitle() As System.Web.UI.HtmlControls.HtmlTitle
        ' An empty title element; it renders whatever title the page or content page sets.
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTitle()
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlockHeadScripts() As Global.Telerik.Web.UI.RadCodeBlock
        Dim ctrl As New Global.Telerik.Web.UI.RadCodeBlock()
        RadCodeBlockHeadScripts = ctrl
        CType(ctrl, System.Web.UI.Control).ID = "RadCodeBlockHeadScripts"
        ' The render delegate replaces the code block's normal child rendering. Everything inside
        ' the block is therefore written by __RenderRadCodeBlockHeadScripts at render time, with
        ' Theme flags read fresh on each request.
        CType(ctrl, System.Web.UI.Control).SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderRadCodeBlockHeadScripts))
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the head script, which exposes four Theme flags as JavaScript globals, signals
    ''' readiness to a parent frame, may write a stored resource piece and loads the iframe resizer
    ''' content script. CStr of a Boolean gives True or False, and ToLower turns that into the
    ''' JavaScript literals, for example window.SideBarEnabled = false;.
    ''' </summary>
    Private Sub __RenderRadCodeBlockHeadScripts(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "        <script type=""text/javascript"">" & vbCrLf & "            ")
        Dim fullScreenMode As Boolean = Global.SolneZa.SDK.Web.Theme.IsFullScreenMode()
        ' sideBarEnabled is kept in a local because it is used again below to decide whether the
        ' resource piece is written.
        Dim sideBarEnabled As Boolean = Global.SolneZa.SDK.Web.Theme.IsSideBarEnabled()
        __w.Write(vbCrLf & "            window.FullScreenMode = ")
        __w.Write(CStr(fullScreenMode).ToLower())
        __w.Write(";" & vbCrLf & "            window.SideBarEnabled = ")
        __w.Write(CStr(sideBarEnabled).ToLower())
        __w.Write(";" & vbCrLf & "            window.MobileEnabled = ")
        __w.Write(CStr(Global.SolneZa.SDK.Web.Theme.IsMobile()).ToLower())
        __w.Write(";" & vbCrLf & "            window.MVCEnabled = ")
        __w.Write(CStr(Global.SolneZa.SDK.Web.Theme.SelectedThemeIsMVC()).ToLower())
        ' The ready handler assumes jQuery's $ is already defined when this script runs. When the
        ' page is not framed, parent is the window itself, so iframeLoaded is called only if this
        ' window or its parent defines it.
        __w.Write(";" & vbCrLf & "            $(document).ready(function() {" & vbCrLf & "                window.documentReady = true;" & vbCrLf & "                if (parent.iframeLoaded) {" & vbCrLf & "                    parent.iframeLoaded();" & vbCrLf & "                }" & vbCrLf & "            });" & vbCrLf & "        </script>" & vbCrLf & "        ")
        If Not sideBarEnabled Then
            ' Only when the sidebar is disabled does this write the UTF-8 piece at offset 0, 332
            ' bytes long, from the resource registered in FrameworkInitialize.
            Me.WriteUTF8ResourceString(__w, 0, 332, True)
        End If
        __w.Write(vbCrLf & "        <script src=""")
        ' ResolveClientUrl makes the root path relative to the current request, and the ../ that
        ' follows climbs one level above the application root. For a request at
        ' /app/Interface/Base/Page.aspx this gives ../../, so the src becomes
        ' ../../../3rdParty/..., which points at /3rdParty/iframeResizer/ beside the application
        ' folder.
        __w.Write(Me.ResolveClientUrl("~/"))
        __w.Write("../3rdParty/iframeResizer/iframeResizer.contentWindow.min.js""></script>" & vbCrLf & "    ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As System.Web.UI.HtmlControls.HtmlHead
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlHead("head")
        Head1 = ctrl
        ctrl.ID = "Head1"
        Dim placeHolderHead As System.Web.UI.WebControls.ContentPlaceHolder = __BuildControlContentPlaceHolderHead()
        Dim meta As System.Web.UI.HtmlControls.HtmlMeta
        Dim title As System.Web.UI.HtmlControls.HtmlTitle
        Dim codeBlock As Global.Telerik.Web.UI.RadCodeBlock
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Children are added in render order: the head content slot, the meta tag, the title and
        ' then the script block, so the script sees the flags only after any head content the page
        ' supplies.
        parser.AddParsedSubObject(placeHolderHead)
        meta = __BuildControlMetaPageEnter()
        parser.AddParsedSubObject(meta)
        title = __BuildControlTitle()
        parser.AddParsedSubObject(title)
        codeBlock = __BuildControlRadCodeBlockHeadScripts()
        parser.AddParsedSubObject(codeBlock)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFormIntro() As System.Web.UI.LiteralControl
        ' Opens the form with a read-only email input that is 1 pixel square with transparent
        ' colours and is hidden at once by an inline script. It then opens a div with
        ' display:none, which the literal from __BuildControlLiteralLeftColumn closes. The numeric
        ' textbox, slider and breadcrumb panel added in between therefore all sit inside that
        ' hidden div.
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    <!-- autocomplete hack -->" & vbCrLf & "    <input type=""email"" id=""txtEmail"" readonly style=""position:absolute;border-color:transparent;background-color:transparent;width:1px;height:1px;"" />" & vbCrLf & "    <script>document.getElementById(""txtEmail"").style.visibility = ""hidden"";</script>" & vbCrLf & "    <div style=""display:none;"">" & vbCrLf & "            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralBeforeNumericTextBox() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumericTextBoxItem() As Global.SolneZa.SDK.Web.UI.NumericTextBox
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxItem = ctrl
        ' SkinID is set before ApplyStyleSheetSkin because the theme looks up the skin by this ID;
        ' applying first would use the default skin for the control type instead.
        CType(ctrl, Global.Telerik.Web.UI.RadInputControl).SkinID = "NumericTextBox"
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.Control).ID = "NumericTextBoxItem"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralBeforeSlider() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSliderItem() As Global.Telerik.Web.UI.RadSlider
        Dim ctrl As New Global.Telerik.Web.UI.RadSlider()
        SliderItem = ctrl
        ' No SkinID is set here, so the theme's default skin for RadSlider is the one applied.
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.Control).ID = "SliderItem"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "display:inline-block")
        ' These strings name client-side functions, so GlobalSliderChanged and GlobalSliderLoad
        ' must be defined globally by script that the page loads.
        ctrl.OnClientValueChanged = "GlobalSliderChanged"
        ctrl.OnClientLoad = "GlobalSliderLoad"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralBeforeBreadCrumb() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBreadCrumbContent() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlOuterBreadCrumb() As Global.SolneZa.SDK.Web.UI.Panel
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
        OuterBreadCrumb = ctrl
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.Control).ID = "OuterBreadCrumb"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "BreadCrumb")
        ' Hidden by default, so the panel and its literal render nothing until code sets Visible
        ' to True.
        CType(ctrl, System.Web.UI.Control).Visible = False
        Dim content As System.Web.UI.LiteralControl = __BuildControlBreadCrumbContent()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(content)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralLeftColumn() As System.Web.UI.LiteralControl
        ' Closes the hidden div opened by the form intro, then opens centercol, Main, the layout
        ' center, MainContainer and the left navigation div. The left navigation div starts with
        ' display:none, and the panel bar added next sits inside it.
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""centercol"">" & vbCrLf & "        <div class=""Main"">" & vbCrLf & "            <div class=""ui-layout-center Center"">" & vbCrLf & "                <div class=""MainContainer""  style=""margin:0"">" & vbCrLf & "                    <div class=""Left"" id=""LeftContent"" style=""display:none;"">" & vbCrLf & "                        <!-- left navigation -->" & vbCrLf & "                        ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlExpandAnimation(ByVal __ctrl As Global.Telerik.Web.UI.AnimationSettings)
        __ctrl.Type = Global.Telerik.Web.UI.AnimationType.Linear
        ' Duration is in milliseconds, so expanding and collapsing each take 0.3 seconds on a
        ' linear curve.
        __ctrl.Duration = 300
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlCollapseAnimation(ByVal __ctrl As Global.Telerik.Web.UI.AnimationSettings)
        __ctrl.Type = Global.Telerik.Web.UI.AnimationType.Linear
        __ctrl.Duration = 300
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMyProfileItem() As Global.Telerik.Web.UI.RadPanelItem
        Dim ctrl As New Global.Telerik.Web.UI.RadPanelItem()
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        ctrl.Value = "MyProfile"
        ctrl.Text = "My Profile"
        ' The ~ makes the link resolve from the application root, whichever page uses this master;
        ' the same pattern applies to the other two account links.
        ctrl.NavigateUrl = "~/Interface/Base/EditMyDetails.aspx"
        ctrl.ImageUrl = "Images/ControlPanel/MenuIcons/Base/UserDetails16x16.png"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChangePasswordItem() As Global.Telerik.Web.UI.RadPanelItem
        Dim ctrl As New Global.Telerik.Web.UI.RadPanelItem()
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        ctrl.Value = "ChangePassword"
        ctrl.Text = "Change Password"
        ctrl.NavigateUrl = "~/Interface/Base/ChangePassword.aspx"
        ctrl.ImageUrl = "Images/ControlPanel/MenuIcons/Base/Security16x16.png"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlEmailNotificationsItem() As Global.Telerik.Web.UI.RadPanelItem
        Dim ctrl As New Global.Telerik.Web.UI.RadPanelItem()
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        ctrl.Value = "EmailNotifications"
        ctrl.Text = "Email Notifications"
        ctrl.NavigateUrl = "~/Interface/Base/MyNotifications.aspx"
        ctrl.ImageUrl = "Images/ControlPanel/MenuIcons/Base/Message16x16.png"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlAccountInfoItems(ByVal __ctrl As Global.Telerik.Web.UI.RadPanelItemCollection)
        ' Adds the three account links in display order: profile, password and then notifications.
        Dim myProfileItem As Global.Telerik.Web.UI.RadPanelItem = __BuildControlMyProfileItem()
        __ctrl.Add(myProfileItem)
        Dim changePasswordItem As Global.Telerik.Web.UI.RadPanelItem = __BuildControlChangePasswordItem()
        __ctrl.Add(changePasswordItem)
        Dim emailNotificationsItem As Global.Telerik.Web.UI.RadPanelItem = __BuildControlEmailNotificationsItem()
        __ctrl.Add(emailNotificationsItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlAccountInfoItem() As Global.Telerik.Web.UI.RadPanelItem
        Dim ctrl As New Global.Telerik.Web.UI.RadPanelItem()
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        ' The item starts expanded and cannot be collapsed, so the three account links stay
        ' visible; Value is what code uses to find this item.
        ctrl.PreventCollapse = True
        ctrl.Expanded = True
        ctrl.Value = "AccountInfo"
        __BuildControlAccountInfoItems(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlPanelBarItems(ByVal __ctrl As Global.Telerik.Web.UI.RadPanelItemCollection)
        Dim accountInfoItem As Global.Telerik.Web.UI.RadPanelItem = __BuildControlAccountInfoItem()
        __ctrl.Add(accountInfoItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadPanelbarSideBar() As Global.Telerik.Web.UI.RadPanelBar
        Dim ctrl As New Global.Telerik.Web.UI.RadPanelBar()
        RadPanelbarSideBar = ctrl
        ' The cast to RadDataBoundControl exposes SkinID, which again has to be set before
        ' ApplyStyleSheetSkin so that the PanelBar skin is applied.
        CType(ctrl, Global.Telerik.Web.UI.RadDataBoundControl).SkinID = "PanelBar"
        CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me.Page)
        CType(ctrl, System.Web.UI.Control).ID = "RadPanelbarSideBar"
        ' Expanded state is kept in a cookie, so open and closed items carry over between page
        ' loads. With MultipleExpandedItems, opening one item does not close another.
        ctrl.PersistStateInCookie = True
        ctrl.ExpandMode = Global.Telerik.Web.UI.PanelBarExpandMode.MultipleExpandedItems
        __BuildControlExpandAnimation(ctrl.ExpandAnimation)
        __BuildControlCollapseAnimation(ctrl.CollapseAnimation)
        __BuildControlPanelBarItems(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralMainContent() As System.Web.UI.LiteralControl
        ' Ends the left navigation div and opens MainContent, which wraps the main content slot.
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        <!-- end left navigation -->" & vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""MainContent"" id=""MainContent"" style=""margin:0"">" & vbCrLf & "                        <!-- contents -->" & vbCrLf & "                        ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlContentPlaceHolderMain() As System.Web.UI.WebControls.ContentPlaceHolder
        Dim ctrl As New System.Web.UI.WebControls.ContentPlaceHolder()
        ContentPlaceHolderMain = ctrl
        ctrl.ID = "ContentPlaceHolderMain"
        If Me.ContentTemplates IsNot Nothing Then
            ' Uses the same lookup as the head slot, under the key ContentPlaceHolderMain. Because
            ' this slot sits inside aspnetForm, server controls from the content page post back
            ' through that form.
            __Template_ContentPlaceHolderMain = CType(Me.ContentTemplates("ContentPlaceHolderMain"), System.Web.UI.ITemplate)
        End If
        If __Template_ContentPlaceHolderMain IsNot Nothing Then
            Me.InstantiateInContentPlaceHolder(ctrl, __Template_ContentPlaceHolderMain)
        End If
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralPageIcons() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        <!-- end contents -->" & vbCrLf & "                        <!-- page icons -->" & vbCrLf & "                        ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageIconsContent() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPageIcons() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        PageIcons = ctrl
        ctrl.ID = "PageIcons"
        ' The div keeps its server ID, so code can add icons to PageIcons, which renders after the
        ' main content and before the footer.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Icons")
        Dim content As System.Web.UI.LiteralControl = __BuildControlPageIconsContent()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(content)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralFooter() As System.Web.UI.LiteralControl
        ' After an empty push div, this closes MainContent, MainContainer, the layout center and
        ' Main, then opens the footer div that holds the notification icons.
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "                        <!-- end page icons -->" & vbCrLf & "                        <div id=""push""></div>" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <!-- footer -->" & vbCrLf & "        <div id=""footer"" class=""Footer"">" & vbCrLf & "            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNotificationIconsContent() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDivNotificationIcons() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        DivNotificationIcons = ctrl
        ctrl.ID = "DivNotificationIcons"
        ' Positioned absolutely at the bottom right of its nearest positioned ancestor, with 25
        ' pixels of right padding.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "position:absolute;bottom:0;right:0;padding-right:25px;")
        Dim content As System.Web.UI.LiteralControl = __BuildControlNotificationIconsContent()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(content)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralFooterEnd() As System.Web.UI.LiteralControl
        ' Closes the footer and then centercol, the last div still open from the layout literals.
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <!-- end footer -->" & vbCrLf & "    </div>" & vbCrLf & "    ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralNotificationsStart() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDebugConsoleContent() As System.Web.UI.LiteralControl
        ' The close button depends on SolneZa.LayoutManager.fade on the client. Output goes to the
        ' textarea TraceConsole.
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""DebugConsole"" id=""DebugConsole"">" & vbCrLf & "                <div class=""Header"">" & vbCrLf & "                    Debug Console</div>" & vbCrLf & "                <div class=""FloatRight Close"" onclick=""SolneZa.LayoutManager.fade('DebugConsole')"">" & vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "                <textarea id='TraceConsole' readonly=""true"" class=""Output"" spellcheck=""false"" rows=""10""></textarea>" & vbCrLf & "            </div>" & vbCrLf & "        ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPlaceHolderDebugConsole() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim ctrl As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderDebugConsole = ctrl
        ' The whole console, including the TraceConsole textarea, is a single literal inside this
        ' placeholder, so hiding the placeholder removes all of it.
        CType(ctrl, System.Web.UI.Control).ID = "PlaceHolderDebugConsole"
        Dim content As System.Web.UI.LiteralControl = __BuildControlDebugConsoleContent()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(content)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralNotificationsEnd() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNotifications() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Notifications = ctrl
        ' Placed after the layout but still inside the form; it holds only the debug console
        ' placeholder between two whitespace literals.
        ctrl.ID = "Notifications"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "Notifications")
        Dim startLiteral As System.Web.UI.LiteralControl = __BuildControlLiteralNotificationsStart()
        Dim debugConsole As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim endLiteral As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(startLiteral)
        debugConsole = __BuildControlPlaceHolderDebugConsole()
        parser.AddParsedSubObject(debugConsole)
        endLiteral = __BuildControlLiteralNotificationsEnd()
        parser.AddParsedSubObject(endLiteral)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralFormEnd() As System.Web.UI.LiteralControl
        Dim ctrl As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlaspnetForm() As System.Web.UI.HtmlControls.HtmlForm
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlForm()
        aspnetForm = ctrl
        ctrl.ID = "aspnetForm"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        Dim formIntro As System.Web.UI.LiteralControl = __BuildControlFormIntro()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Children go in the exact order they appear in the page. The literals carry the raw HTML
        ' between server controls, so moving a control without its neighbouring literal opens or
        ' closes tags in the wrong place.
        parser.AddParsedSubObject(formIntro)
        parser.AddParsedSubObject(__BuildControlLiteralBeforeNumericTextBox())
        parser.AddParsedSubObject(__BuildControlNumericTextBoxItem())
        parser.AddParsedSubObject(__BuildControlLiteralBeforeSlider())
        parser.AddParsedSubObject(__BuildControlSliderItem())
        parser.AddParsedSubObject(__BuildControlLiteralBeforeBreadCrumb())
        parser.AddParsedSubObject(__BuildControlOuterBreadCrumb())
        parser.AddParsedSubObject(__BuildControlLiteralLeftColumn())
        parser.AddParsedSubObject(__BuildControlRadPanelbarSideBar())
        parser.AddParsedSubObject(__BuildControlLiteralMainContent())
        parser.AddParsedSubObject(__BuildControlContentPlaceHolderMain())
        parser.AddParsedSubObject(__BuildControlLiteralPageIcons())
        parser.AddParsedSubObject(__BuildControlPageIcons())
        parser.AddParsedSubObject(__BuildControlLiteralFooter())
        parser.AddParsedSubObject(__BuildControlDivNotificationIcons())
        parser.AddParsedSubObject(__BuildControlLiteralFooterEnd())
        parser.AddParsedSubObject(__BuildControlNotifications())
        parser.AddParsedSubObject(__BuildControlLiteralFormEnd())
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As app_themes_code_mvc_main_master)
        ' The head must be added first and the form second, because __RenderPage renders
        ' Controls(0) before body and Controls(1) inside body.
        Dim head As System.Web.UI.HtmlControls.HtmlHead = __BuildControlHead1()
        Dim form As System.Web.UI.HtmlControls.HtmlForm
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(head)
        form = __BuildControlaspnetForm()
        parser.AddParsedSubObject(form)
        ' Once a render delegate is set, __RenderPage replaces the master's normal child rendering
        ' and writes all markup outside the head and the form itself.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderPage))
    End Sub

    Private Sub __RenderPage(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' The class attribute is left open here and closed by the next write, so everything
        ' written in between becomes its value.
        __w.Write(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" class=""")
        ' Each flag adds one space-terminated class name. The module part is written twice, once
        ' with a page_ prefix. Its format string starts with a space, so two spaces come before
        ' it. For example, full screen on, sidebar off, not mobile, ModuleId 7 and PageId 3 give
        ' "FullScreenMode SideBarDisabled MobileDisabled  page_7_3 7_3 ". CType throws
        ' InvalidCastException unless the content page derives from SolneZa.SDK.Web.UI.Page.
        __w.Write(CStr(IIf(Global.SolneZa.SDK.Web.Theme.IsFullScreenMode(), "FullScreenMode ", "FullScreenModeDisabled ")) &
                  CStr(IIf(Global.SolneZa.SDK.Web.Theme.IsSideBarEnabled(), "SideBarEnabled ", "SideBarDisabled ")) &
                  CStr(IIf(Global.SolneZa.SDK.Web.Theme.IsMobile(), "MobileEnabled ", "MobileDisabled ")) &
                  String.Format(" page_{0}_{1} ", CType(Me.Page, Global.SolneZa.SDK.Web.UI.Page).ModuleId, CType(Me.Page, Global.SolneZa.SDK.Web.UI.Page).PageId) &
                  String.Format("{0}_{1} ", CType(Me.Page, Global.SolneZa.SDK.Web.UI.Page).ModuleId, CType(Me.Page, Global.SolneZa.SDK.Web.UI.Page).PageId) &
                  CStr(IIf(Global.SolneZa.SDK.Web.Theme.HasCustomHtmlHeader(), "CustomHtmlHeader ", String.Empty)) &
                  CStr(IIf(Global.SolneZa.SDK.Web.Theme.HasCustomHtmlFooter(), "CustomHtmlFooter ", String.Empty)))
        __w.Write(""">" & vbCrLf)
        ' Renders by index and relies on the order from __BuildControlTree. A control inserted at
        ' the front of the master's Controls would render in place of the head, and no control
        ' past index 1 is rendered at all.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "<body class=""MainBody"">" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base setup runs first, then the resource pointer is registered so that
        ' WriteUTF8ResourceString has it at render time, and only then is the control tree built.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
