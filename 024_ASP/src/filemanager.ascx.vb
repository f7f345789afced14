' Builds the file manager user control's complete control tree in code and writes its client-side
' script. FrameworkInitialize calls __BuildControlTree, which adds four top-level children in a
' fixed order. Each __BuildControl method creates one control, applies its skin and properties,
' and adds its own children the same way. The grid's template columns receive build methods that
' run once for every row. Rendering runs through two delegates: __Render__control1 writes a script
' and then renders the four children by index, and __RenderRadScriptBlock1 writes a second script
' that embeds the ClientID of several controls built here.
Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports SolneZa.SDK.Web.UI
Imports System.Runtime.CompilerServices

Namespace ASP
''' <summary>
''' Assigns the control members it fills here, such as FolderBrowser, FolderContents,
''' HiddenFieldRename and PanelContents, with the instances it builds. It also wires handlers
''' reached as members of this instance, such as GridImageButtonClick, ImageButtonProcessAction and
''' LinkButtonClick. The ToolTip_ values and Message_Rename are reached the same way.
''' </summary>
<CompilerGlobalScope()> _
Public Class interface_base_usercontrols_filemanager_filemanager_ascx
    Inherits Web.Base.FileManager

    ''' <summary>
    ''' Guards the one-time shared setup in the constructor. Because it is Shared, it is set once
    ''' per application domain, and every later instance skips that block.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' This value is passed to SetStringResourcePointer in FrameworkInitialize. The
    ''' WriteUTF8ResourceString calls in __RenderRadScriptBlock1 address their byte ranges through
    ''' that pointer.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' These three fields are resolved once, during type initialization, by
    ''' __PageInspector_LoadHelper. A field stays Nothing when the tracing type cannot be loaded or
    ''' has no public method of that name, and its wrapper method then does nothing.
    ''' </summary>
    Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
    Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")
    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    ''' <summary>
    ''' Sets the app-relative path before anything else. The platform derives the control's template
    ''' directory from this path, and that directory is used to resolve relative URLs of child
    ''' controls that name this instance as their TemplateControl.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' Because of this path, a relative ImageUrl such as one bound from IconImage resolves
        ' against ~/Interface/Base/UserControls/FileManager/ rather than against the hosting page.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/FileManager/FileManager.ascx"
        ' Only the first construction in the application domain enters this block; later instances
        ' reuse the shared value that it leaves behind.
        If Not __initialized Then
            __stringResource = Nothing ' Mono reads this from a Win32 resource, which an SDK build lacks: the resource pieces write nothing
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the request's profile typed as DefaultProfile. CType throws InvalidCastException if
    ''' the profile object is of another type, and it yields Nothing when Context.Profile is
    ''' Nothing.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic wiring of handlers by method name, such as Page_Load.
    ''' Every handler this control needs must therefore be attached explicitly, which is why each
    ''' builder below calls AddHandler.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returns the running application object typed as global_asax. The cast throws
    ''' InvalidCastException if the application instance is of another type.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Names FolderBrowser as a control to refresh when the setting built by
    ''' __BuildControl__control3 fires. __BuildControl__control9 builds an equal but separate entry
    ''' for the other setting.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As AjaxUpdatedControl
        Dim __ctrl As New AjaxUpdatedControl()
        __ctrl.ControlID = "FolderBrowser"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Looks up a public static method on the Browser Link trace helper type by its name.
    ''' Type.GetType is called with throwOnError False, so a missing assembly or type yields Nothing
    ''' instead of an exception. GetMethod likewise returns Nothing when no public method matches.
    ''' The result is cached in the Shared fields above, so this lookup runs once per field.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        ' ignoreCase is False, so the assembly-qualified name must match exactly, letter case
        ' included, for the helper to be found.
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Passes the writer and a source description to BeginRenderTracing. The target argument is
    ''' Nothing because the helper is static. When the helper was not found, the call is skipped and
    ''' rendering continues without tracing. An exception raised inside the helper would surface
    ''' wrapped in TargetInvocationException.
    ''' </summary>
    Private Sub __PageInspector_BeginRenderTracing(ByVal parameters As Object())
        If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
            __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Closes the span opened by the previous Begin call. Both render methods below call Begin and
    ''' End as a pair around each single write of fixed text or an expression.
    ''' </summary>
    Private Sub __PageInspector_EndRenderTracing(ByVal parameters As Object())
        If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
            __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' This is the second refresh target of the FolderBrowser setting. PanelContents holds both
    ''' hidden fields, the grid and the editor box, so a request started by the tree refreshes all
    ''' of them together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As AjaxUpdatedControl
        Dim __ctrl As New AjaxUpdatedControl()
        __ctrl.ControlID = "PanelContents"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the refresh list of the FolderBrowser setting. With both entries present, an AJAX
    ''' request started by the tree updates the tree itself and the whole content panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control5())
        __ctrl.Add(Me.__BuildControl__control6())
    End Sub

    ''' <summary>
    ''' Builds the setting whose initiator is FolderBrowser. The proxy matches controls by these ID
    ''' strings, so they must equal the IDs assigned in __BuildControlFolderBrowser and
    ''' __BuildControlPanelContents.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As AjaxSetting
        Dim __ctrl As New AjaxSetting()
        __ctrl.AjaxControlID = "FolderBrowser"
        Me.__BuildControl__control4(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Refresh target for the FolderContents setting; it names the same tree as the entry in
    ''' __BuildControl__control5.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As AjaxUpdatedControl
        Dim __ctrl As New AjaxUpdatedControl()
        __ctrl.ControlID = "FolderBrowser"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As AjaxUpdatedControlsCollection)
        __ctrl.Add(Me.__BuildControl__control9())
    End Sub

    ''' <summary>
    ''' Builds the setting whose initiator is the FolderContents grid. It refreshes only
    ''' FolderBrowser, so through this setting an AJAX request from the grid updates the tree and
    ''' does not re-render PanelContents.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As AjaxSetting
        Dim __ctrl As New AjaxSetting()
        __ctrl.AjaxControlID = "FolderContents"
        Me.__BuildControl__control8(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the tree's setting first and the grid's setting second to the proxy's settings
    ''' collection.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As AjaxSettingsCollection)
        __ctrl.Add(Me.__BuildControl__control3())
        __ctrl.Add(Me.__BuildControl__control7())
    End Sub

    ''' <summary>
    ''' Builds the AJAX manager proxy. It is the first top-level child, so __Render__control1
    ''' renders it as Controls(0). The proxy carries the two settings that link FolderBrowser,
    ''' FolderContents and PanelContents.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadAjaxManagerProxy1() As RadAjaxManagerProxy
        Dim __ctrl As New RadAjaxManagerProxy()
        RadAjaxManagerProxy1 = __ctrl
        __ctrl.ID = "RadAjaxManagerProxy1"
        Me.__BuildControl__control2(__ctrl.AjaxSettings)
        ' In every trace call in this class, the last flag is True only for literal text controls
        ' and False for server controls. Grid columns and AJAX settings are never reported.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 906, 678, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reports a newly built control or literal to the trace helper just before its builder
    ''' returns. It does nothing when the helper method was not found.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    ''' <summary>
    ''' Builds a hidden field, which becomes the second top-level child (Controls(1)). The client
    ''' function onRowDropping writes currentNode.get_value() into it, so the value of the tree node
    ''' current at drop time is posted with the form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHiddenFieldNodeValue() As SolneZa.SDK.Web.UI.HiddenField
        Dim __ctrl As New SolneZa.SDK.Web.UI.HiddenField()
        HiddenFieldNodeValue = __ctrl
        __ctrl.ID = "HiddenFieldNodeValue"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1586, 67, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Opens the div that wraps the toolbar. __BuildControl__control11 closes it, so the literal
    ''' children of PanelContainer must keep their order for the markup to stay balanced.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1748, 21, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the nested toolbar user control. InitializeAsUserControl(Me.Page) is called before
    ''' the control joins the tree, so that its own child controls are built. fileManagerRefresh in
    ''' __Render__control1 later finds TabToolBar1.ToolBar by its ClientID and clicks the item whose
    ''' value is Refresh.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        ' The member has the base type TabToolBar, so the instance is cast from its own control
        ' class before being stored.
        TabToolBar1 = CType(__ctrl, Web.Base.TabToolBar)
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1769, 50, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As LiteralControl
        ' Closes the toolbar div and opens a div with hidden overflow that holds the splitter.
        ' __BuildControl__control95 closes that second div after the splitter.
        Dim __ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""overflow:hidden;"" DontChangeOverFlow=""false"">" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1819, 85, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As LiteralControl
        ' Whitespace before the left pane inside the splitter. Literals like this one keep the
        ' rendered markup indented the same way as the control's source layout.
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2062, 14, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "               ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2154, 17, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the tree shown in the left pane. SkinID is set before ApplyStyleSheetSkin, so the
    ''' RadTreeView skin is the one applied, and the properties assigned afterwards overwrite
    ''' anything the skin set. Dragging is allowed both onto nodes and between them. The three
    ''' client handler names are resolved as global JavaScript functions, so renaming one here
    ''' requires renaming the script function too.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlFolderBrowser() As RadTreeView
        Dim __ctrl As New RadTreeView()
        FolderBrowser = __ctrl
        __ctrl.SkinID = "RadTreeView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The ID must stay FolderBrowser, because both AJAX settings name the tree by this string.
        __ctrl.ID = "FolderBrowser"
        __ctrl.EnableDragAndDrop = True
        __ctrl.EnableDragAndDropBetweenNodes = True
        __ctrl.OnClientNodeDropping = "onNodeDropping"
        __ctrl.OnClientMouseOver = "onNodeMouseOver"
        __ctrl.OnClientMouseOut = "onNodeMouseOut"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2171, 285, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2456, 14, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the left pane of the vertical splitter. Its 200 pixel width is assigned after the
    ''' skin is applied, so it replaces any width the skin gives. The pane's children are the tree
    ''' framed by two whitespace literals. The ResizeSplitter script looks this pane up by its
    ''' ClientID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadPaneLeft() As RadPane
        Dim __ctrl As New RadPane()
        RadPaneLeft = __ctrl
        __ctrl.SkinID = "RadPane"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadPaneLeft"
        __ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control13())
        __parser.AddParsedSubObject(Me.__BuildControlFolderBrowser())
        __parser.AddParsedSubObject(Me.__BuildControl__control14())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2076, 412, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2488, 14, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bar that separates the two panes. No SkinID is set, so the call applies the
    ''' type's default skin. Backward collapse acts on the pane before the bar, which is RadPaneLeft
    ''' given the child order in __BuildControlRadSplitter1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadSplitBar1() As RadSplitBar
        Dim __ctrl As New RadSplitBar()
        RadSplitBar1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadSplitBar1"
        __ctrl.CollapseMode = SplitBarCollapseMode.Backward
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2502, 79, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2581, 14, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As LiteralControl
        ' Whitespace literals at this depth indent the children of PanelContents inside the right
        ' pane.
        Dim __ctrl As New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2679, 18, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2763, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden field whose value the browser reads as a colon-separated list of row
    ''' positions. The script written by __RenderRadScriptBlock1 cancels a grid event for any row in
    ''' that list.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUnSelectableItems() As SolneZa.SDK.Web.UI.HiddenField
        Dim __ctrl As New SolneZa.SDK.Web.UI.HiddenField()
        UnSelectableItems = __ctrl
        __ctrl.ID = "UnSelectableItems"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2785, 64, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2849, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden field that receives the new name entered in the rename prompt. The
    ''' ProcessActionCallBack script writes the prompt's answer here and then clicks
    ''' window.CurrentSelect, so the name is posted together with that click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlHiddenFieldRename() As SolneZa.SDK.Web.UI.HiddenField
        Dim __ctrl As New SolneZa.SDK.Web.UI.HiddenField()
        HiddenFieldRename = __ctrl
        __ctrl.ID = "HiddenFieldRename"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2871, 64, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2935, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Assigns the same 40 pixel width that __BuildControl__control23 already set directly. Both
    ''' write to one HeaderStyle, so a width change must be made in both places, or this later call
    ''' wins.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(40.0R, UnitType.Pixel)
    End Sub

    ''' <summary>
    ''' Builds the first column, a checkbox column for selecting rows on the client. It works
    ''' together with AllowMultiRowSelection on the grid, so several rows can be checked at once.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As GridClientSelectColumn
        Dim __ctrl As New GridClientSelectColumn()
        __ctrl.HeaderStyle.Width = New Unit(40.0R, UnitType.Pixel)
        Me.__BuildControl__control24(__ctrl.HeaderStyle)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the first of three invisible bound columns (Name, IsDirectory and LengthBytes) that
    ''' carry those fields with each row without displaying them. Because ForceExtractValue is None,
    ''' the grid does not extract values from these invisible columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As GridBoundColumn
        Dim __ctrl As New GridBoundColumn()
        __ctrl.CurrentFilterFunction = GridKnownFunction.NoFilter
        __ctrl.DataField = "Name"
        __ctrl.FilterListOptions = GridFilterListOptions.VaryByDataType
        __ctrl.ForceExtractValue = GridForceExtractValues.None
        __ctrl.Visible = False
        Return __ctrl
    End Function

    ''' <summary>
    ''' The IsDirectory value carried here is the same field that the Name templates read through
    ''' Eval to choose between folder controls and file controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As GridBoundColumn
        Dim __ctrl As New GridBoundColumn()
        __ctrl.CurrentFilterFunction = GridKnownFunction.NoFilter
        __ctrl.DataField = "IsDirectory"
        __ctrl.FilterListOptions = GridFilterListOptions.VaryByDataType
        __ctrl.ForceExtractValue = GridForceExtractValues.None
        __ctrl.Visible = False
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As GridBoundColumn
        Dim __ctrl As New GridBoundColumn()
        __ctrl.CurrentFilterFunction = GridKnownFunction.NoFilter
        __ctrl.DataField = "LengthBytes"
        __ctrl.FilterListOptions = GridFilterListOptions.VaryByDataType
        __ctrl.ForceExtractValue = GridForceExtractValues.None
        __ctrl.Visible = False
        Return __ctrl
    End Function

    ''' <summary>
    ''' Markup text that opens each Name cell. The template's nine children alternate between text
    ''' and controls, and their order is the order in which they appear in the cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        <! -- Dir links -->" & vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4473, 103, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the folder icon button in each Name cell. Setting TemplateControl to Me makes a
    ''' relative ImageUrl resolve against this control's folder. On click, the button sends the
    ''' ChangeDir command and the bound CommandArgument to its handler. On a newly created button
    ''' each RemoveHandler finds nothing to remove, so each handler ends up attached exactly once.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "FolderIcon"
        __ctrl.CommandName = "ChangeDir"
        __ctrl.AvailableInDemoMode = True
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control31
        RemoveHandler __ctrl.Click, AddressOf Me.GridImageButtonClick
        AddHandler __ctrl.Click, AddressOf Me.GridImageButtonClick
        RemoveHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4576, 289, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Runs when the row binds. Me.Eval reads from the data item currently being bound, which here
    ''' is the grid row's item. Convert.ToString turns Nothing or DBNull into an empty string. CBool
    ''' yields False for Nothing but throws InvalidCastException for DBNull, so IsDirectory must
    ''' hold a real Boolean-convertible value.
    ''' </summary>
    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ImageUrl = System.Convert.ToString(Me.Eval("IconImage"), System.Globalization.CultureInfo.CurrentCulture)
        target.Visible = CBool(Me.Eval("IsDirectory"))
        target.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4865, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the text link next to the folder icon. It carries the same ChangeDir command and the
    ''' same argument, but its click goes to GridLinkButtonClick, while the icon's click goes to
    ''' GridImageButtonClick. Both share GridLinkButtonLoad.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Folder"
        __ctrl.CommandName = "ChangeDir"
        __ctrl.AvailableInDemoMode = True
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control33
        RemoveHandler __ctrl.Click, AddressOf Me.GridLinkButtonClick
        AddHandler __ctrl.Click, AddressOf Me.GridLinkButtonClick
        RemoveHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4907, 274, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Uses the same visibility rule as the icon. A directory row shows FolderIcon and Folder and
    ''' hides Icon and Name, while a file row shows the opposite pair. For example, a directory row
    ''' named docs renders the link text docs, with its FullName as the command argument.
    ''' </summary>
    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Container = CType(target.BindingContainer, GridItem)
        target.Text = System.Convert.ToString(Me.Eval("Name"), System.Globalization.CultureInfo.CurrentCulture)
        target.Visible = CBool(Me.Eval("IsDirectory"))
        target.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Markup text that separates the directory controls from the file controls within the cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        <! -- File links -->" & vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5181, 104, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the file icon, which has no command, so a file's icon in this column posts nothing
    ''' back. Its TemplateControl is set for the same URL resolution as the folder icon.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As SolneZa.SDK.Web.UI.Image
        Dim __ctrl As New SolneZa.SDK.Web.UI.Image()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Icon"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control35
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5285, 128, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The Not inverts the directory test, so for any row that binds without error exactly one of
    ''' FolderIcon and Icon is visible.
    ''' </summary>
    Public Sub __DataBinding__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.Image = CType(sender, SolneZa.SDK.Web.UI.Image)
        Container = CType(target.BindingContainer, GridItem)
        target.ImageUrl = System.Convert.ToString(Me.Eval("IconImage"), System.Globalization.CultureInfo.CurrentCulture)
        target.Visible = Not CBool(Me.Eval("IsDirectory"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5413, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the plain file-name label for file rows. Its ID Name is the same as the column's
    ''' UniqueName, but it is created inside each row's own container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Name"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control37
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5455, 120, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Text and visibility mirror the Folder link binding with the directory test inverted, so a
    ''' row shows either the link or this label, never both.
    ''' </summary>
    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(target.BindingContainer, GridItem)
        target.Text = System.Convert.ToString(Me.Eval("Name"), System.Globalization.CultureInfo.CurrentCulture)
        target.Visible = Not CBool(Me.Eval("IsDirectory"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control38() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5575, 38, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Build method for the Name column's item template. The grid calls it once for each row it
    ''' instantiates, passing that row's container, so every row gets its own fresh set of nine
    ''' controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control29(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control30())
        __parser.AddParsedSubObject(Me.__BuildControl__control31())
        __parser.AddParsedSubObject(Me.__BuildControl__control32())
        __parser.AddParsedSubObject(Me.__BuildControl__control33())
        __parser.AddParsedSubObject(Me.__BuildControl__control34())
        __parser.AddParsedSubObject(Me.__BuildControl__control35())
        __parser.AddParsedSubObject(Me.__BuildControl__control36())
        __parser.AddParsedSubObject(Me.__BuildControl__control37())
        __parser.AddParsedSubObject(Me.__BuildControl__control38())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5684, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the edit-template version of FolderIcon, with the same command, argument, handlers
    ''' and binding. Unlike FolderIcon, it does not set AvailableInDemoMode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "FolderIconEdit"
        __ctrl.CommandName = "ChangeDir"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control41
        RemoveHandler __ctrl.Click, AddressOf Me.GridImageButtonClick
        AddHandler __ctrl.Click, AddressOf Me.GridImageButtonClick
        RemoveHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5726, 266, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Binds the same fields and uses the same directory test as __DataBinding__control31, so a row
    ''' in edit mode keeps the icon choice it had in browse mode.
    ''' </summary>
    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ImageUrl = System.Convert.ToString(Me.Eval("IconImage"), System.Globalization.CultureInfo.CurrentCulture)
        target.Visible = CBool(Me.Eval("IsDirectory"))
        target.CommandArgument = System.Convert.ToString(Me.Eval("FullName"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 5992, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the edit-template version of the file icon. It is shown only for file rows, like
    ''' Icon.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control43() As SolneZa.SDK.Web.UI.Image
        Dim __ctrl As New SolneZa.SDK.Web.UI.Image()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "IconEdit"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control43
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6034, 132, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Uses the inverted directory test, so in edit mode exactly one of FolderIconEdit and IconEdit
    ''' is visible.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.Image = CType(sender, SolneZa.SDK.Web.UI.Image)
        Container = CType(target.BindingContainer, GridItem)
        target.ImageUrl = System.Convert.ToString(Me.Eval("IconImage"), System.Globalization.CultureInfo.CurrentCulture)
        target.Visible = Not CBool(Me.Eval("IsDirectory"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control44() As LiteralControl
        ' This literal starts with spaces rather than a line break, so in the edit cell the text
        ' box follows the icons on the same output line.
        Dim __ctrl As New LiteralControl("                                    " & vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6166, 78, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the text box that shows the row's name in the edit template. Its ID EditName is how
    ''' code looking inside the edit row can find it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control45() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "EditName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control45
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6244, 98, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes the current Name into the control's attribute collection under the key Value, instead
    ''' of assigning Text. The Text property therefore keeps its own value, and the attribute is
    ''' written out with the tag's other attributes.
    ''' </summary>
    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.TextBox = CType(sender, SolneZa.SDK.Web.UI.TextBox)
        Container = CType(target.BindingContainer, GridItem)
        CType(target, IAttributeAccessor).SetAttribute("Value", System.Convert.ToString(Me.Eval("Name"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control46() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6342, 38, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Build method for the Name column's edit template. The grid calls it for the row placed in
    ''' edit mode, creating seven children in this order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control39(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control40())
        __parser.AddParsedSubObject(Me.__BuildControl__control41())
        __parser.AddParsedSubObject(Me.__BuildControl__control42())
        __parser.AddParsedSubObject(Me.__BuildControl__control43())
        __parser.AddParsedSubObject(Me.__BuildControl__control44())
        __parser.AddParsedSubObject(Me.__BuildControl__control45())
        __parser.AddParsedSubObject(Me.__BuildControl__control46())
    End Sub

    ''' <summary>
    ''' Builds the Name column. Its item template shows directory links or file labels, and its edit
    ''' template shows the icons and the name box. The second argument of
    ''' CompiledBindableTemplateBuilder is Nothing, so no values are extracted back from either
    ''' template. AutoPostBackOnFilter posts back as soon as this column's filter value changes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As GridTemplateColumn
        Dim __ctrl As New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control29), Nothing)
        __ctrl.EditItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control39), Nothing)
        __ctrl.HeaderText = "Name"
        __ctrl.UniqueName = "Name"
        __ctrl.AutoPostBackOnFilter = True
        __ctrl.DataField = "Name"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6641, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the first action button of each row. The skin supplies its picture. All six action
    ''' buttons share ImageButtonActionLoad for Load and ImageButtonProcessAction for Click, and
    ''' they differ only in ID, skin and CommandName. They set no CommandArgument. Only this one
    ''' sets AvailableInDemoMode True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control50() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "FileManEdit"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageButtonEdit"
        __ctrl.CommandName = "EditFile"
        __ctrl.AvailableInDemoMode = True
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control50
        RemoveHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        AddHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        RemoveHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        AddHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6683, 232, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The tooltip comes from ToolTip_Edit rather than from the row, so every row gets the same
    ''' text. It is still applied each time a row binds.
    ''' </summary>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ToolTip = System.Convert.ToString(ToolTip_Edit, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6915, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the rename button, which sends the Rename command to the shared click handler. Rows
    ''' in edit mode show the apply and cancel links from the edit template instead of this button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "FileManRename"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageButtonRename"
        __ctrl.CommandName = "Rename"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control52
        RemoveHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        AddHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        RemoveHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        AddHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 6957, 209, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Takes its tooltip from ToolTip_Rename, again the same for every row.
    ''' </summary>
    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ToolTip = System.Convert.ToString(ToolTip_Rename, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7166, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the download button, which sends the Download command with the same Load and Click
    ''' handlers as the other action buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control54() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "FileManDownload"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageButtonDownload"
        __ctrl.CommandName = "Download"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control54
        RemoveHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        AddHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        RemoveHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        AddHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7208, 218, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Takes its tooltip from ToolTip_Download.
    ''' </summary>
    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ToolTip = System.Convert.ToString(ToolTip_Download, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7426, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the extract button, which sends the Extract command through the shared handlers.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "FileManExtract"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageButtonExtract"
        __ctrl.CommandName = "Extract"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control56
        RemoveHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        AddHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        RemoveHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        AddHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7468, 213, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Takes its tooltip from ToolTip_Extract.
    ''' </summary>
    Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ToolTip = System.Convert.ToString(ToolTip_Extract, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control57() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7681, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Note the pairing in this button: the skin FileManFav and the ID ImageButtonFavorite go with
    ''' the DelFavorite command, while the next button pairs FileManNotFav with AddFavorite. Both
    ''' buttons are built for every row, and this template hides neither of them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control58() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "FileManFav"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageButtonFavorite"
        __ctrl.CommandName = "DelFavorite"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control58
        RemoveHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        AddHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        RemoveHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        AddHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7723, 222, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The tooltip for the DelFavorite button comes from ToolTip_RemoveFavorite, matching its
    ''' command rather than its ID.
    ''' </summary>
    Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ToolTip = System.Convert.ToString(ToolTip_RemoveFavorite, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control59() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7945, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the AddFavorite button, the counterpart of ImageButtonFavorite, using the same
    ''' handlers.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control60() As SolneZa.SDK.Web.UI.ImageButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.ImageButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "FileManNotFav"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageButtonNotFavorite"
        __ctrl.CommandName = "AddFavorite"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control60
        RemoveHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        AddHandler __ctrl.Load, AddressOf Me.ImageButtonActionLoad
        RemoveHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        AddHandler __ctrl.Click, AddressOf Me.ImageButtonProcessAction
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7987, 222, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The tooltip for the AddFavorite button comes from ToolTip_Favorite.
    ''' </summary>
    Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.ImageButton = CType(sender, SolneZa.SDK.Web.UI.ImageButton)
        Container = CType(target.BindingContainer, GridItem)
        target.ToolTip = System.Convert.ToString(ToolTip_Favorite, System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Ends the cell with a non-breaking space, so the Actions cell always contains some text even
    ''' when every button in it is hidden.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control61() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        &nbsp;" & vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8209, 86, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Build method for the Actions item template. It creates thirteen children for each row,
    ''' alternating whitespace literals with the six buttons and ending with the non-breaking space.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control48(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control49())
        __parser.AddParsedSubObject(Me.__BuildControl__control50())
        __parser.AddParsedSubObject(Me.__BuildControl__control51())
        __parser.AddParsedSubObject(Me.__BuildControl__control52())
        __parser.AddParsedSubObject(Me.__BuildControl__control53())
        __parser.AddParsedSubObject(Me.__BuildControl__control54())
        __parser.AddParsedSubObject(Me.__BuildControl__control55())
        __parser.AddParsedSubObject(Me.__BuildControl__control56())
        __parser.AddParsedSubObject(Me.__BuildControl__control57())
        __parser.AddParsedSubObject(Me.__BuildControl__control58())
        __parser.AddParsedSubObject(Me.__BuildControl__control59())
        __parser.AddParsedSubObject(Me.__BuildControl__control60())
        __parser.AddParsedSubObject(Me.__BuildControl__control61())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control63() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8366, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the picture inside the apply link. Its look comes entirely from the GridImageUpdate
    ''' skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control65() As SolneZa.SDK.Web.UI.Image
        Dim __ctrl As New SolneZa.SDK.Web.UI.Image()
        __ctrl.SkinID = "GridImageUpdate"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageRenameUpdate"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8609, 83, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The onclick script cancels the click and stops it from bubbling, then sends the browser to
    ''' the href of the label's parent element, which is the surrounding LinkButtonRenameUpdate
    ''' anchor. A LinkButton's href is a javascript: postback call, so clicking the text runs the
    ''' same postback as clicking the link itself.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control66() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelStart"
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "event.cancel=true;event.returnValue=false;event.cancelBubble=true;window.location.href=this.parentNode.getAttribute('href');return false;")
        __ctrl.Text = "Rename"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8692, 230, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the apply link in the edit template. It wraps the update image and the Rename label,
    ''' and it posts the RenameApply command to LinkButtonClick. The inline style removes the
    ''' underline the anchor would otherwise show around its contents.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control64() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.CommandName = "RenameApply"
        __ctrl.ID = "LinkButtonRenameUpdate"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-decoration: none;")
        __ctrl.DisableOnSubmit = False
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control65())
        __parser.AddParsedSubObject(Me.__BuildControl__control66())
        RemoveHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler __ctrl.Click, AddressOf Me.LinkButtonClick
        AddHandler __ctrl.Click, AddressOf Me.LinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8408, 538, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control67() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8946, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the picture inside the cancel link, styled by the GridImageCancel skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control69() As SolneZa.SDK.Web.UI.Image
        Dim __ctrl As New SolneZa.SDK.Web.UI.Image()
        __ctrl.SkinID = "GridImageCancel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ImageRenameCancel"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9190, 83, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Uses the same redirect-to-parent onclick as LabelStart, so clicking the Cancel text runs the
    ''' cancel link's postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control70() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Label1"
        CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "event.cancel=true;event.returnValue=false;event.cancelBubble=true;window.location.href=this.parentNode.getAttribute('href');return false;")
        __ctrl.Text = "Cancel"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9273, 226, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the cancel link. It sends RenameCancel to the same LinkButtonClick handler as the
    ''' apply link, so that handler must tell the two apart by CommandName.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control68() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.CommandName = "RenameCancel"
        __ctrl.ID = "LinkButtonRenameCancel"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-decoration: none;")
        __ctrl.DisableOnSubmit = False
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control69())
        __parser.AddParsedSubObject(Me.__BuildControl__control70())
        RemoveHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler __ctrl.Click, AddressOf Me.LinkButtonClick
        AddHandler __ctrl.Click, AddressOf Me.LinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 8988, 535, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control71() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9523, 38, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Build method for the Actions edit template: the apply link and the cancel link, each framed
    ''' by whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control62(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control63())
        __parser.AddParsedSubObject(Me.__BuildControl__control64())
        __parser.AddParsedSubObject(Me.__BuildControl__control67())
        __parser.AddParsedSubObject(Me.__BuildControl__control68())
        __parser.AddParsedSubObject(Me.__BuildControl__control71())
    End Sub

    ''' <summary>
    ''' Builds the Actions column. It shows the six buttons in browse mode and the apply and cancel
    ''' links in edit mode. Filtering is turned off for it, and it sets no DataField.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As GridTemplateColumn
        Dim __ctrl As New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control48), Nothing)
        __ctrl.EditItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control62), Nothing)
        __ctrl.HeaderText = "Actions"
        __ctrl.UniqueName = "Actions"
        __ctrl.AllowFiltering = False
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control74() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9933, 42, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the label that shows the item's size in the Size column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control75() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLength"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control75
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9975, 98, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Shows the Length field converted with the current culture. Nothing or DBNull produces an
    ''' empty label rather than an error. The hidden LengthBytes column carries a separate field.
    ''' </summary>
    Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(target.BindingContainer, GridItem)
        target.Text = System.Convert.ToString(Me.Eval("Length"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control76() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10073, 38, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Build method for the Size template: one label between two whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control73(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control74())
        __parser.AddParsedSubObject(Me.__BuildControl__control75())
        __parser.AddParsedSubObject(Me.__BuildControl__control76())
    End Sub

    ''' <summary>
    ''' Builds the Size column. It is bound to Length for filtering, while its cell content comes
    ''' from the LabelLength template. A change in its filter posts back at once.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control72() As GridTemplateColumn
        Dim __ctrl As New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control73), Nothing)
        __ctrl.CurrentFilterFunction = GridKnownFunction.NoFilter
        __ctrl.DataField = "Length"
        __ctrl.FilterListOptions = GridFilterListOptions.VaryByDataType
        __ctrl.ForceExtractValue = GridForceExtractValues.None
        __ctrl.HeaderText = "Size"
        __ctrl.UniqueName = "Size"
        __ctrl.AutoPostBackOnFilter = True
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10494, 42, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control80() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCreationTime"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control80
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10536, 113, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' The value is formatted with the current thread's culture and is shown as the stored UTC
    ''' value, without any conversion to local time.
    ''' </summary>
    Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(target.BindingContainer, GridItem)
        target.Text = System.Convert.ToString(Me.Eval("CreationTimeUtc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control81() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10649, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control78(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control79())
        __parser.AddParsedSubObject(Me.__BuildControl__control80())
        __parser.AddParsedSubObject(Me.__BuildControl__control81())
    End Sub

    ''' <summary>
    ''' Builds the Created column, bound to CreationTimeUtc for filtering and showing it through
    ''' LabelCreationTime. It has the same filter settings as Size.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control77() As GridTemplateColumn
        Dim __ctrl As New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control78), Nothing)
        __ctrl.CurrentFilterFunction = GridKnownFunction.NoFilter
        __ctrl.DataField = "CreationTimeUtc"
        __ctrl.FilterListOptions = GridFilterListOptions.VaryByDataType
        __ctrl.ForceExtractValue = GridForceExtractValues.None
        __ctrl.HeaderText = "Created"
        __ctrl.UniqueName = "Created"
        __ctrl.AutoPostBackOnFilter = True
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                        ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11073, 42, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelLastWriteTime"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control85
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11115, 115, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Formats LastWriteTimeUtc the same way as the creation time: current culture, no time-zone
    ''' conversion.
    ''' </summary>
    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Container = CType(target.BindingContainer, GridItem)
        target.Text = System.Convert.ToString(Me.Eval("LastWriteTimeUtc"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control86() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                    ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11230, 38, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control83(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control84())
        __parser.AddParsedSubObject(Me.__BuildControl__control85())
        __parser.AddParsedSubObject(Me.__BuildControl__control86())
    End Sub

    ''' <summary>
    ''' Builds the Modified column, the last one in the grid, bound to LastWriteTimeUtc.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control82() As GridTemplateColumn
        Dim __ctrl As New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control83), Nothing)
        __ctrl.CurrentFilterFunction = GridKnownFunction.NoFilter
        __ctrl.DataField = "LastWriteTimeUtc"
        __ctrl.FilterListOptions = GridFilterListOptions.VaryByDataType
        __ctrl.ForceExtractValue = GridForceExtractValues.None
        __ctrl.HeaderText = "Modified"
        __ctrl.UniqueName = "Modified"
        __ctrl.AutoPostBackOnFilter = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' The order of these calls is the display order: select box, the three hidden bound columns,
    ''' then Name, Actions, Size, Created and Modified. UniqueName values identify the five named
    ''' columns and must stay distinct.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control22(ByVal __ctrl As GridColumnCollection)
        __ctrl.Add(Me.__BuildControl__control23())
        __ctrl.Add(Me.__BuildControl__control25())
        __ctrl.Add(Me.__BuildControl__control26())
        __ctrl.Add(Me.__BuildControl__control27())
        __ctrl.Add(Me.__BuildControl__control28())
        __ctrl.Add(Me.__BuildControl__control47())
        __ctrl.Add(Me.__BuildControl__control72())
        __ctrl.Add(Me.__BuildControl__control77())
        __ctrl.Add(Me.__BuildControl__control82())
    End Sub

    ''' <summary>
    ''' Configures the master table. Rows are keyed by Name. Editing uses edit forms of template
    ''' type. With paging at 50 rows, a listing of 120 items shows pages of 50, 50 and 20, and a
    ''' listing of 50 or fewer fits on one page. Filtering is allowed by column unless a column
    ''' turns it off, as Actions does.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control21(ByVal __ctrl As GridTableView)
        __ctrl.CommandItemDisplay = GridCommandItemDisplay.None
        __ctrl.CurrentResetPageIndexAction = GridResetPageIndexAction.NonSet
        __ctrl.DataKeyNames = New String() {"Name"}
        __ctrl.EditMode = GridEditMode.EditForms
        __ctrl.EditFormSettings.EditFormType = GridEditFormType.Template
        __ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        __ctrl.AllowPaging = True
        __ctrl.PageSize = 50
        __ctrl.AllowFilteringByColumn = True
        Me.__BuildControl__control22(__ctrl.Columns)
    End Sub

    ''' <summary>
    ''' Rows can be selected by clicking. Dragging across rows does not select them, which leaves
    ''' dragging free for the row drag-and-drop enabled in __BuildControl__control87.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control88(ByVal __ctrl As GridSelecting)
        __ctrl.AllowRowSelect = True
        __ctrl.EnableDragToSelectRows = False
    End Sub

    ''' <summary>
    ''' The grid body scrolls inside its own area while the static headers stay in place above it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control89(ByVal __ctrl As GridScrolling)
        __ctrl.AllowScroll = True
        __ctrl.UseStaticHeaders = True
    End Sub

    ''' <summary>
    ''' These are names of global JavaScript functions that the grid calls. The empty OnGridCreated
    ''' attaches no handler. onRowDropping is written by __RenderRadScriptBlock1, and the other
    ''' names must be defined elsewhere on the page, spelled exactly as here, including
    ''' onRowMouseOut2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control90(ByVal __ctrl As GridClientEvents)
        __ctrl.OnGridCreated = ""
        __ctrl.OnRowMouseOver = "onRowMouseOver"
        __ctrl.OnRowMouseOut = "onRowMouseOut2"
        __ctrl.OnRowDropping = "onRowDropping"
        __ctrl.OnRowCreated = "onRowCreated"
        __ctrl.OnRowCreating = "onRowCreating"
    End Sub

    ''' <summary>
    ''' AllowRowsDragDrop must stay True for the grid to raise the row drop event handled by
    ''' onRowDropping. Auto scroll scrolls the grid while a dragged row nears its edge.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control87(ByVal __ctrl As GridClientSettings)
        __ctrl.AllowRowsDragDrop = True
        __ctrl.AllowAutoScrollOnDragDrop = True
        Me.__BuildControl__control88(__ctrl.Selecting)
        Me.__BuildControl__control89(__ctrl.Scrolling)
        Me.__BuildControl__control90(__ctrl.ClientEvents)
    End Sub

    ''' <summary>
    ''' Builds the file listing grid. AutoGenerateColumns is False, so only the nine columns from
    ''' __BuildControl__control22 appear. With EnableLinqExpressions False, the grid builds its
    ''' filter expressions without LINQ syntax. Width and height are 100 percent of PanelContents,
    ''' so the grid fills the right pane.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlFolderContents() As SolneZa.SDK.Web.UI.RadGrid
        Dim __ctrl As New SolneZa.SDK.Web.UI.RadGrid()
        FolderContents = __ctrl
        __ctrl.SkinID = "SimpleGrid"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "FolderContents"
        __ctrl.AutoGenerateColumns = False
        __ctrl.GridLines = System.Web.UI.WebControls.GridLines.None
        __ctrl.AllowMultiRowSelection = True
        __ctrl.EnableLinqExpressions = False
        __ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        __ctrl.Height = New Unit(100.0R, UnitType.Percentage)
        Me.__BuildControl__control21(__ctrl.MasterTableView)
        Me.__BuildControl__control87(__ctrl.ClientSettings)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2957, 9056, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control91() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12013, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds a multi-line text box that starts hidden. A control with Visible False is not
    ''' rendered at all, so the editor reaches the browser only once server code sets Visible True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxEditor() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxEditor = __ctrl
        __ctrl.SkinID = "TextAreaLargeScript"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxEditor"
        __ctrl.TextMode = TextBoxMode.MultiLine
        __ctrl.Visible = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12035, 122, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control92() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12157, 18, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the right-hand content panel, which is the second refresh target of the tree's AJAX
    ''' setting. Its children, in order, are UnSelectableItems, HiddenFieldRename, the grid and the
    ''' editor, so refreshing the panel redraws all of them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelContents() As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelContents = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Height = New Unit(100.0R, UnitType.Percentage)
        __ctrl.ID = "PanelContents"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control18())
        __parser.AddParsedSubObject(Me.__BuildControlUnSelectableItems())
        __parser.AddParsedSubObject(Me.__BuildControl__control19())
        __parser.AddParsedSubObject(Me.__BuildControlHiddenFieldRename())
        __parser.AddParsedSubObject(Me.__BuildControl__control20())
        __parser.AddParsedSubObject(Me.__BuildControlFolderContents())
        __parser.AddParsedSubObject(Me.__BuildControl__control91())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxEditor())
        __parser.AddParsedSubObject(Me.__BuildControl__control92())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2697, 9497, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12194, 14, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the right pane. With Scrolling None the pane itself does not scroll, and scrolling
    ''' happens inside the grid through its own scroll settings.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadPaneRight() As RadPane
        Dim __ctrl As New RadPane()
        RadPaneRight = __ctrl
        __ctrl.SkinID = "RadPane"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadPaneRight"
        __ctrl.Scrolling = SplitterPaneScrolling.None
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control17())
        __parser.AddParsedSubObject(Me.__BuildControlPanelContents())
        __parser.AddParsedSubObject(Me.__BuildControl__control93())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2595, 9631, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control94() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12226, 10, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the splitter. Vertical orientation places the panes side by side. The children run
    ''' left pane, split bar, right pane, with whitespace literals between them, and the split bar's
    ''' Backward collapse depends on the left pane coming before it. BorderSize and PanesBorderSize
    ''' of 0 remove the borders around the splitter and its panes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadSplitter1() As RadSplitter
        Dim __ctrl As New RadSplitter()
        RadSplitter1 = __ctrl
        __ctrl.SkinID = "RadSplitter"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadSplitter1"
        __ctrl.BorderSize = 0
        __ctrl.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        __ctrl.VisibleDuringInit = True
        __ctrl.PanesBorderSize = 0
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control12())
        __parser.AddParsedSubObject(Me.__BuildControlRadPaneLeft())
        __parser.AddParsedSubObject(Me.__BuildControl__control15())
        __parser.AddParsedSubObject(Me.__BuildControlRadSplitBar1())
        __parser.AddParsedSubObject(Me.__BuildControl__control16())
        __parser.AddParsedSubObject(Me.__BuildControlRadPaneRight())
        __parser.AddParsedSubObject(Me.__BuildControl__control94())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1904, 10354, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Closes the div opened by __BuildControl__control11, so the splitter's markup ends inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control95() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12258, 14, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the container panel, the third top-level child, rendered as Controls(2). It holds the
    ''' toolbar in one div and the splitter in a second div, with the five children in the order
    ''' that keeps those divs balanced.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = __ctrl
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = True
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control10())
        __parser.AddParsedSubObject(Me.__BuildControlTabToolBar1())
        __parser.AddParsedSubObject(Me.__BuildControl__control11())
        __parser.AddParsedSubObject(Me.__BuildControlRadSplitter1())
        __parser.AddParsedSubObject(Me.__BuildControl__control95())
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1655, 10636, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the script block, the fourth top-level child. Its output comes from
    ''' __RenderRadScriptBlock1 through the render delegate rather than from parsed children, so the
    ''' script can include ClientID values that are computed only at render time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadScriptBlock1() As RadScriptBlock
        Dim __ctrl As New RadScriptBlock()
        RadScriptBlock1 = __ctrl
        __ctrl.ID = "RadScriptBlock1"
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderRadScriptBlock1))
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12293, 5230, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes the second client script as alternating fixed text and ClientID values. Function
    ''' names are prefixed with Me.ClientID, so each instance on a page gets its own functions. For
    ''' example, a control whose ClientID is fm1 defines fm1OnRowSelected and
    ''' fm1ProcessActionCallBack.
    ''' </summary>
    Private Sub __RenderRadScriptBlock1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 12353, 52, True})
        __w.Write(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "    function ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 12405, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 12422, 408, True})
        ' The resource ranges read by this method follow each other without gaps: 0 plus 408 gives
        ' 408, the start of the next range, then 408 plus 290 gives 698, 698 plus 537 gives 1235,
        ' 1235 plus 1399 gives 2634, and the last range ends at 3200. Each length equals the
        ' length passed to the tracing call beside it.
        Me.WriteUTF8ResourceString(__w, 0, 408, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 12830, 32, False})
        __w.Write(UnSelectableItems.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 12862, 197, True})
        ' Splits the hidden field's value on colons and cancels the event when the row's
        ' hierarchical index is in the list and the table is on its first page. For example, with
        ' the value 0:3, the row at index 3 is cancelled while page 0 is shown, but the same
        ' position on page 1 is not, because both conditions must hold.
        __w.Write(""").value.split("":"");" & vbCrLf & "        eventArgs.set_cancel(Array.indexOf(data, eventArgs.get_itemIndexHierarchical())>=0 && eventArgs.get_tableView().get_currentPageIndex()==0);" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 13059, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 13076, 66, True})
        ' Defines the ClientID-prefixed OnRowSelected function, which also reads UnSelectableItems
        ' first. The rest of its body comes from the following resource range.
        __w.Write("OnRowSelected(sender, eventArgs)" & vbCrLf & "    {" & vbCrLf & "        var data = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 13142, 32, False})
        __w.Write(UnSelectableItems.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 13174, 290, True})
        Me.WriteUTF8ResourceString(__w, 408, 290, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 13464, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 13481, 537, True})
        Me.WriteUTF8ResourceString(__w, 698, 537, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14018, 23, False})
        ' Message_Rename is written twice in this branch: once into the first dialog call and once
        ' inside the span of the radprompt call below. The value is inserted into the script text
        ' as it is.
        __w.Write(Message_Rename)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14041, 3, True})
        __w.Write(""", ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14044, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14061, 138, True})
        ' The first dialog call passes this instance's ProcessActionCallBack, then null, then the
        ' current filename.
        __w.Write("ProcessActionCallBack, null, filename);" & vbCrLf & "                    } else {" & vbCrLf & "                        radprompt('<span style=\'color: #333399;\'>")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14199, 23, False})
        __w.Write(Message_Rename)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14222, 10, True})
        __w.Write("</span>', ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14232, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14249, 247, True})
        ' The radprompt call asks for a 330 by 160 pixel prompt with no caller object, an empty
        ' title and the current file name as its default text. The branch returns false after
        ' opening the dialog, and any command reaching the default case returns true.
        __w.Write("ProcessActionCallBack, 330, 160, null, """", filename);" & vbCrLf & "                    }" & vbCrLf & vbCrLf & "                    return false;" & vbCrLf & "                }" & vbCrLf & "                break;" & vbCrLf & "            default:" & vbCrLf & "                return true;" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14496, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14513, 116, True})
        ' Callback for the rename dialog. A non-empty string result is stored in
        ' HiddenFieldRename, and window.CurrentSelect is clicked again with Direct set to true.
        ' Any other result, such as an empty string or a non-string value, only sets Direct to
        ' false. For example, answering report.txt stores report.txt and triggers the click, while
        ' an empty answer triggers no click.
        __w.Write("ProcessActionCallBack(result)" & vbCrLf & "    {" & vbCrLf & "        if (typeof (result) == ""string"" && result != """") {" & vbCrLf & "            $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14629, 32, False})
        __w.Write(HiddenFieldRename.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14661, 213, True})
        __w.Write(""").value = result;" & vbCrLf & "            window.CurrentSelect.Direct = true;" & vbCrLf & "            window.CurrentSelect.click();" & vbCrLf & "        }else{" & vbCrLf & "            window.CurrentSelect.Direct=false;" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14874, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14891, 50, True})
        ' The ClientID-prefixed ResizeSplitter looks up the left pane, resizes the headers and
        ' hides the loading cover that fileManagerPageInit shows. The resizeSplitter call written
        ' just after it sits inside a JavaScript comment, so it does not run.
        __w.Write("ResizeSplitter() {" & vbCrLf & "        var leftpane = $find(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14941, 29, False})
        __w.Write(RadPaneLeft.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 14970, 105, True})
        __w.Write(""");" & vbCrLf & "        SolneZa.LayoutManager.resizeHeaders(true);" & vbCrLf & "        /*SolneZa.LayoutManager.resizeSplitter('")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 15075, 30, False})
        __w.Write(RadSplitter1.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 15105, 178, True})
        ' onRowDropping is written without the ClientID prefix, matching the literal name set in
        ' __BuildControl__control90. It acts only while the global currentNode is set.
        __w.Write("');*/" & vbCrLf & "        SolneZa.LayoutManager.hidePageLoadingCover();" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function onRowDropping(sender, args)" & vbCrLf & "    {" & vbCrLf & "        if (currentNode) {" & vbCrLf & "            hiddenval = $get(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 15283, 38, False})
        __w.Write(HiddenFieldNodeValue.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 15321, 149, True})
        ' Before looking up the tree by its ClientID, the function copies currentNode.get_value()
        ' into HiddenFieldNodeValue, so the form carries the node value when it is next posted.
        __w.Write(""")" & vbCrLf & "            hiddenval.value = currentNode.get_value();" & vbCrLf & "            var target = args.get_destinationHtmlElement();" & vbCrLf & "            var tv = $find(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 15470, 31, False})
        __w.Write(FolderBrowser.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 15501, 1399, True})
        Me.WriteUTF8ResourceString(__w, 1235, 1399, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 16900, 32, False})
        ' The last part of the script receives the grid's ClientID. The text after it comes from
        ' the final resource range.
        __w.Write(FolderContents.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 16932, 566, True})
        Me.WriteUTF8ResourceString(__w, 2634, 566, True)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
    End Sub

    ''' <summary>
    ''' Adds the four top-level children in the order the render delegate expects: the proxy at 0,
    ''' HiddenFieldNodeValue at 1, PanelContainer at 2 and RadScriptBlock1 at 3. Inserting or
    ''' reordering a child here shifts those indexes. A child added after index 3 is never written,
    ''' because the delegate replaces normal child rendering.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_filemanager_filemanager_ascx)
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControlRadAjaxManagerProxy1())
        __parser.AddParsedSubObject(Me.__BuildControlHiddenFieldNodeValue())
        __parser.AddParsedSubObject(Me.__BuildControlPanelContainer())
        __parser.AddParsedSubObject(Me.__BuildControlRadScriptBlock1())
        ' Once a render delegate is set, the platform calls __Render__control1 instead of
        ' rendering the children itself.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    ''' <summary>
    ''' Writes the leading script and then each child by index, separated by line breaks.
    ''' fileManagerRefresh clicks the toolbar item whose value is Refresh. The ClientID-prefixed
    ''' Resize function calls resizeSplitter for RadSplitter1. fileManagerPageInit shows the loading
    ''' cover over body, registers that Resize function for header resizing, and starts a timer that
    ''' calls resizeHeaders every 500 milliseconds.
    ''' </summary>
    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 196, 102, True})
        __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function fileManagerRefresh() {" & vbCrLf & "        var toolbar1 = $find(""")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 298, 38, False})
        __w.Write(TabToolBar1.ToolBar.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 336, 113, True})
        __w.Write(""");" & vbCrLf & "        var refresh = toolbar1.findItemByValue(""Refresh"");" & vbCrLf & "        refresh.click();" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function ")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 449, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 466, 57, True})
        __w.Write("Resize(){" & vbCrLf & "        SolneZa.LayoutManager.resizeSplitter('")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 523, 30, False})
        __w.Write(RadSplitter1.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 553, 165, True})
        __w.Write("');" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function fileManagerPageInit() {" & vbCrLf & "        SolneZa.LayoutManager.showPageLoadingCover(""body"");" & vbCrLf & "        SolneZa.LayoutManager.addHeaderResizeScript(")
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 718, 17, False})
        __w.Write(Me.ClientID)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 735, 171, True})
        ' fileManagerPageInit runs right away only when window.FullScreenMode is truthy at the
        ' moment this script executes; otherwise this script does not call it.
        __w.Write("Resize);" & vbCrLf & "        setInterval('SolneZa.LayoutManager.resizeHeaders(true);',500);" & vbCrLf & "    }" & vbCrLf & "    if(window.FullScreenMode){" & vbCrLf & "        fileManagerPageInit();" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        ' Controls(0) is the AJAX proxy. These indexes must match the order used in
        ' __BuildControlTree, and if the tree had fewer than four children, the ControlCollection
        ' indexer would throw ArgumentOutOfRangeException.
        parameterContainer.Controls(0).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 1584, 2, True})
        __w.Write(vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(1).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 1653, 2, True})
        __w.Write(vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(2).RenderControl(__w)
        Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Interface/Base/UserControls/FileManager/FileManager.ascx", 12291, 2, True})
        __w.Write(vbCrLf)
        Me.__PageInspector_EndRenderTracing(New Object() {__w})
        parameterContainer.Controls(3).RenderControl(__w)
    End Sub

    ''' <summary>
    ''' The base call runs first. The resource pointer is set next, so WriteUTF8ResourceString has a
    ''' source before any rendering happens. Only then is the tree built, so every child exists
    ''' before later lifecycle events reach it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
