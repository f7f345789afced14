' Builds the server control tree for the site's main master page and renders its XHTML shell.
' FrameworkInitialize registers the string resource and calls __BuildControlTree, which adds a
' head built by __BuildControlHead1 and a form built by __BuildControlaspnetForm, then hands page
' rendering to __RenderPage. Each __BuildControl function creates one control or literal and
' assigns the matching WithEvents field, and its caller appends it with AddParsedSubObject, so
' child order equals markup order. Several containers replace normal child rendering with a render
' delegate that picks children by index, so the order in which children are added is a contract
' with those delegates. Theme flags from SolneZa.SDK.Web.Theme decide the html classes, the inline
' client flags, and whether custom or default header and footer render.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' The control fields below are filled only while FrameworkInitialize builds the tree, so they are
''' still Nothing inside the constructor.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class app_themes_code_default_main_master
    Inherits SolneZa.SDK.Web.UI.MasterPage

    '''<summary>
    '''RadCodeBlockHeadScripts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadCodeBlockHeadScripts As Global.Telerik.Web.UI.RadCodeBlock

    '''<summary>
    '''Head1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''NumericTextBoxItem control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents NumericTextBoxItem As Global.SolneZa.SDK.Web.UI.NumericTextBox

    '''<summary>
    '''SliderItem control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SliderItem As Global.Telerik.Web.UI.RadSlider

    '''<summary>
    '''XmlHttpPanelDynamicBreadCrumbItems control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents XmlHttpPanelDynamicBreadCrumbItems As Global.Telerik.Web.UI.RadXmlHttpPanel

    '''<summary>
    '''Logo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Logo As Global.SolneZa.SDK.Web.UI.Image

    '''<summary>
    '''RadCodeBlockHeader control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadCodeBlockHeader As Global.Telerik.Web.UI.RadCodeBlock

    '''<summary>
    '''OuterBreadCrumb control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents OuterBreadCrumb As Global.SolneZa.SDK.Web.UI.Panel

    '''<summary>
    '''LabelMyAccount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelMyAccount As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''ImagePageIcon control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ImagePageIcon As Global.SolneZa.SDK.Web.UI.Image

    '''<summary>
    '''LabelPageDescription control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelPageDescription As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''LabelPageDescription2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelPageDescription2 As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''ImageDockConfig control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ImageDockConfig As Global.SolneZa.SDK.Web.UI.ImageButton

    '''<summary>
    '''RadPanelbarSideBar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadPanelbarSideBar As Global.Telerik.Web.UI.RadPanelBar

    '''<summary>
    '''ContentPlaceHolderMain control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ContentPlaceHolderMain As Global.System.Web.UI.WebControls.ContentPlaceHolder

    ''' <summary>
    ''' Holds the content template for the main placeholder. __BuildControlContentPlaceHolderMain
    ''' overwrites it from ContentTemplates when that collection exists; otherwise any value set
    ''' through Template_ContentPlaceHolderMain is used, and if both are Nothing the placeholder
    ''' stays empty.
    ''' </summary>
    Private __Template_ContentPlaceHolderMain As ITemplate

    '''<summary>
    '''PageIcons control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PageIcons As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivCustomHtmlFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DivCustomHtmlFooter As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''RadCodeBlockCustomHtmlFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadCodeBlockCustomHtmlFooter As Global.Telerik.Web.UI.RadCodeBlock

    '''<summary>
    '''PanelInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelInfo As Global.SolneZa.SDK.Web.UI.Label

    '''<summary>
    '''RadCodeBlockDefaultFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadCodeBlockDefaultFooter As Global.Telerik.Web.UI.RadCodeBlock

    '''<summary>
    '''RadCodeBlockFooter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadCodeBlockFooter As Global.Telerik.Web.UI.RadCodeBlock

    '''<summary>
    '''DivNotificationIcons control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DivNotificationIcons As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''PlaceHolderDebugConsole control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PlaceHolderDebugConsole As Global.SolneZa.SDK.Web.UI.PlaceHolder

    '''<summary>
    '''Notifications control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Notifications As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''aspnetForm control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents aspnetForm As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Shared across all instances in the application domain, so the block guarded by this flag in
    ''' the constructor runs only for the first instance; later instances reuse __stringResource as
    ''' it was left.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Handed to SetStringResourcePointer in FrameworkInitialize; render delegates such as
    ''' __RenderRadCodeBlockHeadScripts write pieces of this resource through
    ''' WriteUTF8ResourceString.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Runs before FrameworkInitialize, so no control exists yet; it only sets the virtual path,
    ''' initializes the shared resource once and declares the placeholder name.
    ''' </summary>
    Public Sub New()
        ' The app-relative path tells the framework where this master lives, which it uses to
        ' resolve relative URLs against this master's folder.
        Me.AppRelativeVirtualPath = "~/App_Themes_Code/Default/Main.master"
        If Not __initialized Then
            __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            __initialized = True
        End If
        ' Registers the placeholder name in lowercase; content pages supply templates for it,
        ' which __BuildControlContentPlaceHolderMain later reads from ContentTemplates.
        Me.ContentPlaceHolders.Add("contentplaceholdermain")
    End Sub

    ''' <summary>
    ''' Typed view of the request's profile, usable only while a request Context exists.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException when the configured profile is not a
            ' DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Typed access to the running application object for this request.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            ' CType throws InvalidCastException if the application instance is not of type
            ' global_asax.
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' TemplateInstance.Single means the template is instantiated once, so controls declared in it
    ''' can be reached as fields; TemplateContainer records that it is instantiated inside an SDK
    ''' master page.
    ''' </summary>
    <TemplateContainer(GetType(SolneZa.SDK.Web.UI.MasterPage))>
    <TemplateInstanceAttribute(TemplateInstance.Single)>
    Public Overridable Property Template_ContentPlaceHolderMain() As ITemplate
        Get
            Return __Template_ContentPlaceHolderMain
        End Get
        Set(ByVal value As ITemplate)
            __Template_ContentPlaceHolderMain = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a meta element with a Page-Enter http-equiv and an opacity value; the attribute is
    ''' written verbatim through IAttributeAccessor, so it renders exactly under the name
    ''' http-equiv.
    ''' </summary>
    Private Function __BuildControlMetaPageEnter() As HtmlMeta
        Dim meta As New HtmlMeta()
        CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Page-Enter")
        meta.Content = "Alpha(opacity=100)"
        Return meta
    End Function

    ''' <summary>
    ''' Returns an empty title element; because it sits in the server head, the page's Title
    ''' property can fill it later in the request.
    ''' </summary>
    Private Function __BuildControlTitle() As HtmlTitle
        Dim title As New HtmlTitle()
        Return title
    End Function

    ''' <summary>
    ''' The code block has no child controls, so everything it outputs comes from
    ''' __RenderRadCodeBlockHeadScripts.
    ''' </summary>
    Private Function __BuildControlRadCodeBlockHeadScripts() As Telerik.Web.UI.RadCodeBlock
        Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
        RadCodeBlockHeadScripts = codeBlock
        codeBlock.ID = "RadCodeBlockHeadScripts"
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlockHeadScripts))
        Return codeBlock
    End Function

    ''' <summary>
    ''' Writes an inline script that publishes three theme flags as window globals while the head is
    ''' parsed, so later inline scripts in the body, such as the sidebar check in
    ''' __BuildControlLiteralLeftContentOpen, can read window.SideBarEnabled.
    ''' </summary>
    Private Sub __RenderRadCodeBlockHeadScripts(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "        <script type=""text/javascript"">" & vbCrLf & "            ")
        ' The two flags are read once into locals because sideBarEnabled is used twice: inside the
        ' script and for the extra resource output at the end.
        Dim fullScreenMode As Boolean = SolneZa.SDK.Web.Theme.IsFullScreenMode()
        Dim sideBarEnabled As Boolean = SolneZa.SDK.Web.Theme.IsSideBarEnabled()
        writer.Write(vbCrLf & "            window.FullScreenMode = ")
        ' CStr of a Boolean yields True or False, and ToLower turns that into the JavaScript
        ' literal true or false; without it the script would reference the undefined identifier
        ' True and fail.
        writer.Write(CStr(fullScreenMode).ToLower())
        writer.Write(";" & vbCrLf & "            window.SideBarEnabled = ")
        writer.Write(CStr(sideBarEnabled).ToLower())
        writer.Write(";" & vbCrLf & "            window.MobileEnabled = ")
        writer.Write(CStr(SolneZa.SDK.Web.Theme.IsMobile()).ToLower())
        ' The ready handler needs $ to be defined already when this head script runs; it only sets
        ' window.documentReady once the DOM is ready.
        writer.Write(";" & vbCrLf &
                     "            $(document).ready(function() {" & vbCrLf &
                     "                window.documentReady = true;" & vbCrLf &
                     "            });" & vbCrLf &
                     "        </script>" & vbCrLf &
                     "        ")
        ' Only when the sidebar is disabled is an extra piece of the string resource written after
        ' the script; the piece is selected by offset and size into the resource registered in
        ' FrameworkInitialize.
        If Not sideBarEnabled Then
            Me.WriteUTF8ResourceString(writer, 0, 332, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds the server head in the fixed order meta, title, head scripts; __RenderPage renders
    ''' this head as child 0 of the master, so it must be added before the form.
    ''' </summary>
    Private Function __BuildControlHead1() As HtmlHead
        Dim head As New HtmlHead("head")
        Head1 = head
        head.ID = "Head1"
        Dim meta As HtmlMeta = __BuildControlMetaPageEnter()
        Dim title As HtmlTitle
        Dim headScripts As Telerik.Web.UI.RadCodeBlock
        Dim parser As IParserAccessor = head
        parser.AddParsedSubObject(meta)
        title = __BuildControlTitle()
        parser.AddParsedSubObject(title)
        headScripts = __BuildControlRadCodeBlockHeadScripts()
        parser.AddParsedSubObject(headScripts)
        Return head
    End Function

    ''' <summary>
    ''' Opens the form body with a readonly email input, absolutely positioned at 1px size and
    ''' hidden by the script right after it, then opens an invisible div that holds the numeric text
    ''' box and slider appended next.
    ''' </summary>
    Private Function __BuildControlLiteralFormOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "        <!-- autocomplete hack -->" & vbCrLf &
            "        <input type=""email"" id=""txtEmail"" readonly style=""position:absolute;border-color:transparent;background-color:transparent;width:1px;height:1px;"" />" & vbCrLf &
            "        <script>document.getElementById(""txtEmail"").style.visibility = ""hidden"";</script>" & vbCrLf &
            "    <div style=""display:none;"">" & vbCrLf &
            "            ")
    End Function

    ''' <summary>
    ''' Whitespace-only literals like this one reproduce line breaks and indentation in the output;
    ''' they add child controls but no visible content.
    ''' </summary>
    Private Function __BuildControlLiteralBeforeNumericTextBox() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    ''' <summary>
    ''' SkinID must be set before ApplyStyleSheetSkin, because the skin is picked by SkinID at that
    ''' call; setting it afterwards would leave the default skin applied.
    ''' </summary>
    Private Function __BuildControlNumericTextBoxItem() As SolneZa.SDK.Web.UI.NumericTextBox
        Dim textBox As New SolneZa.SDK.Web.UI.NumericTextBox()
        NumericTextBoxItem = textBox
        textBox.SkinID = "NumericTextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "NumericTextBoxItem"
        Return textBox
    End Function

    Private Function __BuildControlLiteralBeforeSlider() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    ''' <summary>
    ''' The slider renders inside the display:none div opened by the form's first literal.
    ''' </summary>
    Private Function __BuildControlSliderItem() As Telerik.Web.UI.RadSlider
        Dim slider As New Telerik.Web.UI.RadSlider()
        SliderItem = slider
        slider.ApplyStyleSheetSkin(Me.Page)
        slider.ID = "SliderItem"
        CType(slider, IAttributeAccessor).SetAttribute("style", "display:inline-block")
        ' OnClientValueChanged and OnClientLoad hold names of client functions, which the browser
        ' resolves when the slider loads and when its value changes.
        slider.OnClientValueChanged = "GlobalSliderChanged"
        slider.OnClientLoad = "GlobalSliderLoad"
        Return slider
    End Function

    ''' <summary>
    ''' Closes the hidden div and opens the page layout: empty left and right columns, the center
    ''' column, and the north header region that receives the breadcrumb panel and header next.
    ''' </summary>
    Private Function __BuildControlLiteralLayoutOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "    </div>" & vbCrLf &
            "    <div id=""leftcol"">" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div id=""rightcol"">" & vbCrLf &
            "    </div>" & vbCrLf &
            "    <div id=""centercol"">" & vbCrLf &
            "        <div class=""Main"">" & vbCrLf &
            "            <div class=""ui-layout-north Header"">" & vbCrLf &
            "                ")
    End Function

    Private Function __BuildControlLiteralBreadCrumbItems() As LiteralControl
        Return New LiteralControl(vbCrLf & "                ")
    End Function

    ''' <summary>
    ''' Creates a hidden, absolutely positioned panel; with EnableClientScriptEvaluation on, scripts
    ''' inside content loaded into it on the client are executed.
    ''' </summary>
    Private Function __BuildControlXmlHttpPanelDynamicBreadCrumbItems() As Telerik.Web.UI.RadXmlHttpPanel
        Dim panel As New Telerik.Web.UI.RadXmlHttpPanel()
        XmlHttpPanelDynamicBreadCrumbItems = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "XmlHttpPanelDynamicBreadCrumbItems"
        panel.EnableClientScriptEvaluation = True
        Dim literal As LiteralControl
        Dim parser As IParserAccessor
        ' One Unit variable is reused: first 100 pixels for Height, then 100 percent for Width, so
        ' swapping the two assignments would swap the sizes.
        Dim size As New Unit(100.0, UnitType.Pixel)
        panel.Height = size
        size = New Unit(100.0, UnitType.Percentage)
        panel.Width = size
        ' The style value spans a line break between top and left; browsers treat it as whitespace
        ' inside the declaration list.
        CType(panel, IAttributeAccessor).SetAttribute("Style", "position: absolute; visibility: hidden; top: 0;" & vbCrLf & "                    left: 0;")
        literal = __BuildControlLiteralBreadCrumbItems()
        parser = panel
        parser.AddParsedSubObject(literal)
        Return panel
    End Function

    ''' <summary>
    ''' Opens the CustomHeader div around the header code block; the div renders whether the theme
    ''' supplies custom HTML or the logo is shown.
    ''' </summary>
    Private Function __BuildControlLiteralCustomHeaderOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                <!-- custom header or logo -->" & vbCrLf &
            "                <div class=""CustomHeader"">" & vbCrLf &
            "                    ")
    End Function

    ''' <summary>
    ''' With view state off, any image or text set on the logo is not kept across postbacks and must
    ''' be assigned on every request.
    ''' </summary>
    Private Function __BuildControlLogo() As SolneZa.SDK.Web.UI.Image
        Dim image As New SolneZa.SDK.Web.UI.Image()
        Logo = image
        image.ApplyStyleSheetSkin(Me.Page)
        image.EnableViewState = False
        image.Visible = True
        image.ID = "Logo"
        Return image
    End Function

    ''' <summary>
    ''' The logo is the code block's only child, index 0, which __RenderRadCodeBlockHeader renders
    ''' by position.
    ''' </summary>
    Private Function __BuildControlRadCodeBlockHeader() As Telerik.Web.UI.RadCodeBlock
        Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
        RadCodeBlockHeader = codeBlock
        codeBlock.ID = "RadCodeBlockHeader"
        Dim logoImage As SolneZa.SDK.Web.UI.Image = __BuildControlLogo()
        Dim parser As IParserAccessor = codeBlock
        parser.AddParsedSubObject(logoImage)
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlockHeader))
        Return codeBlock
    End Function

    ''' <summary>
    ''' Chooses between theme HTML and the logo: with a custom header its markup is written and the
    ''' logo is never rendered, otherwise child 0, the logo, renders. Because a render delegate is
    ''' set, children do not render on their own, so only what this method writes appears.
    ''' </summary>
    Private Sub __RenderRadCodeBlockHeader(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "                        ")
        If SolneZa.SDK.Web.Theme.HasCustomHtmlHeader() Then
            ' The custom header text is written to the output as is, so it renders as markup.
            writer.Write(SolneZa.SDK.Web.Theme.GetCustomHtmlHeader())
            writer.Write(vbCrLf & "                        ")
        Else
            parameterContainer.Controls(0).RenderControl(writer)
            writer.Write(vbCrLf & "                        ")
        End If
    End Sub

    ''' <summary>
    ''' Closes the custom header div and opens TopNavigation, which receives the breadcrumb panel.
    ''' </summary>
    Private Function __BuildControlLiteralTopNavigationOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                </div>" & vbCrLf &
            "                <!-- end custom header or logo -->" & vbCrLf &
            "                <div class=""TopNavigation"">" & vbCrLf &
            "                    <!-- top navigation -->" & vbCrLf &
            "                    ")
    End Function

    Private Function __BuildControlLiteralOuterBreadCrumb() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' Rendered with class BreadCrumb through the attribute accessor; its only child is a
    ''' whitespace literal, so the panel starts empty.
    ''' </summary>
    Private Function __BuildControlOuterBreadCrumb() As SolneZa.SDK.Web.UI.Panel
        Dim panel As New SolneZa.SDK.Web.UI.Panel()
        OuterBreadCrumb = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "OuterBreadCrumb"
        CType(panel, IAttributeAccessor).SetAttribute("class", "BreadCrumb")
        Dim literal As LiteralControl = __BuildControlLiteralOuterBreadCrumb()
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(literal)
        Return panel
    End Function

    ''' <summary>
    ''' The literal ends right after the SessionInfo opening tag with no whitespace, so the account
    ''' span added next is that element's first child node; the sidebar script reads childNodes[0],
    ''' and any whitespace here would make that a text node instead.
    ''' </summary>
    Private Function __BuildControlLiteralSubHeaderOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                    <!-- end top navigation -->" & vbCrLf &
            "                    <!-- sub header -->" & vbCrLf &
            "                    <div class=""Sub"">" & vbCrLf &
            "                        <div class=""FloatLeft RoundedLeft"">" & vbCrLf &
            "                            <div class=""Info"" id=""SessionInfo"">")
    End Function

    ''' <summary>
    ''' The span tags still render normally, but with a render delegate set its body is whatever
    ''' __RenderLabelMyAccount writes.
    ''' </summary>
    Private Function __BuildControlLabelMyAccount() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        LabelMyAccount = span
        span.ID = "LabelMyAccount"
        span.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderLabelMyAccount))
        Return span
    End Function

    ''' <summary>
    ''' Writes the My Account string from the SDK resources on every render; nothing is kept in view
    ''' state.
    ''' </summary>
    Private Sub __RenderLabelMyAccount(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(SolneZa.SDK.Web.Resources.UI.MasterPage.MyAccount)
    End Sub

    ''' <summary>
    ''' The toggle div follows the account span directly, so SessionInfo keeps the span as its first
    ''' child. The onclick handler relies on SolneZa.LayoutManager being defined on the client.
    ''' </summary>
    Private Function __BuildControlLiteralToggleSideBar() As LiteralControl
        Return New LiteralControl("<div id=""ToggleSideBar"" class=""HideSideBar"" onclick=""SolneZa.LayoutManager.toggleSideBar(this);""></div>" & vbCrLf &
            "                            </div>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                        <div class=""Icon"">" & vbCrLf &
            "                            ")
    End Function

    ''' <summary>
    ''' The page icon renders with zero border width and without view state, so its image must be
    ''' set on each request.
    ''' </summary>
    Private Function __BuildControlImagePageIcon() As SolneZa.SDK.Web.UI.Image
        Dim image As New SolneZa.SDK.Web.UI.Image()
        ImagePageIcon = image
        image.ApplyStyleSheetSkin(Me.Page)
        image.EnableViewState = False
        image.ID = "ImagePageIcon"
        Dim border As New Unit(0.0, UnitType.Pixel)
        image.BorderWidth = border
        Return image
    End Function

    ''' <summary>
    ''' Closes the icon box and opens the title container that holds both description labels.
    ''' </summary>
    Private Function __BuildControlLiteralTitleOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                        </div>" & vbCrLf &
            "                        <div class=""FloatLeft TitleContainer"">" & vbCrLf &
            "                            <div class=""Title"">" & vbCrLf &
            "                                ")
    End Function

    ''' <summary>
    ''' View state is off for this label, so its text must be assigned on every request, including
    ''' postbacks.
    ''' </summary>
    Private Function __BuildControlLabelPageDescription() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelPageDescription = label
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPageDescription"
        label.HtmlEncode = False
        label.CssClass = "Text"
        label.EnableViewState = False
        Return label
    End Function

    Private Function __BuildControlLiteralBetweenDescriptions() As LiteralControl
        Return New LiteralControl(vbCrLf & "                                ")
    End Function

    ''' <summary>
    ''' Differs from LabelPageDescription only in keeping view state: text assigned on the first GET
    ''' is still shown after a postback without being set again.
    ''' </summary>
    Private Function __BuildControlLabelPageDescription2() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        LabelPageDescription2 = label
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPageDescription2"
        label.HtmlEncode = False
        label.CssClass = "Text"
        label.EnableViewState = True
        Return label
    End Function

    ''' <summary>
    ''' Closes the title area and opens the WidgetConfig box that holds the dock configuration
    ''' button.
    ''' </summary>
    Private Function __BuildControlLiteralWidgetConfigOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                            </div>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                        <div class=""WidgetConfig RoundedRight"">" & vbCrLf &
            "                            ")
    End Function

    ''' <summary>
    ''' Starts invisible, so the button writes nothing to the output unless Visible is set to True
    ''' later in the request; with view state off, that has to happen on every request.
    ''' </summary>
    Private Function __BuildControlImageDockConfig() As SolneZa.SDK.Web.UI.ImageButton
        Dim button As New SolneZa.SDK.Web.UI.ImageButton()
        ImageDockConfig = button
        button.SkinID = "DockConfig"
        button.ApplyStyleSheetSkin(Me.Page)
        button.EnableViewState = False
        button.Visible = False
        button.ID = "ImageDockConfig"
        button.AlternateText = "Configure widgets for this page"
        Return button
    End Function

    ''' <summary>
    ''' Closes the header and opens the left column. The inline script runs while the page is
    ''' parsed: with the sidebar enabled and the SideBar cookie equal to "0", it hides SessionInfo's
    ''' first child, narrows SessionInfo to 25px, switches the toggle to ShowSideBar and hides
    ''' LeftContent. ToggleSideBar and SessionInfo appear earlier in the markup, so they exist when
    ''' it runs; moving the script above them would make getElementById return null.
    ''' </summary>
    Private Function __BuildControlLiteralLeftContentOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                        </div>" & vbCrLf &
            "                    </div>" & vbCrLf &
            "                    <!-- end sub header -->" & vbCrLf &
            "                </div>" & vbCrLf &
            "            </div>" & vbCrLf &
            "            <div class=""ui-layout-center Center"">" & vbCrLf &
            "                <div class=""MainContainer"">" & vbCrLf &
            "                    <div class=""Left"" id=""LeftContent"">" & vbCrLf &
            vbCrLf &
            "                        <script type=""text/javascript"">" & vbCrLf &
            "                            $addHandler(window, 'load', SolneZa.LayoutManager.onWindowLoaded);" & vbCrLf &
            "                            if (window.SideBarEnabled) {" & vbCrLf &
            "                                var sidebar = readCookie(""SideBar"");" & vbCrLf &
            "                                var left = document.getElementById(""LeftContent"");" & vbCrLf &
            "                                if (!left._originalWidth)" & vbCrLf &
            "                                    left._originalWidth = left.offsetWidth;" & vbCrLf &
            vbCrLf &
            "                                if (sidebar == ""0"") {" & vbCrLf &
            "                                    var toggle = document.getElementById(""ToggleSideBar"");" & vbCrLf &
            "                                    var sessioninfo = document.getElementById(""SessionInfo"");" & vbCrLf &
            vbCrLf &
            "                                    sessioninfo.childNodes[0].style.display = ""none"";" & vbCrLf &
            "                                    sessioninfo.style.width = ""25px"";" & vbCrLf &
            "                                    toggle.className = ""ShowSideBar"";" & vbCrLf &
            "                                    left.style.display = ""none"";" & vbCrLf &
            "                                }" & vbCrLf &
            "                            }" & vbCrLf &
            "                        </script>" & vbCrLf &
            vbCrLf &
            "                        <!-- left navigation -->" & vbCrLf &
            "                        ")
    End Function

    ''' <summary>
    ''' Expand and collapse both use a linear 300 ms animation, applied to the panel bar's own
    ''' settings objects.
    ''' </summary>
    Private Sub __BuildControlExpandAnimation(ByVal ctrl As Telerik.Web.UI.AnimationSettings)
        ctrl.Type = Telerik.Web.UI.AnimationType.Linear
        ctrl.Duration = 300
    End Sub

    Private Sub __BuildControlCollapseAnimation(ByVal ctrl As Telerik.Web.UI.AnimationSettings)
        ctrl.Type = Telerik.Web.UI.AnimationType.Linear
        ctrl.Duration = 300
    End Sub

    ''' <summary>
    ''' The three account items differ only in Value, Text, target page and icon; Value identifies
    ''' the item, separate from the displayed Text.
    ''' </summary>
    Private Function __BuildControlMyProfileItem() As Telerik.Web.UI.RadPanelItem
        Dim item As New Telerik.Web.UI.RadPanelItem()
        item.ApplyStyleSheetSkin(Me.Page)
        item.Value = "MyProfile"
        item.Text = "My Profile"
        item.NavigateUrl = "~/Interface/Base/EditMyDetails.aspx"
        item.ImageUrl = "Images/ControlPanel/MenuIcons/Base/UserDetails16x16.png"
        Return item
    End Function

    Private Function __BuildControlChangePasswordItem() As Telerik.Web.UI.RadPanelItem
        Dim item As New Telerik.Web.UI.RadPanelItem()
        item.ApplyStyleSheetSkin(Me.Page)
        item.Value = "ChangePassword"
        item.Text = "Change Password"
        item.NavigateUrl = "~/Interface/Base/ChangePassword.aspx"
        item.ImageUrl = "Images/ControlPanel/MenuIcons/Base/Security16x16.png"
        Return item
    End Function

    Private Function __BuildControlEmailNotificationsItem() As Telerik.Web.UI.RadPanelItem
        Dim item As New Telerik.Web.UI.RadPanelItem()
        item.ApplyStyleSheetSkin(Me.Page)
        item.Value = "EmailNotifications"
        item.Text = "Email Notifications"
        item.NavigateUrl = "~/Interface/Base/MyNotifications.aspx"
        item.ImageUrl = "Images/ControlPanel/MenuIcons/Base/Message16x16.png"
        Return item
    End Function

    ''' <summary>
    ''' Adds the account links in display order: profile, password, notifications.
    ''' </summary>
    Private Sub __BuildControlAccountInfoItems(ByVal ctrl As Telerik.Web.UI.RadPanelItemCollection)
        Dim myProfile As Telerik.Web.UI.RadPanelItem = __BuildControlMyProfileItem()
        ctrl.Add(myProfile)
        Dim changePassword As Telerik.Web.UI.RadPanelItem = __BuildControlChangePasswordItem()
        ctrl.Add(changePassword)
        Dim emailNotifications As Telerik.Web.UI.RadPanelItem = __BuildControlEmailNotificationsItem()
        ctrl.Add(emailNotifications)
    End Sub

    ''' <summary>
    ''' Parent group for the account links; Expanded plus PreventCollapse keeps it open, so the user
    ''' cannot collapse it. No Text is set on it.
    ''' </summary>
    Private Function __BuildControlAccountInfoItem() As Telerik.Web.UI.RadPanelItem
        Dim item As New Telerik.Web.UI.RadPanelItem()
        item.ApplyStyleSheetSkin(Me.Page)
        item.PreventCollapse = True
        item.Expanded = True
        item.Value = "AccountInfo"
        __BuildControlAccountInfoItems(item.Items)
        Return item
    End Function

    ''' <summary>
    ''' The sidebar has a single top-level group, the account item.
    ''' </summary>
    Private Sub __BuildControlSideBarItems(ByVal ctrl As Telerik.Web.UI.RadPanelItemCollection)
        Dim accountInfo As Telerik.Web.UI.RadPanelItem = __BuildControlAccountInfoItem()
        ctrl.Add(accountInfo)
    End Sub

    ''' <summary>
    ''' SkinID is set before ApplyStyleSheetSkin so the PanelBar skin is the one applied.
    ''' PersistStateInCookie keeps expanded items across requests in a browser cookie, and
    ''' MultipleExpandedItems lets several groups stay open at once.
    ''' </summary>
    Private Function __BuildControlRadPanelbarSideBar() As Telerik.Web.UI.RadPanelBar
        Dim panelBar As New Telerik.Web.UI.RadPanelBar()
        RadPanelbarSideBar = panelBar
        panelBar.SkinID = "PanelBar"
        panelBar.ApplyStyleSheetSkin(Me.Page)
        panelBar.ID = "RadPanelbarSideBar"
        panelBar.PersistStateInCookie = True
        panelBar.ExpandMode = Telerik.Web.UI.PanelBarExpandMode.MultipleExpandedItems
        __BuildControlExpandAnimation(panelBar.ExpandAnimation)
        __BuildControlCollapseAnimation(panelBar.CollapseAnimation)
        __BuildControlSideBarItems(panelBar.Items)
        Return panelBar
    End Function

    ''' <summary>
    ''' Opens the main content column. The inline script reads the global sidebar variable declared
    ''' by the left-column script; a top-level var is hoisted, so it exists even when the sidebar is
    ''' disabled, holding undefined, and the check is false. With the cookie at "0" the left margin
    ''' is zeroed to take the hidden column's space.
    ''' </summary>
    Private Function __BuildControlLiteralMainContentOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                        <!-- end left navigation -->" & vbCrLf &
            "                    </div>" & vbCrLf &
            "                    <div class=""MainContent"" id=""MainContent"">" & vbCrLf &
            vbCrLf &
            "                        <script type=""text/javascript"">" & vbCrLf &
            "                            if (sidebar == ""0"") {" & vbCrLf &
            "                                var right = document.getElementById(""MainContent"");" & vbCrLf &
            "                                right.style.marginLeft = ""0"";" & vbCrLf &
            "                            }" & vbCrLf &
            "                        </script>" & vbCrLf &
            vbCrLf &
            "                        <!-- contents -->" & vbCrLf &
            "                        ")
    End Function

    ''' <summary>
    ''' Creates the single content placeholder; a content page's template, when present, is
    ''' instantiated into it, so the page's controls land between the left navigation and the page
    ''' icons.
    ''' </summary>
    Private Function __BuildControlContentPlaceHolderMain() As ContentPlaceHolder
        Dim placeHolder As New ContentPlaceHolder()
        ContentPlaceHolderMain = placeHolder
        placeHolder.ID = "ContentPlaceHolderMain"
        ' ContentTemplates is Nothing when no content page supplied templates; the field then
        ' keeps any value set through the property.
        If Me.ContentTemplates IsNot Nothing Then
            __Template_ContentPlaceHolderMain = CType(Me.ContentTemplates("ContentPlaceHolderMain"), ITemplate)
        End If
        If __Template_ContentPlaceHolderMain IsNot Nothing Then
            Me.InstantiateInContentPlaceHolder(placeHolder, __Template_ContentPlaceHolderMain)
        End If
        Return placeHolder
    End Function

    Private Function __BuildControlLiteralPageIconsOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                        <!-- end contents -->" & vbCrLf &
            "                        <!-- page icons -->" & vbCrLf &
            "                        ")
    End Function

    Private Function __BuildControlLiteralPageIcons() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Empty container with class Icons; it holds only whitespace until controls are added to it.
    ''' </summary>
    Private Function __BuildControlPageIcons() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        PageIcons = div
        div.ID = "PageIcons"
        CType(div, IAttributeAccessor).SetAttribute("class", "Icons")
        Dim literal As LiteralControl = __BuildControlLiteralPageIcons()
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(literal)
        Return div
    End Function

    ''' <summary>
    ''' Closes the main containers and the layout divs and opens the footer div that receives the
    ''' footer code block and notification icons.
    ''' </summary>
    Private Function __BuildControlLiteralFooterOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                        <!-- end page icons -->" & vbCrLf &
            "                        <div id=""push""></div>" & vbCrLf &
            "                    </div>" & vbCrLf &
            "                </div>" & vbCrLf &
            "            </div>" & vbCrLf &
            "        </div>" & vbCrLf &
            "        <!-- footer -->" & vbCrLf &
            "        <div id=""footer"" class=""Footer"">" & vbCrLf &
            "            ")
    End Function

    Private Function __BuildControlLiteralCustomHtmlFooterOpen() As LiteralControl
        Return New LiteralControl(vbCrLf & "                        ")
    End Function

    ''' <summary>
    ''' Empty div with class Spacer for the custom footer; it is the middle child of the custom
    ''' footer code block.
    ''' </summary>
    Private Function __BuildControlDivCustomHtmlFooter() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DivCustomHtmlFooter = div
        div.ID = "DivCustomHtmlFooter"
        CType(div, IAttributeAccessor).SetAttribute("class", "Spacer")
        Return div
    End Function

    Private Function __BuildControlLiteralCustomHtmlFooterClose() As LiteralControl
        Return New LiteralControl(vbCrLf & "                    ")
    End Function

    ''' <summary>
    ''' Wraps the custom footer div between two whitespace literals; this whole block becomes child
    ''' 0 of RadCodeBlockFooter.
    ''' </summary>
    Private Function __BuildControlRadCodeBlockCustomHtmlFooter() As Telerik.Web.UI.RadCodeBlock
        Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
        RadCodeBlockCustomHtmlFooter = codeBlock
        codeBlock.ID = "RadCodeBlockCustomHtmlFooter"
        Dim openLiteral As LiteralControl = __BuildControlLiteralCustomHtmlFooterOpen()
        Dim footerDiv As HtmlGenericControl
        Dim closeLiteral As LiteralControl
        Dim parser As IParserAccessor = codeBlock
        parser.AddParsedSubObject(openLiteral)
        footerDiv = __BuildControlDivCustomHtmlFooter()
        parser.AddParsedSubObject(footerDiv)
        closeLiteral = __BuildControlLiteralCustomHtmlFooterClose()
        parser.AddParsedSubObject(closeLiteral)
        Return codeBlock
    End Function

    Private Function __BuildControlLiteralDefaultFooterOpen() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                        <div class=""Spacer"">" & vbCrLf &
            "                            <div class=""Border"">" & vbCrLf &
            "                                <table border=""0"" cellpadding=""0"" cellspacing=""0"" align=""center"">" & vbCrLf &
            "                                    <tr>" & vbCrLf &
            "                                        <td valign=""bottom"">" & vbCrLf &
            "                                            <div class=""Bottom"">" & vbCrLf &
            "                                                ")
    End Function

    ''' <summary>
    ''' The SkinID picks the VersionInfoLabel skin; because CssClass is assigned after
    ''' ApplyStyleSheetSkin, it replaces any class the skin set.
    ''' </summary>
    Private Function __BuildControlPanelInfo() As SolneZa.SDK.Web.UI.Label
        Dim label As New SolneZa.SDK.Web.UI.Label()
        PanelInfo = label
        label.SkinID = "VersionInfoLabel"
        label.ApplyStyleSheetSkin(Me.Page)
        label.CssClass = "Text"
        label.ID = "PanelInfo"
        label.EnableViewState = False
        Dim border As New Unit(0.0, UnitType.Pixel)
        label.BorderWidth = border
        Return label
    End Function

    Private Function __BuildControlLiteralDefaultFooterClose() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "                                            </div>" & vbCrLf &
            "                                        </td>" & vbCrLf &
            "                                    </tr>" & vbCrLf &
            "                                </table>" & vbCrLf &
            "                            </div>" & vbCrLf &
            "                        </div>" & vbCrLf &
            "                    ")
    End Function

    ''' <summary>
    ''' Default footer: a centered table around PanelInfo; this block becomes child 1 of
    ''' RadCodeBlockFooter.
    ''' </summary>
    Private Function __BuildControlRadCodeBlockDefaultFooter() As Telerik.Web.UI.RadCodeBlock
        Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
        RadCodeBlockDefaultFooter = codeBlock
        codeBlock.ID = "RadCodeBlockDefaultFooter"
        Dim openLiteral As LiteralControl = __BuildControlLiteralDefaultFooterOpen()
        Dim infoLabel As SolneZa.SDK.Web.UI.Label
        Dim closeLiteral As LiteralControl
        Dim parser As IParserAccessor = codeBlock
        parser.AddParsedSubObject(openLiteral)
        infoLabel = __BuildControlPanelInfo()
        parser.AddParsedSubObject(infoLabel)
        closeLiteral = __BuildControlLiteralDefaultFooterClose()
        parser.AddParsedSubObject(closeLiteral)
        Return codeBlock
    End Function

    ''' <summary>
    ''' Both footers are always built and added, custom first and default second; the render
    ''' delegate then renders only one, so the other's controls exist but write nothing.
    ''' </summary>
    Private Function __BuildControlRadCodeBlockFooter() As Telerik.Web.UI.RadCodeBlock
        Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
        RadCodeBlockFooter = codeBlock
        codeBlock.ID = "RadCodeBlockFooter"
        Dim customFooter As Telerik.Web.UI.RadCodeBlock = __BuildControlRadCodeBlockCustomHtmlFooter()
        Dim defaultFooter As Telerik.Web.UI.RadCodeBlock
        Dim parser As IParserAccessor = codeBlock
        parser.AddParsedSubObject(customFooter)
        defaultFooter = __BuildControlRadCodeBlockDefaultFooter()
        parser.AddParsedSubObject(defaultFooter)
        codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlockFooter))
        Return codeBlock
    End Function

    ''' <summary>
    ''' When HasCustomHtmlFooter returns True, Controls(0), the custom footer block, renders and the
    ''' label in Controls(1) is skipped; with False the reverse happens. Swapping the add order in
    ''' __BuildControlRadCodeBlockFooter would invert this choice.
    ''' </summary>
    Private Sub __RenderRadCodeBlockFooter(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "                ")
        If SolneZa.SDK.Web.Theme.HasCustomHtmlFooter() Then
            parameterContainer.Controls(0).RenderControl(writer)
            writer.Write(vbCrLf & "                ")
        Else
            parameterContainer.Controls(1).RenderControl(writer)
            writer.Write(vbCrLf & "                ")
        End If
    End Sub

    Private Function __BuildControlLiteralBeforeNotificationIcons() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function __BuildControlLiteralNotificationIcons() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    ''' <summary>
    ''' Absolutely positioned at the bottom right of the footer with 25px right padding; it starts
    ''' with only whitespace.
    ''' </summary>
    Private Function __BuildControlDivNotificationIcons() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        DivNotificationIcons = div
        div.ID = "DivNotificationIcons"
        CType(div, IAttributeAccessor).SetAttribute("style", "position:absolute;bottom:0;right:0;padding-right:25px;")
        Dim literal As LiteralControl = __BuildControlLiteralNotificationIcons()
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(literal)
        Return div
    End Function

    ''' <summary>
    ''' Closes the footer div and the center column opened by the layout literal.
    ''' </summary>
    Private Function __BuildControlLiteralFooterClose() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "        </div>" & vbCrLf &
            "        <!-- end footer -->" & vbCrLf &
            "    </div>" & vbCrLf &
            "    ")
    End Function

    Private Function __BuildControlLiteralNotificationsOpen() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    ''' <summary>
    ''' Static console markup: a header, a close button that calls SolneZa.LayoutManager.fade with
    ''' the console id, and a readonly, spell-check-off textarea with id TraceConsole.
    ''' </summary>
    Private Function __BuildControlLiteralDebugConsole() As LiteralControl
        Return New LiteralControl(vbCrLf &
            "            <div class=""DebugConsole"" id=""DebugConsole"">" & vbCrLf &
            "                <div class=""Header"">" & vbCrLf &
            "                    Debug Console</div>" & vbCrLf &
            "                <div class=""FloatRight Close"" onclick=""SolneZa.LayoutManager.fade('DebugConsole')"">" & vbCrLf &
            "                </div>" & vbCrLf &
            "                <div class=""Clear"">" & vbCrLf &
            "                </div>" & vbCrLf &
            "                <textarea id='TraceConsole' readonly=""true"" class=""Output"" spellcheck=""false"" rows=""10""></textarea>" & vbCrLf &
            "            </div>" & vbCrLf &
            "        ")
    End Function

    ''' <summary>
    ''' The console literal is this placeholder's only child.
    ''' </summary>
    Private Function __BuildControlPlaceHolderDebugConsole() As SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderDebugConsole = placeHolder
        placeHolder.ID = "PlaceHolderDebugConsole"
        Dim literal As LiteralControl = __BuildControlLiteralDebugConsole()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(literal)
        Return placeHolder
    End Function

    Private Function __BuildControlLiteralNotificationsClose() As LiteralControl
        Return New LiteralControl(vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' The notifications div holds the debug console placeholder between two whitespace literals.
    ''' </summary>
    Private Function __BuildControlNotifications() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        Notifications = div
        div.ID = "Notifications"
        CType(div, IAttributeAccessor).SetAttribute("class", "Notifications")
        Dim openLiteral As LiteralControl = __BuildControlLiteralNotificationsOpen()
        Dim debugConsole As SolneZa.SDK.Web.UI.PlaceHolder
        Dim closeLiteral As LiteralControl
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(openLiteral)
        debugConsole = __BuildControlPlaceHolderDebugConsole()
        parser.AddParsedSubObject(debugConsole)
        closeLiteral = __BuildControlLiteralNotificationsClose()
        parser.AddParsedSubObject(closeLiteral)
        Return div
    End Function

    Private Function __BuildControlLiteralFormClose() As LiteralControl
        Return New LiteralControl(vbCrLf & "    ")
    End Function

    ''' <summary>
    ''' Builds the form and appends every body control; the resulting form is child 1 of the master,
    ''' rendered by __RenderPage after the head.
    ''' </summary>
    Private Function __BuildControlaspnetForm() As HtmlForm
        Dim form As New HtmlForm()
        aspnetForm = form
        form.ID = "aspnetForm"
        CType(form, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Dim formOpen As LiteralControl = __BuildControlLiteralFormOpen()
        Dim topNavigationOpen As LiteralControl
        Dim breadCrumb As SolneZa.SDK.Web.UI.Panel
        Dim subHeaderOpen As LiteralControl
        Dim myAccount As HtmlGenericControl
        Dim toggleSideBar As LiteralControl
        Dim pageIcon As SolneZa.SDK.Web.UI.Image
        Dim titleOpen As LiteralControl
        Dim pageDescription As SolneZa.SDK.Web.UI.Label
        Dim betweenDescriptions As LiteralControl
        Dim pageDescription2 As SolneZa.SDK.Web.UI.Label
        Dim beforeNumericTextBox, widgetConfigOpen As LiteralControl
        Dim dockConfig As SolneZa.SDK.Web.UI.ImageButton
        Dim leftContentOpen As LiteralControl
        Dim sideBar As Telerik.Web.UI.RadPanelBar
        Dim mainContentOpen As LiteralControl
        Dim contentPlaceHolder As ContentPlaceHolder
        Dim pageIconsOpen As LiteralControl
        Dim icons As HtmlGenericControl
        Dim footerOpen As LiteralControl
        Dim footer As Telerik.Web.UI.RadCodeBlock
        Dim numericTextBox As SolneZa.SDK.Web.UI.NumericTextBox
        Dim beforeNotificationIcons As LiteralControl
        Dim notificationIcons As HtmlGenericControl
        Dim footerClose As LiteralControl
        Dim notificationsDiv As HtmlGenericControl
        Dim formClose, beforeSlider As LiteralControl
        Dim slider As Telerik.Web.UI.RadSlider
        Dim layoutOpen As LiteralControl
        Dim breadCrumbItems As Telerik.Web.UI.RadXmlHttpPanel
        Dim customHeaderOpen As LiteralControl
        Dim header As Telerik.Web.UI.RadCodeBlock
        Dim parser As IParserAccessor = form
        ' The appends below must keep this order: the literals carry the opening and closing tags
        ' of the surrounding HTML, so moving a control moves it into a different element. For
        ' example, adding the slider after layoutOpen would place it outside the hidden div.
        parser.AddParsedSubObject(formOpen)
        beforeNumericTextBox = __BuildControlLiteralBeforeNumericTextBox()
        parser.AddParsedSubObject(beforeNumericTextBox)
        numericTextBox = __BuildControlNumericTextBoxItem()
        parser.AddParsedSubObject(numericTextBox)
        beforeSlider = __BuildControlLiteralBeforeSlider()
        parser.AddParsedSubObject(beforeSlider)
        slider = __BuildControlSliderItem()
        parser.AddParsedSubObject(slider)
        layoutOpen = __BuildControlLiteralLayoutOpen()
        parser.AddParsedSubObject(layoutOpen)
        breadCrumbItems = __BuildControlXmlHttpPanelDynamicBreadCrumbItems()
        parser.AddParsedSubObject(breadCrumbItems)
        customHeaderOpen = __BuildControlLiteralCustomHeaderOpen()
        parser.AddParsedSubObject(customHeaderOpen)
        header = __BuildControlRadCodeBlockHeader()
        parser.AddParsedSubObject(header)
        topNavigationOpen = __BuildControlLiteralTopNavigationOpen()
        parser.AddParsedSubObject(topNavigationOpen)
        breadCrumb = __BuildControlOuterBreadCrumb()
        parser.AddParsedSubObject(breadCrumb)
        subHeaderOpen = __BuildControlLiteralSubHeaderOpen()
        parser.AddParsedSubObject(subHeaderOpen)
        myAccount = __BuildControlLabelMyAccount()
        parser.AddParsedSubObject(myAccount)
        toggleSideBar = __BuildControlLiteralToggleSideBar()
        parser.AddParsedSubObject(toggleSideBar)
        pageIcon = __BuildControlImagePageIcon()
        parser.AddParsedSubObject(pageIcon)
        titleOpen = __BuildControlLiteralTitleOpen()
        parser.AddParsedSubObject(titleOpen)
        pageDescription = __BuildControlLabelPageDescription()
        parser.AddParsedSubObject(pageDescription)
        betweenDescriptions = __BuildControlLiteralBetweenDescriptions()
        parser.AddParsedSubObject(betweenDescriptions)
        pageDescription2 = __BuildControlLabelPageDescription2()
        parser.AddParsedSubObject(pageDescription2)
        widgetConfigOpen = __BuildControlLiteralWidgetConfigOpen()
        parser.AddParsedSubObject(widgetConfigOpen)
        dockConfig = __BuildControlImageDockConfig()
        parser.AddParsedSubObject(dockConfig)
        leftContentOpen = __BuildControlLiteralLeftContentOpen()
        parser.AddParsedSubObject(leftContentOpen)
        ' The sidebar goes after leftContentOpen so it renders inside LeftContent, after the
        ' script that may hide that column.
        sideBar = __BuildControlRadPanelbarSideBar()
        parser.AddParsedSubObject(sideBar)
        mainContentOpen = __BuildControlLiteralMainContentOpen()
        parser.AddParsedSubObject(mainContentOpen)
        contentPlaceHolder = __BuildControlContentPlaceHolderMain()
        parser.AddParsedSubObject(contentPlaceHolder)
        pageIconsOpen = __BuildControlLiteralPageIconsOpen()
        parser.AddParsedSubObject(pageIconsOpen)
        icons = __BuildControlPageIcons()
        parser.AddParsedSubObject(icons)
        footerOpen = __BuildControlLiteralFooterOpen()
        parser.AddParsedSubObject(footerOpen)
        ' The footer code block comes after footerOpen so whichever footer it chooses renders
        ' inside the footer div.
        footer = __BuildControlRadCodeBlockFooter()
        parser.AddParsedSubObject(footer)
        beforeNotificationIcons = __BuildControlLiteralBeforeNotificationIcons()
        parser.AddParsedSubObject(beforeNotificationIcons)
        notificationIcons = __BuildControlDivNotificationIcons()
        parser.AddParsedSubObject(notificationIcons)
        footerClose = __BuildControlLiteralFooterClose()
        parser.AddParsedSubObject(footerClose)
        notificationsDiv = __BuildControlNotifications()
        parser.AddParsedSubObject(notificationsDiv)
        formClose = __BuildControlLiteralFormClose()
        parser.AddParsedSubObject(formClose)
        Return form
    End Function

    ''' <summary>
    ''' Adds head then form as the master's children 0 and 1 and sets __RenderPage as the master's
    ''' render delegate, which writes the doctype, html and body tags itself and renders those two
    ''' children by index.
    ''' </summary>
    Private Sub __BuildControlTree(ByVal ctrl As app_themes_code_default_main_master)
        Dim head As HtmlHead = __BuildControlHead1()
        Dim form As HtmlForm
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(head)
        form = __BuildControlaspnetForm()
        parser.AddParsedSubObject(form)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderPage))
    End Sub

    ''' <summary>
    ''' Writes the document shell with an html class list built from theme flags. With full screen
    ''' on, sidebar off, not mobile, ModuleId 3, PageId 7 and no custom header or footer, the class
    ''' is "FullScreenMode SideBarDisabled MobileDisabled 3_7 " with a trailing space. The cast to
    ''' the SDK Page throws InvalidCastException if the page is not one.
    ''' </summary>
    Private Sub __RenderPage(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf &
            "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf &
            "<html xmlns=""http://www.w3.org/1999/xhtml"" class=""")
        ' IIf evaluates both branches and returns Object, hence the CStr around each part; every
        ' part ends with a space, so parts join without extra separators and absent custom flags
        ' add nothing.
        writer.Write(CStr(IIf(SolneZa.SDK.Web.Theme.IsFullScreenMode(), "FullScreenMode ", "FullScreenModeDisabled ")) &
            CStr(IIf(SolneZa.SDK.Web.Theme.IsSideBarEnabled(), "SideBarEnabled ", "SideBarDisabled ")) &
            CStr(IIf(SolneZa.SDK.Web.Theme.IsMobile(), "MobileEnabled ", "MobileDisabled ")) &
            String.Format("{0}_{1} ", CType(Me.Page, SolneZa.SDK.Web.UI.Page).ModuleId, CType(Me.Page, SolneZa.SDK.Web.UI.Page).PageId) &
            CStr(IIf(SolneZa.SDK.Web.Theme.HasCustomHtmlHeader(), "CustomHtmlHeader ", String.Empty)) &
            CStr(IIf(SolneZa.SDK.Web.Theme.HasCustomHtmlFooter(), "CustomHtmlFooter ", String.Empty)))
        writer.Write(""">" & vbCrLf)
        ' Controls(0) is the head and Controls(1) the form, as added by __BuildControlTree; the
        ' body tags are written here, not by a control.
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & "<body class=""MainBody"">" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "</body>" & vbCrLf & "</html>")
    End Sub

    ''' <summary>
    ''' The base call runs first, then the shared string resource is registered for the render
    ''' delegates that write pieces of it, and only then is the tree built and the control fields
    ''' assigned.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
