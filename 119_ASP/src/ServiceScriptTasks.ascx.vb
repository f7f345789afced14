' Builds, during framework initialization, the tree of child controls for a service's
' scheduled-task view. The tree holds a grid of recurring tasks and a popup panel for starting a
' new task. Each builder method creates one control, stores it in the matching member field, skins
' and configures it, and returns it. The panel builder then interleaves those controls with
' literal HTML fragments to form a table. BuildControlTree adds the grid first and the panel
' second, and RenderContent renders the children by those indexes. RenderContent also emits a
' script function that fades the panel, located by its client ID.
Imports SolneZa.SDK.Scheduler
Imports SolneZa.SDK.Misc
Imports SolneZa.TaskScheduler.SDK.Objects
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK

Namespace ASP
Partial Class interface_gamehosting_usercontrols_servicescripttasks_ascx
    Inherits Global.ServiceScriptTasks1

    Private Shared initialized As Boolean

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceScriptTasks.ascx"
        ' Only the first instance in the application domain flips the shared flag; later
        ' constructions skip this block.
        If Not initialized Then
            initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Returning False stops ASP.NET from binding handlers such as Page_Load by name, so handlers
    ''' on this control must be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The field is assigned before configuration, so the member points at the same instance that
    ''' ends up in the tree. The data source is named only by assembly and class strings. The row
    ''' URL's two placeholders map to the rtaskid and serviceid query values that
    ''' ServiceTaskRedirect.aspx reads.
    ''' </summary>
    Private Function BuildControlGridServiceScheduledTasks() As interface_base_usercontrols_grid_grid_ascx
        Dim gridControl As New interface_base_usercontrols_grid_grid_ascx()
        GridServiceScheduledTasks = gridControl
        ' Initializing against the hosting page comes first so the grid is attached to a page
        ' before its properties are set.
        gridControl.InitializeAsUserControl(Me.Page)
        gridControl.ID = "GridServiceScheduledTasks"
        gridControl.CanAddNew = True
        gridControl.DataSourceAssembly = "SolneZa.TaskScheduler.SDK"
        gridControl.DataSourceClass = "SolneZa.TaskScheduler.SDK.Objects.RecurringTask"
        gridControl.OnRowClickUrl = "~/Interface/GameHosting/ServiceTaskRedirect.aspx?rtaskid={0}&serviceid={1}"
        gridControl.EnableGrouping = False
        gridControl.EnableExport = False
        gridControl.EnableGridSettings = False
        gridControl.SkipMVC = True
        Return gridControl
    End Function

    ''' <summary>
    ''' This fragment opens the table, adds a spacer row, and opens the first field-name cell. The
    ''' matching closing tags come from the later fragments, so the fragments only form balanced
    ''' HTML when added in the order used by BuildControlPanelNewTask.
    ''' </summary>
    Private Function BuildLiteralTableStart() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
    End Function

    Private Function BuildControlLabelTaskType() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelTaskType = label
        label.SkinID = "Label"
        ' SkinID is set before the theme skin is applied, so the named skin from the page's
        ' stylesheet theme is the one used.
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelTaskType"
        label.Text = "Task Type:"
        ' The text is fixed and is rebuilt on every request, so it does not need view state.
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildLiteralFieldValueStart() As System.Web.UI.LiteralControl
        ' Closes the label cell and opens the value cell that holds the dropdown.
        Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
    End Function

    Private Function BuildControlDropDownListTaskType() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownList As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListTaskType = dropDownList
        dropDownList.SkinID = "DropDownList"
        dropDownList.ApplyStyleSheetSkin(Me.Page)
        dropDownList.ID = "DropDownListTaskType"
        Return dropDownList
    End Function

    Private Function BuildLiteralCommandsStart() As System.Web.UI.LiteralControl
        ' Closes the field row, adds a spacer row, and opens a centered cell spanning both columns
        ' for the command controls.
        Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" class=""SolneZa_VerticalSpacer""></td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""Centered"" colspan=""2"">" & vbCrLf & "                    ")
    End Function

    Private Function BuildControlLinkButtonNewTask() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim linkButton As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonNewTask = linkButton
        linkButton.SkinID = "LinkButton"
        linkButton.ApplyStyleSheetSkin(Me.Page)
        linkButton.ID = "LinkButtonNewTask"
        linkButton.Text = "[ New ]"
        Return linkButton
    End Function

    Private Function BuildLiteralCommandsSeparator() As System.Web.UI.LiteralControl
        Return New System.Web.UI.LiteralControl(vbCrLf & "                    ")
    End Function

    Private Function BuildControlHyperLinkCancel() As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim hyperLink As New Global.SolneZa.SDK.Web.UI.HyperLink()
        HyperLinkCancel = hyperLink
        hyperLink.SkinID = "HyperLinkCommand"
        hyperLink.ApplyStyleSheetSkin(Me.Page)
        hyperLink.ID = "HyperLinkCancel"
        ' Calls the script function written by RenderContent, which fades this control's panel.
        hyperLink.NavigateUrl = "javascript: void ShowNewTaskDialog();"
        hyperLink.Text = "[ Cancel ]"
        Return hyperLink
    End Function

    Private Function BuildLiteralTableEnd() As System.Web.UI.LiteralControl
        ' Closes the command cell and row, adds a final spacer row, and ends the table opened by
        ' BuildLiteralTableStart.
        Return New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
    End Function

    Private Function BuildControlPanelNewTask() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelNewTask = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelNewTask"
        ' The panel starts with the hidden popup class, so it is shown only when the script's fade
        ' is triggered.
        panel.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
        Dim tableStart As System.Web.UI.LiteralControl = BuildLiteralTableStart()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim fieldValueStart As System.Web.UI.LiteralControl
        Dim dropDownList As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim commandsStart As System.Web.UI.LiteralControl
        Dim linkButton As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim commandsSeparator As System.Web.UI.LiteralControl
        Dim hyperLink As Global.SolneZa.SDK.Web.UI.HyperLink
        Dim tableEnd As System.Web.UI.LiteralControl
        ' Each AddParsedSubObject call appends to the panel's Controls in call order, which
        ' reproduces the table markup around the label, dropdown, link button and hyperlink.
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(tableStart)
        label = BuildControlLabelTaskType()
        parser.AddParsedSubObject(label)
        fieldValueStart = BuildLiteralFieldValueStart()
        parser.AddParsedSubObject(fieldValueStart)
        dropDownList = BuildControlDropDownListTaskType()
        parser.AddParsedSubObject(dropDownList)
        commandsStart = BuildLiteralCommandsStart()
        parser.AddParsedSubObject(commandsStart)
        linkButton = BuildControlLinkButtonNewTask()
        parser.AddParsedSubObject(linkButton)
        commandsSeparator = BuildLiteralCommandsSeparator()
        parser.AddParsedSubObject(commandsSeparator)
        hyperLink = BuildControlHyperLinkCancel()
        parser.AddParsedSubObject(hyperLink)
        tableEnd = BuildLiteralTableEnd()
        parser.AddParsedSubObject(tableEnd)
        Return panel
    End Function

    Private Sub BuildControlTree(ByVal ctrl As interface_gamehosting_usercontrols_servicescripttasks_ascx)
        Dim gridControl As interface_base_usercontrols_grid_grid_ascx = BuildControlGridServiceScheduledTasks()
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The grid becomes child 0 and the panel child 1, and RenderContent relies on exactly
        ' these indexes.
        parser.AddParsedSubObject(gridControl)
        panel = BuildControlPanelNewTask()
        parser.AddParsedSubObject(panel)
        ' With a render delegate set, the control's own output comes from RenderContent instead of
        ' the default rendering of its children.
        ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf RenderContent))
    End Sub

    Private Sub RenderContent(ByVal writer As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        writer.Write(vbCrLf & "<div style=""width:100%;height:100%;position:relative;"">" & vbCrLf & "    ")
        ' Child 0 is the grid and child 1 is the panel. Swapping the add order in BuildControlTree
        ' would swap them in the output.
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "</div>" & vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "function ShowNewTaskDialog() {" & vbCrLf & "    SolneZa.LayoutManager.fade('")
        ' The panel's ClientID is written, not its ID, so the script finds the element under any
        ' naming-container prefix.
        writer.Write(PanelNewTask.ClientID)
        writer.Write("');" & vbCrLf & "}" & vbCrLf & "</script>")
    End Sub

    ''' <summary>
    ''' Building the tree here, right after the base setup, makes the child controls exist early in
    ''' the lifecycle, before later stages that work on them.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub

End Class
End Namespace
