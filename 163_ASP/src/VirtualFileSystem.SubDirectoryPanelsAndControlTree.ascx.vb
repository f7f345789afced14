' Builds the right-hand half of this user control's server control tree, down to the panels of
' sub-directory permission checkboxes. Each builder creates one control, stores it in its member,
' applies the page's stylesheet skin, sets fixed properties, then appends its children through
' IParserAccessor. Builders call one another depth first: FrameworkInitialize, __BuildControlTree,
' __BuildControlRadSplitter1, __BuildControlRadPaneRight, __BuildControlPanelRight,
' __BuildControlPanelAllPermissions, and on down to the checkbox panels, so a whole branch is
' finished before its parent is attached. Children render in the order they are added, so the
' sequence of calls is the sequence of HTML output.
Imports System.Web.UI

Namespace ASP
Partial Class interface_base_usercontrols_virtualfilesystem_ascx
    Inherits Web.Base.VirtualFileSystem

    ''' <summary>
    ''' Builds a panel that starts hidden and holds nine checkbox builders interleaved with ten
    ''' numbered separators. With Visible False, the panel and every checkbox render nothing until
    ''' other code sets it True, but they remain in the tree and keep their server-side values.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelAdvancedSubDirectoryPathPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        ' The member is set first so other code in the class can reach the panel by name. Each
        ' call creates a fresh panel and repoints the member, so this builder must run only once
        ' per tree.
        PanelAdvancedSubDirectoryPathPermissions = panel
        ' The stylesheet-theme skin is applied before the explicit property sets below, so values
        ' set here, such as Visible, override anything the skin supplies.
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelAdvancedSubDirectoryPathPermissions"
        panel.Visible = False
        ' Control implements AddParsedSubObject explicitly, so the panel must be addressed through
        ' IParserAccessor to append children.
        Dim parser As IParserAccessor = panel
        ' Children are appended in this listed order, which is also their render order; moving a
        ' line moves its markup and its checkbox on the page.
        parser.AddParsedSubObject(__BuildControl__control120())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionReadFiles())
        parser.AddParsedSubObject(__BuildControl__control121())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionWriteFiles())
        parser.AddParsedSubObject(__BuildControl__control122())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionRenameFiles())
        parser.AddParsedSubObject(__BuildControl__control123())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionDeleteFiles())
        parser.AddParsedSubObject(__BuildControl__control124())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionListDirectories())
        parser.AddParsedSubObject(__BuildControl__control125())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionCreateDirectories())
        parser.AddParsedSubObject(__BuildControl__control126())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionRenameDirectories())
        parser.AddParsedSubObject(__BuildControl__control127())
        parser.AddParsedSubObject(__BuildControlCheckBoxSubDirectoryPathPermissionDeleteDirectories())
        parser.AddParsedSubObject(__BuildControl__control128())
        parser.AddParsedSubObject(__BuildControlCheckBoxSkipSecOnDirListAdv())
        parser.AddParsedSubObject(__BuildControl__control129())
        ' Passes the finished panel, together with a fixed array, to __PageInspector_SetTraceData
        ' before returning it to the caller.
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 30523, 4202, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control130() As LiteralControl
        ' This whitespace-only literal (a line break plus indentation) ends the sub-directory
        ' permissions panel and affects only the formatting of the output HTML.
        Dim literal As New LiteralControl(vbCrLf & "                                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 34725, 38, True})
        Return literal
    End Function

    ''' <summary>
    ''' Groups the basic and advanced sub-directory permission panels. This panel sets no Visible
    ''' value itself, while its advanced child starts hidden.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelSubDirectoryPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelSubDirectoryPermissions = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelSubDirectoryPermissions"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(__BuildControl__control113())
        ' The basic panel is added before the advanced one, so it renders above it whenever both
        ' are shown.
        parser.AddParsedSubObject(__BuildControlPanelBasicSubDirectoryPathPermissions())
        parser.AddParsedSubObject(__BuildControl__control119())
        parser.AddParsedSubObject(__BuildControlPanelAdvancedSubDirectoryPathPermissions())
        parser.AddParsedSubObject(__BuildControl__control130())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 29124, 5658, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control131() As LiteralControl
        ' This literal emits HTML that closes a cell and a row, adds a spacer row spanning two
        ' columns, and closes the table. These closing tags must pair with tags opened earlier in
        ' the output, so editing one side alone unbalances the page.
        Dim literal As New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 34782, 319, True})
        Return literal
    End Function

    ''' <summary>
    ''' Builds a hidden section containing a path label, a text box, a browse link, a required-field
    ''' validator, a permissions label, a mode drop-down and the nested permissions panel. The
    ''' section and all of these children stay out of the HTML until other code sets it visible.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelPermissionsBySubDirectory() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelPermissionsBySubDirectory = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelPermissionsBySubDirectory"
        panel.Visible = False
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(__BuildControl__control105())
        parser.AddParsedSubObject(__BuildControlLabelSubDirectoryPath())
        parser.AddParsedSubObject(__BuildControl__control106())
        parser.AddParsedSubObject(__BuildControlTextBoxSubDirectoryPath())
        parser.AddParsedSubObject(__BuildControl__control107())
        parser.AddParsedSubObject(__BuildControlDialogLinkButtonBrowseSubDirectory())
        parser.AddParsedSubObject(__BuildControl__control109())
        parser.AddParsedSubObject(__BuildControlRequiredFieldValidatorSubDirectoryPath())
        parser.AddParsedSubObject(__BuildControl__control110())
        parser.AddParsedSubObject(__BuildControlLabelSubDirectoryPermissions())
        parser.AddParsedSubObject(__BuildControl__control111())
        parser.AddParsedSubObject(__BuildControlDropDownListSubDirectoryPathPermissionsMode())
        parser.AddParsedSubObject(__BuildControl__control112())
        ' The nested permissions panel is added after the mode drop-down so that it renders below
        ' it.
        parser.AddParsedSubObject(__BuildControlPanelSubDirectoryPermissions())
        parser.AddParsedSubObject(__BuildControl__control131())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 26153, 8967, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control132() As LiteralControl
        ' This is indentation whitespace only, placed after the sub-directory section.
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35120, 18, True})
        Return literal
    End Function

    ''' <summary>
    ''' Holds four permission sections in a fixed render order: default, by file, by file path and
    ''' by sub-directory. Any of the three built in this file that start hidden must be shown by
    ''' other code.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelAllPermissions() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelAllPermissions = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelAllPermissions"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(__BuildControl__control19())
        parser.AddParsedSubObject(__BuildControlPanelPermissionsByDefault())
        parser.AddParsedSubObject(__BuildControl__control62())
        parser.AddParsedSubObject(__BuildControlPanelPermissionsByFile())
        parser.AddParsedSubObject(__BuildControl__control82())
        parser.AddParsedSubObject(__BuildControlPanelPermissionsByFilePath())
        parser.AddParsedSubObject(__BuildControl__control104())
        parser.AddParsedSubObject(__BuildControlPanelPermissionsBySubDirectory())
        parser.AddParsedSubObject(__BuildControl__control132())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 4379, 30778, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control133() As LiteralControl
        ' This literal closes a div, which must pair with a div opened earlier in the output.
        Dim literal As New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35157, 30, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelRight() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelRight = panel
        ' SkinID has to be set before ApplyStyleSheetSkin, because the skin lookup uses it. If set
        ' afterwards, the "Panel" skin would not be applied.
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelRight"
        panel.IsHeaderContainer = True
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(__BuildControl__control17())
        ' The tab toolbar is added before the permissions container, so it renders above it.
        parser.AddParsedSubObject(__BuildControlTabToolBar1())
        parser.AddParsedSubObject(__BuildControl__control18())
        parser.AddParsedSubObject(__BuildControlPanelAllPermissions())
        parser.AddParsedSubObject(__BuildControl__control133())
        Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 4101, 31105, False})
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control134() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35206, 6, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadPaneRight() As Global.Telerik.Web.UI.RadPane
        Dim pane As New Global.Telerik.Web.UI.RadPane()
        RadPaneRight = pane
        ' As with the right panel, the "RadPane" skin ID is set before the skin is applied so the
        ' named skin is the one used.
        pane.SkinID = "RadPane"
        pane.ApplyStyleSheetSkin(Me.Page)
        pane.ID = "RadPaneRight"
        Dim parser As IParserAccessor = pane
        parser.AddParsedSubObject(__BuildControl__control16())
        parser.AddParsedSubObject(__BuildControlPanelRight())
        parser.AddParsedSubObject(__BuildControl__control134())
        Me.__PageInspector_SetTraceData(New Object() {pane, Nothing, 4024, 31206, False})
        Return pane
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control135() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35230, 2, True})
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadSplitter1() As Global.Telerik.Web.UI.RadSplitter
        ' Builds the root layout control, a Telerik RadSplitter containing a left pane, a split
        ' bar and the right pane built above.
        Dim splitter As New Global.Telerik.Web.UI.RadSplitter()
        RadSplitter1 = splitter
        splitter.SkinID = "RadSplitter"
        splitter.ApplyStyleSheetSkin(Me.Page)
        splitter.ID = "RadSplitter1"
        ' Both the outer border and the pane borders are zeroed, so the splitter adds no border
        ' width around or between the panes.
        splitter.BorderSize = 0
        ' With vertical orientation, the panes sit side by side and the split bar runs top to
        ' bottom between them.
        splitter.Orientation = System.Web.UI.WebControls.Orientation.Vertical
        ' This keeps the splitter hidden in the browser until its client-side initialization has
        ' finished.
        splitter.VisibleDuringInit = False
        splitter.PanesBorderSize = 0
        Dim parser As IParserAccessor = splitter
        parser.AddParsedSubObject(__BuildControl__control3())
        ' Adding left pane, split bar and right pane in this order sets their left-to-right
        ' positions; changing the order would change which side each pane appears on.
        parser.AddParsedSubObject(__BuildControlRadPaneLeft())
        parser.AddParsedSubObject(__BuildControl__control14())
        parser.AddParsedSubObject(__BuildControlRadSplitBar1())
        parser.AddParsedSubObject(__BuildControl__control15())
        parser.AddParsedSubObject(__BuildControlRadPaneRight())
        parser.AddParsedSubObject(__BuildControl__control135())
        Me.__PageInspector_SetTraceData(New Object() {splitter, Nothing, 2393, 32861, False})
        Return splitter
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control136() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf)
        Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 35254, 2, True})
        Return literal
    End Function

    ''' <summary>
    ''' Fills the given control with the top-level children: a script block, a separator, the
    ''' splitter holding the whole layout, and a trailing line break.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_base_usercontrols_virtualfilesystem_ascx)
        ' The script block is built and added first, so its output precedes the splitter markup.
        Dim scriptBlock As Global.Telerik.Web.UI.RadScriptBlock = __BuildControlRadScriptBlock1()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(scriptBlock)
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(__BuildControlRadSplitter1())
        parser.AddParsedSubObject(__BuildControl__control136())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first; then the full tree is built, so every member
        ' assigned by the builders holds its control before later lifecycle stages use it.
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
