' Defines a dialog page whose main content is a panel holding a hidden field, a tab toolbar and a
' grid, followed by a client script block. FrameworkInitialize calls __BuildControlTree, which
' registers __BuildControlContent1 as the template for ContentPlaceHolderMain; that template adds,
' in order, a style block, the panel (built by __BuildControlPanelContainer and its child
' builders), and the script block. On the first request the script copies a value from an element
' of the opener window, whose id comes from the "items" query string, into the hidden field and
' submits the form. SetItemsAndClose later writes the hidden field's value back to that opener
' element. The file dependency list is built once and kept in shared fields for every later
' instance.
Imports System.Web
Imports System.Web.UI
Imports SolneZa.SDK
Imports SolneZa.SDK.DynamicFields

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_common_itembuilder_aspx
        Inherits Global.Web.Base.ItemBuilder
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.SessionState.IReadOnlySessionState

        ''' <summary>
        ''' Shared across all instances; the first constructed page sets it, so later constructors
        ''' skip rebuilding the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list that every instance later registers in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' This virtual path must match the first dependency entry below, since both refer to
            ' the page's own markup file.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemBuilder.aspx"
            If Not __initialized Then
                ' VB arrays take an upper bound, so (3) gives four slots, indexes 0 to 3, one per
                ' listed file.
                Dim dependencies(3) As String
                dependencies(0) = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/Common/ItemBuilder.aspx"
                dependencies(1) = "~/App_Themes_Code/Default/Dialog.master"
                dependencies(2) = "~/Interface/Base/UserControls/TabToolBar.ascx"
                dependencies(3) = "~/Interface/Base/UserControls/Grid/Grid.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, and it is assigned on every construction, not only when
            ' the dependencies are first built.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                ' Returning False means handlers such as Page_Load are not bound by name, so event
                ' handlers have to be wired up explicitly.
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            ' The second selector names the grid container by client id in two forms, with and
            ' without a "ctl00_" prefix, so the rule matches under either naming scheme; renaming
            ' GridItems or the placeholder would stop it matching.
            Dim literal As New LiteralControl(vbCrLf &
                "<style type=""text/css"">" & vbCrLf &
                ".RadGrid .rgClipCells .rgHeader, .RadGrid .rgClipCells .rgFilterRow > td, .RadGrid .rgClipCells .rgRow > td, .RadGrid .rgClipCells .rgAltRow > td, .RadGrid .rgClipCells .rgEditRow > td, .RadGrid .rgClipCells .rgFooter > td" & vbCrLf &
                ".RadGrid .rgClipCells .rgHeader, .RadGrid .rgClipCells .rgFilterRow > td, .RadGrid .rgClipCells .rgRow > td, .RadGrid .rgClipCells .rgAltRow > td, .RadGrid .rgClipCells .rgEditRow > td, .RadGrid .rgClipCells .rgFooter > td" & vbCrLf &
                "{" & vbCrLf &
                "    white-space: nowrap;" & vbCrLf &
                "}" & vbCrLf &
                vbCrLf &
                "#ctl00_ContentPlaceHolderMain_GridItems_ContainerBody," & vbCrLf &
                "#ContentPlaceHolderMain_GridItems_ContainerBody {" & vbCrLf &
                "    height: auto !important;" & vbCrLf &
                "}" & vbCrLf &
                "</style>" & vbCrLf)
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldItems() As Global.SolneZa.SDK.Web.UI.HiddenField
            Dim field As New Global.SolneZa.SDK.Web.UI.HiddenField()
            ' The page's field is assigned before the ID is set, so the script renderer can read
            ' HiddenFieldItems.ClientID once the tree is built.
            Me.HiddenFieldItems = field
            field.ID = "HiddenFieldItems"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
            Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
            Me.TabToolBar1 = toolBar
            ' The user control is initialized against the page before its ID and options are set.
            toolBar.InitializeAsUserControl(Me.Page)
            toolBar.ID = "TabToolBar1"
            toolBar.UseCellCss = False
            Return toolBar
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As LiteralControl
            ' Closes the toolbar's div and opens the grid's wrapper, so the toolbar and the grid
            ' render in separate block containers.
            Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf & "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlGridItems() As interface_base_usercontrols_grid_grid_ascx
            Dim grid As New interface_base_usercontrols_grid_grid_ascx()
            ' Stored on the page so the grid is reachable as GridItems; the style block targets
            ' its container by this ID.
            Me.GridItems = grid
            grid.InitializeAsUserControl(Me.Page)
            grid.ID = "GridItems"
            grid.CanAddNew = False
            grid.EnableCache = False
            grid.EnableExport = False
            grid.EnableFiltering = False
            grid.EnableGridSettings = False
            grid.ShowFooter = True
            grid.ShowHeader = True
            grid.EnableRefresh = False
            grid.EnableSorting = False
            grid.EnableGrouping = False
            ' Row selection and drag-and-drop are the only interactive features left on; caching,
            ' export, filtering, sorting, grouping, refresh and add-new are all turned off.
            grid.EnableRowSelection = True
            grid.EnableDragAndDrop = True
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
            Me.PanelContainer = panel
            panel.TemplateControl = Me
            ' The skin is looked up by SkinID, so SkinID must be assigned before
            ' ApplyStyleSheetSkin is called.
            panel.SkinID = "Panel"
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "PanelContainer"
            panel.IsHeaderContainer = True
            Dim openingLiteral As LiteralControl = __BuildControl__control3()
            Dim hiddenField As Global.SolneZa.SDK.Web.UI.HiddenField
            Dim spacerLiteral As LiteralControl
            Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
            Dim gridOpeningLiteral As LiteralControl
            Dim grid As interface_base_usercontrols_grid_grid_ascx
            Dim closingLiteral As LiteralControl
            ' The call order below fixes the render order: "<div>", hidden field, spacer, toolbar,
            ' "</div><div style=display:block;>", grid, "</div>".
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(openingLiteral)
            hiddenField = __BuildControlHiddenFieldItems()
            parser.AddParsedSubObject(hiddenField)
            spacerLiteral = __BuildControl__control4()
            parser.AddParsedSubObject(spacerLiteral)
            toolBar = __BuildControlTabToolBar1()
            parser.AddParsedSubObject(toolBar)
            gridOpeningLiteral = __BuildControl__control5()
            parser.AddParsedSubObject(gridOpeningLiteral)
            grid = __BuildControlGridItems()
            parser.AddParsedSubObject(grid)
            closingLiteral = __BuildControl__control6()
            parser.AddParsedSubObject(closingLiteral)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
            Dim scriptBlock As New Global.Telerik.Web.UI.RadScriptBlock()
            Me.RadScriptBlock1 = scriptBlock
            scriptBlock.TemplateControl = Me
            scriptBlock.ID = "RadScriptBlock1"
            ' The script block has no static children; all of its output comes from
            ' __RenderRadScriptBlock1, so it can include runtime client ids.
            scriptBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadScriptBlock1))
            Return scriptBlock
        End Function

        Private Sub __RenderRadScriptBlock1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            writer.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    ")
            ' LoadItems is emitted only on a non-postback request. Its form submit makes the next
            ' request a postback, and without this check the load handler would submit again on
            ' every load.
            If Not Me.IsPostBack Then
                writer.Write(vbCrLf & "    function LoadItems()" & vbCrLf & "    {" & vbCrLf & "         $get('")
                writer.Write(Me.HiddenFieldItems.ClientID)
                writer.Write("').value = window.opener.$get('")
                ' The "items" query value is used as an element id in the opener.
                ' JavaScriptStringEncode escapes quotes and backslashes so the value stays inside
                ' the single-quoted literal; for example a'b is written as a\'b.
                writer.Write(HttpUtility.JavaScriptStringEncode(Me.Request.QueryString("items")))
                writer.Write("').value;" & vbCrLf & "         $get('")
                ' Submitting the page's own form posts the copied hidden field value back to the
                ' server.
                writer.Write(Me.Form.ClientID)
                writer.Write("').submit();" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    AttachEvent(window,'load',LoadItems);" & vbCrLf & "    ")
            End If
            ' SetItemsAndClose is emitted on every request, postbacks included, and reverses
            ' LoadItems: it copies the hidden field's value into the same opener element.
            writer.Write(vbCrLf & "    " & vbCrLf & "    function SetItemsAndClose()" & vbCrLf & "    {" & vbCrLf & "        window.opener.$get('")
            writer.Write(HttpUtility.JavaScriptStringEncode(Me.Request.QueryString("items")))
            writer.Write("').value = $get('")
            writer.Write(Me.HiddenFieldItems.ClientID)
            ' The value is copied back before CancelDialog is called, so the opener already holds
            ' the edited items by the time that call runs.
            writer.Write("').value;" & vbCrLf & "        CancelDialog();" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf)
            literal.TemplateControl = Me
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim styleLiteral As LiteralControl = __BuildControl__control2()
            Dim panel As Global.SolneZa.SDK.Web.UI.Panel
            Dim spacerLiteral As LiteralControl
            Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock
            Dim closingLiteral As LiteralControl
            ' The container passed in is the placeholder instance the master page creates for this
            ' template; children are appended in the order they render.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(styleLiteral)
            panel = __BuildControlPanelContainer()
            parser.AddParsedSubObject(panel)
            spacerLiteral = __BuildControl__control7()
            parser.AddParsedSubObject(spacerLiteral)
            scriptBlock = __BuildControlRadScriptBlock1()
            parser.AddParsedSubObject(scriptBlock)
            closingLiteral = __BuildControl__control8()
            parser.AddParsedSubObject(closingLiteral)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As interface_base_usercontrols_dynamicforms_formbuilder_common_itembuilder_aspx)
            page.Title = ""
            page.MasterPageFile = "~/App_Themes_Code/Default/Dialog.master"
            ' The cast to the base Page type is needed to reach IsDialog, which together with the
            ' Dialog master gives the page its dialog setup.
            DirectCast(page, Global.SolneZa.SDK.Web.UI.Page).IsDialog = True
            ' Always forces the page's view state to be encrypted, whether or not any control
            ' requests encryption.
            page.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            page.MaintainScrollPositionOnPostBack = True
            Me.InitializeCulture()
            ' Registers the content under the placeholder name "ContentPlaceHolderMain".
            ' __BuildControlContent1 runs only when the template is instantiated, not at this
            ' point.
            Me.AddContentTemplate("ContentPlaceHolderMain", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, and the control tree is then built on top of it.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Every instance registers the same shared list that the first constructor built.
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -681931032
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
