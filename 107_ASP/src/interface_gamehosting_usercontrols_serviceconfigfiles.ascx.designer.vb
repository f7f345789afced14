Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_serviceconfigfiles_ascx
    Inherits Global.Web.GameHosting.ServiceConfigFiles1

    Private Shared __initialized As Boolean

    Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceConfigFiles.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    Private Shared Function __PageInspector_LoadHelper(ByVal helperName As String) As System.Reflection.MethodInfo
        Dim helperType As System.Type = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
        If helperType IsNot Nothing Then
            Return helperType.GetMethod(helperName)
        Else
            Return Nothing
        End If
    End Function

    Private Sub __PageInspector_SetTraceData(ByVal parameters As Object())
        If __PageInspector_SetTraceDataMethod IsNot Nothing Then
            __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "    <div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 447, 21, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabConfigFiles() As RadTab
        Dim __ctrl As New RadTab()
        TabConfigFiles = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.Text = "Configuration Files"
        __ctrl.PageViewID = ""
        CType(__ctrl, IAttributeAccessor).SetAttribute("ID", "TabConfigFiles")
        __ctrl.Selected = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 629, 143, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As RadTabCollection)
        Dim tab As RadTab = Me.__BuildControlTabConfigFiles()
        __ctrl.Add(tab)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadTabStripConfigFilesLines() As RadTabStrip
        Dim __ctrl As New RadTabStrip()
        RadTabStripConfigFilesLines = __ctrl
        __ctrl.SkinID = "RadTabStrip"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadTabStripConfigFilesLines"
        __ctrl.MultiPageID = ""
        __ctrl.SelectedIndex = 0
        Me.__BuildControl__control3(__ctrl.Tabs)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 468, 357, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 825, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim __ctrl As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = CType(__ctrl, Global.Web.Base.TabToolBar)
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "TabToolBar1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 835, 50, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div style=""display:block;"">" & vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 885, 52, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1063, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1196, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                               <! -- File links -->" & vbCrLf & "                               ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1671, 86, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As SolneZa.SDK.Web.UI.Image
        Dim __ctrl As New SolneZa.SDK.Web.UI.Image()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "FileManFav"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Favorite"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control13
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1757, 111, False})
        Return __ctrl
    End Function

    Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As SolneZa.SDK.Web.UI.Image = CType(sender, SolneZa.SDK.Web.UI.Image)
        Dim Container As GridItem = CType(target.BindingContainer, GridItem)
        target.Visible = CInt(Me.Eval("FileId")) < 0
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1868, 34, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As SolneZa.SDK.Web.UI.Image
        Dim __ctrl As New SolneZa.SDK.Web.UI.Image()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Icon"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1902, 127, False})
        Return __ctrl
    End Function

    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As SolneZa.SDK.Web.UI.Image = CType(sender, SolneZa.SDK.Web.UI.Image)
        Dim Container As GridItem = CType(target.BindingContainer, GridItem)
        target.ImageUrl = Convert.ToString(Me.Eval("IconImage"), CultureInfo.CurrentCulture)
        target.Visible = CInt(Me.Eval("FileId")) >= 0
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2029, 34, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New SolneZa.SDK.Web.UI.Label()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "Name"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2063, 94, False})
        Return __ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As SolneZa.SDK.Web.UI.Label = CType(sender, SolneZa.SDK.Web.UI.Label)
        Dim Container As GridItem = CType(target.BindingContainer, GridItem)
        target.Text = Convert.ToString(Me.Eval("DisplayName"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                            ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2157, 30, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim literal1 As LiteralControl = Me.__BuildControl__control12()
        Dim favoriteImage As SolneZa.SDK.Web.UI.Image
        Dim literal2 As LiteralControl
        Dim iconImage As SolneZa.SDK.Web.UI.Image
        Dim literal3 As LiteralControl
        Dim nameLabel As SolneZa.SDK.Web.UI.Label
        Dim literal4 As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal1)
        favoriteImage = Me.__BuildControl__control13()
        parser.AddParsedSubObject(favoriteImage)
        literal2 = Me.__BuildControl__control14()
        parser.AddParsedSubObject(literal2)
        iconImage = Me.__BuildControl__control15()
        parser.AddParsedSubObject(iconImage)
        literal3 = Me.__BuildControl__control16()
        parser.AddParsedSubObject(literal3)
        nameLabel = Me.__BuildControl__control17()
        parser.AddParsedSubObject(nameLabel)
        literal4 = Me.__BuildControl__control18()
        parser.AddParsedSubObject(literal4)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As GridTemplateColumn
        Dim __ctrl As New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
        __ctrl.HeaderText = "Name"
        __ctrl.UniqueName = "Name"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As GridBoundColumn
        Dim __ctrl As New GridBoundColumn()
        __ctrl.HeaderText = "Description"
        __ctrl.UniqueName = "Description"
        __ctrl.DataField = "Description"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2548, 34, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonTextEditor"
        __ctrl.CommandName = "TextEditor"
        __ctrl.AvailableInDemoMode = True
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24
        RemoveHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler __ctrl.Click, AddressOf Me.GridLinkButtonClick
        AddHandler __ctrl.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2707, 340, False})
        Return __ctrl
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Dim Container As GridItem = CType(target.BindingContainer, GridItem)
        target.CommandArgument = Convert.ToString(Me.Eval("FileId"), CultureInfo.CurrentCulture)
        target.Text = Convert.ToString(Button_TextEditor, CultureInfo.CurrentCulture)
        target.Visible = CBool(Me.Eval("ShowTextEditor"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LiteralControl
        Dim __ctrl As New LiteralControl("&nbsp;")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3047, 6, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "float:left;padding-right:5px;")
        __ctrl.ID = "DivTextPadding"
        Dim textEditorButton As SolneZa.SDK.Web.UI.LinkButton = Me.__BuildControl__control24()
        Dim spacer As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(textEditorButton)
        spacer = Me.__BuildControl__control25()
        parser.AddParsedSubObject(spacer)
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 2582, 477, False})
        Return __ctrl
    End Function

    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlGenericControl = CType(sender, HtmlGenericControl)
        Dim Container As GridItem = CType(target.BindingContainer, GridItem)
        target.Visible = CBool(Me.Eval("ShowTextEditor"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "                                <span style=""float:left;"">")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3059, 60, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As SolneZa.SDK.Web.UI.LinkButton
        Dim __ctrl As New SolneZa.SDK.Web.UI.LinkButton()
        __ctrl.TemplateControl = Me
        __ctrl.SkinID = "LinkButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LinkButtonConfigEditor"
        __ctrl.CommandName = "ConfigEditor"
        __ctrl.AvailableInDemoMode = True
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control27
        RemoveHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        AddHandler __ctrl.Load, AddressOf Me.GridLinkButtonLoad
        RemoveHandler __ctrl.Click, AddressOf Me.GridLinkButtonClick
        AddHandler __ctrl.Click, AddressOf Me.GridLinkButtonClick
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3119, 348, False})
        Return __ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As SolneZa.SDK.Web.UI.LinkButton = CType(sender, SolneZa.SDK.Web.UI.LinkButton)
        Dim Container As GridItem = CType(target.BindingContainer, GridItem)
        target.CommandArgument = Convert.ToString(Me.Eval("FileId"), CultureInfo.CurrentCulture)
        target.Text = Convert.ToString(Button_ConfigEditor, CultureInfo.CurrentCulture)
        target.Visible = CBool(Me.Eval("ShowConfigEditor"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LiteralControl
        Dim __ctrl As New LiteralControl("</span>" & vbCrLf & "                            ")
        __ctrl.TemplateControl = Me
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 3467, 37, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As Control)
        Dim literal1 As LiteralControl = Me.__BuildControl__control22()
        Dim textPaddingDiv As HtmlGenericControl
        Dim literal2 As LiteralControl
        Dim configEditorButton As SolneZa.SDK.Web.UI.LinkButton
        Dim literal3 As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal1)
        textPaddingDiv = Me.__BuildControl__control23()
        parser.AddParsedSubObject(textPaddingDiv)
        literal2 = Me.__BuildControl__control26()
        parser.AddParsedSubObject(literal2)
        configEditorButton = Me.__BuildControl__control27()
        parser.AddParsedSubObject(configEditorButton)
        literal3 = Me.__BuildControl__control28()
        parser.AddParsedSubObject(literal3)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As GridTemplateColumn
        Dim __ctrl As New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control21), Nothing)
        __ctrl.HeaderText = "Actions"
        __ctrl.UniqueName = "Actions"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As GridBoundColumn
        Dim __ctrl As New GridBoundColumn()
        __ctrl.HeaderText = ""
        __ctrl.UniqueName = "GroupName"
        __ctrl.DataField = "GroupName"
        __ctrl.Visible = False
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As GridColumnCollection)
        Dim nameColumn As GridTemplateColumn = Me.__BuildControl__control10()
        __ctrl.Add(nameColumn)
        Dim descriptionColumn As GridBoundColumn = Me.__BuildControl__control19()
        __ctrl.Add(descriptionColumn)
        Dim actionsColumn As GridTemplateColumn = Me.__BuildControl__control20()
        __ctrl.Add(actionsColumn)
        Dim groupNameColumn As GridBoundColumn = Me.__BuildControl__control29()
        __ctrl.Add(groupNameColumn)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As GridTableView)
        __ctrl.CommandItemDisplay = GridCommandItemDisplay.None
        __ctrl.CurrentResetPageIndexAction = GridResetPageIndexAction.SetPageIndexToFirst
        __ctrl.DataKeyNames = New String() {"Name"}
        Me.__BuildControl__control9(__ctrl.Columns)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As GridScrolling)
        __ctrl.AllowScroll = True
        __ctrl.UseStaticHeaders = True
        __ctrl.SaveScrollPosition = True
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As GridClientEvents)
        __ctrl.OnGridCreated = "GridCreated"
        __ctrl.OnRowMouseOver = "onRowMouseOverNoPointer"
        __ctrl.OnRowMouseOut = "onRowMouseOut"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As GridClientSettings)
        Me.__BuildControl__control31(__ctrl.Scrolling)
        Me.__BuildControl__control32(__ctrl.ClientEvents)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlGridConfigFiles() As SolneZa.SDK.Web.UI.RadGrid
        Dim __ctrl As New SolneZa.SDK.Web.UI.RadGrid()
        GridConfigFiles = __ctrl
        __ctrl.SkinID = "SimpleGrid"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "GridConfigFiles"
        __ctrl.AutoGenerateColumns = False
        __ctrl.GridLines = System.Web.UI.WebControls.GridLines.None
        __ctrl.EnableLinqExpressions = False
        __ctrl.Height = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        Me.__BuildControl__control8(__ctrl.MasterTableView)
        Me.__BuildControl__control30(__ctrl.ClientSettings)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1210, 2961, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4171, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewConfigFiles() As RadPageView
        Dim __ctrl As New RadPageView()
        PageViewConfigFiles = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewConfigFiles"
        __ctrl.Selected = True
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "overflow:hidden;")
        Dim literal1 As LiteralControl = Me.__BuildControl__control7()
        Dim grid As SolneZa.SDK.Web.UI.RadGrid
        Dim literal2 As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal1)
        grid = Me.__BuildControlGridConfigFiles()
        parser.AddParsedSubObject(grid)
        literal2 = Me.__BuildControl__control33()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 1073, 3130, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4203, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4294, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxEditor() As SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New SolneZa.SDK.Web.UI.TextBox()
        TextBoxEditor = __ctrl
        __ctrl.SkinID = "TextAreaLargeScript"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxEditor"
        __ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4308, 125, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4433, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewTextEditor() As RadPageView
        Dim __ctrl As New RadPageView()
        PageViewTextEditor = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewTextEditor"
        Dim literal1 As LiteralControl = Me.__BuildControl__control35()
        Dim editor As SolneZa.SDK.Web.UI.TextBox
        Dim literal2 As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal1)
        editor = Me.__BuildControlTextBoxEditor()
        parser.AddParsedSubObject(editor)
        literal2 = Me.__BuildControl__control36()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4213, 252, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4465, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4558, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFormViewer1() As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim __ctrl As New interface_base_usercontrols_dynamicforms_formviewer_ascx()
        FormViewer1 = CType(__ctrl, Global.Web.Base.FormViewer)
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "FormViewer1"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4572, 50, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4622, 10, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPageViewConfigEditor() As RadPageView
        Dim __ctrl As New RadPageView()
        PageViewConfigEditor = __ctrl
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewConfigEditor"
        Dim literal1 As LiteralControl = Me.__BuildControl__control38()
        Dim viewer As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim literal2 As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal1)
        viewer = Me.__BuildControlFormViewer1()
        parser.AddParsedSubObject(viewer)
        literal2 = Me.__BuildControl__control39()
        parser.AddParsedSubObject(literal2)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4475, 179, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4654, 6, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadMultiPageConfigFiles() As RadMultiPage
        Dim __ctrl As New RadMultiPage()
        RadMultiPageConfigFiles = __ctrl
        __ctrl.SkinID = "RadMultiPage"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "RadMultiPageConfigFiles"
        __ctrl.SelectedIndex = 0
        __ctrl.ScrollBars = MultiPageScrollBars.Hidden
        Dim literal1 As LiteralControl = Me.__BuildControl__control6()
        Dim configFilesView As RadPageView
        Dim literal2 As LiteralControl
        Dim textEditorView As RadPageView
        Dim literal3 As LiteralControl
        Dim configEditorView As RadPageView
        Dim literal4 As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal1)
        configFilesView = Me.__BuildControlPageViewConfigFiles()
        parser.AddParsedSubObject(configFilesView)
        literal2 = Me.__BuildControl__control34()
        parser.AddParsedSubObject(literal2)
        textEditorView = Me.__BuildControlPageViewTextEditor()
        parser.AddParsedSubObject(textEditorView)
        literal3 = Me.__BuildControl__control37()
        parser.AddParsedSubObject(literal3)
        configEditorView = Me.__BuildControlPageViewConfigEditor()
        parser.AddParsedSubObject(configEditorView)
        literal4 = Me.__BuildControl__control40()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 937, 3746, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4683, 14, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
        Dim __ctrl As New SolneZa.SDK.Web.UI.Panel()
        PanelContainer = __ctrl
        __ctrl.SkinID = "Panel"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PanelContainer"
        __ctrl.IsHeaderContainer = True
        Dim literal1 As LiteralControl = Me.__BuildControl__control2()
        Dim tabStrip As RadTabStrip
        Dim literal2 As LiteralControl
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim literal3 As LiteralControl
        Dim multiPage As RadMultiPage
        Dim literal4 As LiteralControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal1)
        tabStrip = Me.__BuildControlRadTabStripConfigFilesLines()
        parser.AddParsedSubObject(tabStrip)
        literal2 = Me.__BuildControl__control4()
        parser.AddParsedSubObject(literal2)
        toolBar = Me.__BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        literal3 = Me.__BuildControl__control5()
        parser.AddParsedSubObject(literal3)
        multiPage = Me.__BuildControlRadMultiPageConfigFiles()
        parser.AddParsedSubObject(multiPage)
        literal4 = Me.__BuildControl__control41()
        parser.AddParsedSubObject(literal4)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 354, 4362, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4716, 2, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As LiteralControl
        Dim __ctrl As New LiteralControl(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function GridCreated(sender, args) {" & vbCrLf & "        SolneZa.LayoutManager.addHeaderResizeScript(""resizeGridToMaxHeight('"" + sender.get_id() + ""')"");" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4778, 201, True})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptBlock1() As RadScriptBlock
        Dim __ctrl As New RadScriptBlock()
        RadScriptBlock1 = __ctrl
        __ctrl.ID = "RadScriptBlock1"
        Dim script As LiteralControl = Me.__BuildControl__control43()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(script)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 4718, 286, False})
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_serviceconfigfiles_ascx)
        Dim panel As SolneZa.SDK.Web.UI.Panel = Me.__BuildControlPanelContainer()
        Dim literal1 As LiteralControl
        Dim scriptBlock As RadScriptBlock
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(panel)
        literal1 = Me.__BuildControl__control42()
        parser.AddParsedSubObject(literal1)
        scriptBlock = Me.__BuildControlRadScriptBlock1()
        parser.AddParsedSubObject(scriptBlock)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
