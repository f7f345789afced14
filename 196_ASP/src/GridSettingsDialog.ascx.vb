' Builds the fixed control tree of a grid settings dialog user control and offers a factory that
' creates instances of it. When the control initializes, FrameworkInitialize calls
' __BuildControlTree, which adds a script block, a spacer literal and a container panel in that
' order. The panel builder then builds and appends a toolbar, a message label, a checkbox tree
' view and the HTML literals around them. Each builder stores its control in the matching
' inherited field before returning, and passes the control with a five-element array to a tracing
' hook that is looked up once by reflection and skipped when it is not found.
Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class interface_base_usercontrols_grid_gridsettingsdialog_ascx
    Inherits Global.Web.Base.GridSettingsDialog1

    ''' <summary>
    ''' Shared flag that the constructor sets on the first construction; in this class only the
    ''' constructor reads it.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resolved once per AppDomain when the type initializes; it stays Nothing when the helper type
    ''' cannot be loaded, and then every trace call does nothing.
    ''' </summary>
    Private Shared __PageInspector_SetTraceDataMethod As Global.System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' Relative URLs that the control resolves are based on this folder, so moving the .ascx
        ' file means changing this path as well.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Grid/GridSettingsDialog.ascx"
        ' The check and the set are not synchronized, and the flag is only ever set to True.
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the configured profile is not a DefaultProfile, and it
    ''' passes Nothing through unchanged.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False stops the framework from wiring handlers such as Page_Load by name, so
    ''' base-class handlers must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Same cast pattern as Profile: the application object must be a global_asax, or the cast
    ''' throws.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control2() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    if (!window.MVCEnabled) {" & vbCrLf & "        GetRadWindow().get_contentFrame().scrolling = ""no"";" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function CancelGridSettings() {" & vbCrLf & "        if (window.MVCEnabled) {" & vbCrLf & "            $(window.parent.document).find('.k-i-close').trigger(""click"")" & vbCrLf & "        } else {" & vbCrLf & "            GetRadWindow().close();" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
        ' Slot 0 holds the control, slot 1 Nothing, slots 2 and 3 two integers, and slot 4 a
        ' Boolean that is True for every literal builder and False for every server-control
        ' builder.
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 275
        traceData(3) = 366
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    ''' <summary>
    ''' Passing throwOnError False means a missing assembly gives Nothing instead of an exception,
    ''' and GetMethod also returns Nothing when there is no public method with that name.
    ''' </summary>
    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As Global.System.Reflection.MethodInfo
        Dim helperType As Global.System.Type = Global.System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Invoked as a shared method with a Nothing target, so the array elements become its five
    ''' arguments in order; an exception thrown inside the helper comes back wrapped in
    ''' TargetInvocationException.
    ''' </summary>
    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
        ' The field is assigned first so that inherited code can reach the block through
        ' RadScriptBlock1.
        Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock = New Global.Telerik.Web.UI.RadScriptBlock()
        RadScriptBlock1 = scriptBlock
        scriptBlock.ID = "RadScriptBlock1"
        Dim script As Global.System.Web.UI.LiteralControl = __BuildControl__control2()
        ' AddParsedSubObject is protected on Control, so it is reached through IParserAccessor;
        ' the script literal becomes the block's only child and renders inside it.
        Dim parser As Global.System.Web.UI.IParserAccessor = scriptBlock
        parser.AddParsedSubObject(script)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = scriptBlock
        traceData(1) = Nothing
        traceData(2) = 215
        traceData(3) = 451
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return scriptBlock
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As Global.System.Web.UI.LiteralControl
        ' Two line breaks rendered between the script block and the panel.
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 666
        traceData(3) = 4
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As Global.System.Web.UI.LiteralControl
        ' Opens the div that holds the toolbar and the message label; __BuildControl__control6
        ' closes it.
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 763
        traceData(3) = 13
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx = New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = toolBar
        ' Initializing against the hosting page comes before the property assignments, so the
        ' nested user control has its own tree built before UseCellCss and ID are set.
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.UseCellCss = False
        toolBar.ID = "TabToolBar1"
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = toolBar
        traceData(1) = Nothing
        traceData(2) = 776
        traceData(3) = 69
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return toolBar
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As Global.System.Web.UI.LiteralControl
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 845
        traceData(3) = 6
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelMessage() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        ' Stored in the inherited field so that base-class code can set the message text.
        LabelMessage = label
        label.SkinID = "Label"
        ' SkinID must be set before ApplyStyleSheetSkin, because the skin lookup uses it; with the
        ' order reversed, the default skin would apply instead.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelMessage"
        ' With view state off, the label text is not carried across postbacks, so any message must
        ' be set again on each request where it should show.
        label.EnableViewState = False
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = label
        traceData(1) = Nothing
        traceData(2) = 851
        traceData(3) = 109
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return label
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As Global.System.Web.UI.LiteralControl
        ' Closes the toolbar div and opens the div that holds the tree view.
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div>" & vbCrLf & "    ")
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 960
        traceData(3) = 21
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadTreeViewDatasourceColumns() As Global.Telerik.Web.UI.RadTreeView
        Dim treeView As Global.Telerik.Web.UI.RadTreeView = New Global.Telerik.Web.UI.RadTreeView()
        ' Exposed through the inherited field so that code outside this tree can fill and read the
        ' column nodes.
        RadTreeViewDatasourceColumns = treeView
        treeView.SkinID = "RadTreeView"
        treeView.ApplyStyleSheetSkin(Me.Page)
        treeView.ID = "RadTreeViewDatasourceColumns"
        ' Shows a checkbox on each node, so nodes can be checked individually.
        treeView.CheckBoxes = True
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = treeView
        traceData(1) = Nothing
        traceData(2) = 981
        traceData(3) = 131
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return treeView
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As Global.System.Web.UI.LiteralControl
        ' Closes the tree view div; the text inside this string is written out as it stands.
        Dim literal As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    <SolneZaWeb:HiddenField ID=""HiddenFieldReturnValue"" />" & vbCrLf & "</div>" & vbCrLf)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = literal
        traceData(1) = Nothing
        traceData(2) = 1112
        traceData(3) = 70
        traceData(4) = True
        Me.__PageInspector_SetTraceData(traceData)
        Return literal
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = New Global.SolneZa.SDK.Web.UI.Panel()
        ' Assigned to the inherited field before its children are built, so PanelContainer refers
        ' to this panel for the rest of the control's life.
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim openingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control4()
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBarSpacer As Global.System.Web.UI.LiteralControl
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim divSeparator As Global.System.Web.UI.LiteralControl
        Dim treeView As Global.Telerik.Web.UI.RadTreeView
        Dim closingLiteral As Global.System.Web.UI.LiteralControl
        ' Children are appended in render order: opening div, toolbar, spacer, label, separator,
        ' tree view, closing literal. Each child is built just before it is appended, so each
        ' child's trace call runs before the panel's own trace call.
        Dim parser As Global.System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(openingLiteral)
        toolBar = __BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        toolBarSpacer = __BuildControl__control5()
        parser.AddParsedSubObject(toolBarSpacer)
        label = __BuildControlLabelMessage()
        parser.AddParsedSubObject(label)
        divSeparator = __BuildControl__control6()
        parser.AddParsedSubObject(divSeparator)
        treeView = __BuildControlRadTreeViewDatasourceColumns()
        parser.AddParsedSubObject(treeView)
        closingLiteral = __BuildControl__control7()
        parser.AddParsedSubObject(closingLiteral)
        Dim traceData As Object() = New Object(4) {}
        traceData(0) = panel
        traceData(1) = Nothing
        traceData(2) = 670
        traceData(3) = 531
        traceData(4) = False
        Me.__PageInspector_SetTraceData(traceData)
        Return panel
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_grid_gridsettingsdialog_ascx)
        ' The script block is built and appended first, so its script renders ahead of the panel;
        ' changing the order of the AddParsedSubObject calls changes the output order.
        Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock = __BuildControlRadScriptBlock1()
        Dim spacer As Global.System.Web.UI.LiteralControl
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(scriptBlock)
        spacer = __BuildControl__control3()
        parser.AddParsedSubObject(spacer)
        panel = __BuildControlPanelContainer()
        parser.AddParsedSubObject(panel)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, and then the tree is built, so the child controls
        ' exist before Init and take part in the rest of the page lifecycle.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace

Namespace __ASP
''' <summary>
''' A private constructor stops instantiation; the shared Create method returns a new dialog control
''' typed as Object, and callers cast it to the control type.
''' </summary>
Friend Class FastObjectFactory_app_web_gridsettingsdialog_ascx_9f886cf2

    Private Sub New()
    End Sub

    Public Shared Function Create_ASP_interface_base_usercontrols_grid_gridsettingsdialog_ascx() As Object
        Return New ASP.interface_base_usercontrols_grid_gridsettingsdialog_ascx()
    End Function

End Class
End Namespace
