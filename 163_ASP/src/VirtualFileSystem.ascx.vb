' Builds the control tree for a virtual file system settings user control and writes its client
' script. A RadScriptBlock renders a script through a render delegate. The script is filled with
' the ClientIDs of the splitter and three path text boxes, so each instance's functions target its
' own elements. A RadTreeView gets one selected, expanded root node with three hidden child nodes,
' and the tree is placed inside PanelLeft between two whitespace literals. The builder methods
' feed one another: each returns or fills a control that its caller adds to a parent, so the call
' chain gives the nesting.
Imports SolneZa.SDK.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class interface_base_usercontrols_virtualfilesystem_ascx
    Inherits Global.Web.Base.VirtualFileSystem

    ''' <summary>
    ''' Shared across all instances, so it becomes True on the first construction and stays True for
    ''' the life of the application domain.
    ''' </summary>
    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' App-relative path of the markup file for this control; ASP.NET resolves relative URLs
        ' inside the control against it.
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/VirtualFileSystem.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return Context.Profile
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off automatic binding of handlers such as Page_Load by method name, so
    ''' handlers must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            ' Context.ApplicationInstance is typed HttpApplication. Returning it as
            ' ASP.global_asax relies on an implicit narrowing conversion, which throws
            ' InvalidCastException at runtime if the application object is of another type.
            Return Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptBlock1() As Global.Telerik.Web.UI.RadScriptBlock
        Dim scriptBlock As New Global.Telerik.Web.UI.RadScriptBlock()
        ' Storing the new block in the RadScriptBlock1 field lets the rest of the class reach it
        ' after the tree is built.
        RadScriptBlock1 = scriptBlock
        scriptBlock.ID = "RadScriptBlock1"
        ' The delegate replaces normal child rendering, so the block outputs exactly what
        ' __RenderRadScriptBlock1 writes.
        scriptBlock.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderRadScriptBlock1))
        Return scriptBlock
    End Function

    Private Sub __RenderRadScriptBlock1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Every function name except virtualFileSystemPageInit is prefixed with this control's
        ' ClientID, so two instances on one page define separate functions.
        ' virtualFileSystemPageInit is shared by name, and in JavaScript the later definition
        ' replaces the earlier one.
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "    function ")
        __w.Write(Me.ClientID)
        __w.Write("Resize(){" & vbCrLf & "        SolneZa.LayoutManager.resizeSplitter('")
        __w.Write(RadSplitter1.ClientID)
        __w.Write("');" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function ")
        __w.Write(Me.ClientID)
        __w.Write("ResizeSplitter() {" & vbCrLf & "        SolneZa.LayoutManager.resizeSplitter('")
        __w.Write(RadSplitter1.ClientID)
        ' The init function shows the loading cover over the body and registers this instance's
        ' Resize function with the header resize hooks. It runs at script load only when
        ' window.FullScreenMode is truthy.
        __w.Write("');" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function virtualFileSystemPageInit() {" & vbCrLf & "        SolneZa.LayoutManager.showPageLoadingCover(""body"");" & vbCrLf & "        SolneZa.LayoutManager.addHeaderResizeScript(")
        __w.Write(Me.ClientID)
        __w.Write("Resize);" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    if(window.FullScreenMode){" & vbCrLf & "        virtualFileSystemPageInit();" & vbCrLf & "    }" & vbCrLf & "    " & vbCrLf & "    function ")
        __w.Write(Me.ClientID)
        ' _SetPhysicalRoot accepts two call shapes. With a dialog-like sender that has
        ' remove_close, it detaches itself and reads args.get_argument(). Otherwise the sender
        ' itself is the value. In both cases a falsy value leaves the physical path box unchanged.
        __w.Write("_SetPhysicalRoot(sender, args)" & vbCrLf & "    {" & vbCrLf & "        if (sender.remove_close) {" & vbCrLf & "            sender.remove_close(")
        __w.Write(Me.ClientID)
        __w.Write("_SetPhysicalRoot);" & vbCrLf & "            var value = args.get_argument();" & vbCrLf & "            if (value)" & vbCrLf & "                $get('")
        __w.Write(TextBoxPhysicalPath.ClientID)
        __w.Write("').value = value;" & vbCrLf & "        } else {" & vbCrLf & "            var value = sender;" & vbCrLf & "            if (value)" & vbCrLf & "                $get('")
        __w.Write(TextBoxPhysicalPath.ClientID)
        __w.Write("').value = value;" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function ")
        __w.Write(Me.ClientID)
        ' The handler detaches itself from the sender's close event first, so it runs once for
        ' each time it is registered.
        __w.Write("_SetSubDirectoryPath(sender, args)" & vbCrLf & "    {" & vbCrLf & "        sender.remove_close(")
        __w.Write(Me.ClientID)
        __w.Write("_SetSubDirectoryPath);" & vbCrLf & "        var value = args.get_argument();" & vbCrLf & "        tbx = $get('")
        __w.Write(TextBoxSubDirectoryPath.ClientID)
        ' The new value is appended to a semicolon-separated list after the current text is
        ' trimmed: "a;b" plus "c" gives "a;b;c", "a;" plus "c" gives "a;c", and an empty box gives
        ' just "c".
        __w.Write("');" & vbCrLf & "        var currentvalue = (new String(tbx.value)).trim();" & vbCrLf & "        if(currentvalue.length > 0 && !currentvalue.endsWith("";""))" & vbCrLf & "            value="";"" + value;" & vbCrLf & vbCrLf & "        tbx.value = currentvalue + value;" & vbCrLf & "    }" & vbCrLf & vbCrLf & "    function ")
        __w.Write(Me.ClientID)
        __w.Write("_SetFilePath(sender, args)" & vbCrLf & "    {" & vbCrLf & "        sender.remove_close(")
        __w.Write(Me.ClientID)
        __w.Write("_SetFilePath);" & vbCrLf & "        var value = args.get_argument();" & vbCrLf & "        tbx = $get('")
        __w.Write(TextBoxFilePath.ClientID)
        ' Same append rule as the subdirectory handler, applied to the file path box.
        __w.Write("');" & vbCrLf & "        var currentvalue = (new String(tbx.value)).trim();" & vbCrLf & "        if(currentvalue.length > 0 && !currentvalue.endsWith("";""))" & vbCrLf & "            value="";"" + value;" & vbCrLf & "            " & vbCrLf & "        tbx.value = currentvalue + value;" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        ' Literal whitespace controls keep the markup's line breaks and indentation between
        ' sibling controls in the rendered HTML.
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Global.Telerik.Web.UI.RadTreeNode
        Dim node As New Global.Telerik.Web.UI.RadTreeNode()
        ' No SkinID is set on the nodes, so each node takes the page theme's default skin.
        node.ApplyStyleSheetSkin(Me.Page)
        node.Text = "Add permissions by file name"
        node.Value = "__NEWBYNAME"
        ' Hidden when built; the node renders only if other code sets Visible to True.
        node.Visible = False
        Return node
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.Telerik.Web.UI.RadTreeNode
        Dim node As New Global.Telerik.Web.UI.RadTreeNode()
        node.ApplyStyleSheetSkin(Me.Page)
        node.Text = "Add permissions by file path"
        node.Value = "__NEWBYFILEPATH"
        node.Visible = False
        Return node
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.Telerik.Web.UI.RadTreeNode
        Dim node As New Global.Telerik.Web.UI.RadTreeNode()
        node.ApplyStyleSheetSkin(Me.Page)
        node.Text = "Add permisions by subdirectory"
        node.Value = "__NEWBYSUBDIR"
        node.Visible = False
        Return node
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Global.Telerik.Web.UI.RadTreeNodeCollection)
        ' Children are added in this order, which is the order they appear under the parent node.
        Dim byNameNode As Global.Telerik.Web.UI.RadTreeNode = __BuildControl__control9()
        __ctrl.Add(byNameNode)
        Dim byFilePathNode As Global.Telerik.Web.UI.RadTreeNode = __BuildControl__control10()
        __ctrl.Add(byFilePathNode)
        Dim bySubDirNode As Global.Telerik.Web.UI.RadTreeNode = __BuildControl__control11()
        __ctrl.Add(bySubDirNode)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.Telerik.Web.UI.RadTreeNode
        Dim node As New Global.Telerik.Web.UI.RadTreeNode()
        node.ApplyStyleSheetSkin(Me.Page)
        ' The root node is preselected and expanded, so its three children sit in an open branch,
        ' though each stays hidden until made visible.
        node.Selected = True
        node.Text = "New virtual directory"
        node.Value = "__NEWVIRTUALDIR"
        node.Expanded = True
        __BuildControl__control8(node.Nodes)
        Return node
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Global.Telerik.Web.UI.RadTreeNodeCollection)
        Dim newVirtualDirNode As Global.Telerik.Web.UI.RadTreeNode = __BuildControl__control7()
        __ctrl.Add(newVirtualDirNode)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadTreeViewVirtualDirectories() As Global.Telerik.Web.UI.RadTreeView
        Dim treeView As New Global.Telerik.Web.UI.RadTreeView()
        RadTreeViewVirtualDirectories = treeView
        ' SkinID is set before ApplyStyleSheetSkin so that the named theme skin is applied;
        ' reversing the two would apply the default skin instead.
        treeView.SkinID = "RadTreeView"
        treeView.ApplyStyleSheetSkin(Me.Page)
        treeView.ID = "RadTreeViewVirtualDirectories"
        ' The root node is added after skinning and ID assignment, which fills the tree's Nodes
        ' collection.
        __BuildControl__control6(treeView.Nodes)
        Return treeView
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanelLeft() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelLeft = panel
        ' Same order as the tree view: the skin name is set first, then applied.
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelLeft"
        Dim leadingLiteral As System.Web.UI.LiteralControl = __BuildControl__control5()
        Dim treeView As Global.Telerik.Web.UI.RadTreeView
        Dim trailingLiteral As System.Web.UI.LiteralControl
        ' Children are added through IParserAccessor.AddParsedSubObject in the same way as markup
        ' children, and they render in the order added: leading whitespace, tree view, trailing
        ' whitespace.
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(leadingLiteral)
        treeView = __BuildControlRadTreeViewVirtualDirectories()
        parser.AddParsedSubObject(treeView)
        trailingLiteral = __BuildControl__control12()
        parser.AddParsedSubObject(trailingLiteral)
        Return panel
    End Function

End Class

End Namespace
