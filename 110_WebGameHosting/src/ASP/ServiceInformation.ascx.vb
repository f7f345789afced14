' Builds the control tree of a service-information user control. The tree is a root panel holding
' a tab strip above a multipage with three views; the second view lists recurring tasks in a grid
' next to a task-type chooser, and the third holds a placeholder for actions. Construction runs
' top-down from __BuildControlTree, which sets the dynamic-tab settings, builds the root panel,
' then sets a render delegate. Each container builder calls its children's builders and appends
' them in markup order with AddParsedSubObject, so literal HTML fragments and server controls
' interleave as they render. Every builder also stores its control in the same-named member, so
' later code reaches the built instance through it.
Imports Web.GameHosting
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.Misc
Imports Telerik.Web.UI

Namespace Global.ASP
    Partial Class interface_gamehosting_usercontrols_serviceinformation_ascx
        Inherits Web.GameHosting.ServiceInformation

        ''' <summary>
        ''' Opens a full-size, relatively positioned div around the grid and the new-task panel; the
        ''' closing tag lives in __BuildControl__control146, so the two literals must change
        ''' together or the HTML becomes unbalanced.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control139() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                <div style=""width:100%;height:100%;position:relative;"">" & vbCrLf & "                ")
            ' Each builder in the class reports its control to __PageInspector_SetTraceData before
            ' returning it; the last flag is True for every literal and False for every server
            ' control here.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 19771, 91, True})
            Return literal
        End Function

        ''' <summary>
        ''' Configures the shared grid user control to list recurring tasks, allows adding new rows,
        ''' and turns off grouping, export and grid settings.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGridServiceScheduledTasks() As interface_base_usercontrols_grid_grid_ascx
            Dim control As New interface_base_usercontrols_grid_grid_ascx()
            GridServiceScheduledTasks = control
            ' InitializeAsUserControl gives this nested user control, created with New rather than
            ' by markup, its page context; it runs before the ID and properties are set.
            control.InitializeAsUserControl(Me.Page)
            control.ID = "GridServiceScheduledTasks"
            control.CanAddNew = True
            ' The data source is named by assembly and class strings rather than a type reference,
            ' so the compiler does not check them and a renamed type or assembly is not caught at
            ' build time.
            control.DataSourceAssembly = "SolneZa.TaskScheduler.SDK"
            control.DataSourceClass = "SolneZa.TaskScheduler.SDK.Objects.RecurringTask"
            ' The query keys show {0} carries the task id and {1} the service id; if the grid
            ' supplies 7 and 3, a row click leads to
            ' ServiceTaskRedirect.aspx?rtaskid=7&serviceid=3.
            control.OnRowClickUrl = "~/Interface/GameHosting/ServiceTaskRedirect.aspx?rtaskid={0}&serviceid={1}"
            control.EnableGrouping = False
            control.EnableExport = False
            control.EnableGridSettings = False
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 19862, 350, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control140() As System.Web.UI.LiteralControl
            ' Whitespace between the grid and PanelNewTask inside the positioned div.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20212, 22, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control141() As System.Web.UI.LiteralControl
            ' Opens the centered table of PanelNewTask, adds a spacer row and leaves a FieldName
            ' cell open so LabelTaskType lands inside it; __BuildControl__control142 closes that
            ' cell.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""FieldName"">" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20338, 422, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelTaskType() As SolneZa.SDK.Web.UI.Label
            Dim control As New SolneZa.SDK.Web.UI.Label()
            LabelTaskType = control
            ' SkinID must be set before ApplyStyleSheetSkin, which applies the style-sheet theme
            ' skin of that ID; properties set afterwards, such as Text, override the skin.
            control.SkinID = "Label"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LabelTaskType"
            control.Text = "Task Type:"
            ' With view state off the label keeps "Task Type:" only because this builder sets it
            ' on every request; text changed at run time would be lost on the next postback.
            control.EnableViewState = False
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 20760, 128, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control142() As System.Web.UI.LiteralControl
            ' Closes the FieldName cell and opens the FieldValue cell that holds
            ' DropDownListTaskType.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td class=""FieldValue"">" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 20888, 134, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListTaskType() As SolneZa.SDK.Web.UI.DropDownList
            ' No items are added here, so the list renders empty unless it is populated after
            ' construction.
            Dim control As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListTaskType = control
            control.SkinID = "DropDownList"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "DropDownListTaskType"
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 21022, 114, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control143() As System.Web.UI.LiteralControl
            ' Closes the field row, adds a spacer row and opens a centered, two-column cell for
            ' the New and Cancel commands.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td colspan=""2"" class=""SolneZa_VerticalSpacer"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""Centered"" colspan=""2"">" & vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21136, 402, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonNewTask() As SolneZa.SDK.Web.UI.LinkButton
            ' A LinkButton posts back, so the New command is handled on the server, unlike
            ' HyperLinkCancel; no Click handler is attached in this builder.
            Dim control As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonNewTask = control
            control.SkinID = "LinkButton"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "LinkButtonNewTask"
            control.Text = "[ New ]"
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 21538, 120, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control144() As System.Web.UI.LiteralControl
            ' Whitespace separating the New and Cancel commands within the same cell.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21658, 38, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkCancel() As SolneZa.SDK.Web.UI.HyperLink
            ' Cancel never posts back: its URL calls the client function ShowNewTaskDialog, which
            ' must exist in the page's script, and void keeps the browser from replacing the page
            ' with the function's return value.
            Dim control As New SolneZa.SDK.Web.UI.HyperLink()
            HyperLinkCancel = control
            control.SkinID = "HyperLinkCommand"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "HyperLinkCancel"
            control.NavigateUrl = "javascript: void ShowNewTaskDialog();"
            control.Text = "[ Cancel ]"
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 21696, 218, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control145() As System.Web.UI.LiteralControl
            ' Closes the commands cell, adds a final spacer row and closes the table opened by
            ' __BuildControl__control141.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 21914, 324, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelNewTask() As SolneZa.SDK.Web.UI.Panel
            ' No SkinID is set, unlike the other panels, so ApplyStyleSheetSkin applies only the
            ' theme's default Panel skin, if one exists.
            Dim control As New SolneZa.SDK.Web.UI.Panel()
            PanelNewTask = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "PanelNewTask"
            ' Two CSS classes are set in one string, separated by a space, so both apply to the
            ' rendered element.
            control.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
            Dim tableStart As System.Web.UI.LiteralControl = __BuildControl__control141()
            Dim labelTaskTypeControl As SolneZa.SDK.Web.UI.Label
            Dim fieldValueStart As System.Web.UI.LiteralControl
            Dim dropDownListTaskTypeControl As SolneZa.SDK.Web.UI.DropDownList
            Dim commandsStart As System.Web.UI.LiteralControl
            Dim linkButtonNewTaskControl As SolneZa.SDK.Web.UI.LinkButton
            Dim commandsSeparator As System.Web.UI.LiteralControl
            Dim hyperLinkCancelControl As SolneZa.SDK.Web.UI.HyperLink
            Dim tableEnd As System.Web.UI.LiteralControl
            ' Children must be added in exactly this order: the literals carry the opening and
            ' closing tags of rows and cells, so moving any AddParsedSubObject call would put a
            ' control outside its cell or leave tags unbalanced.
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(tableStart)
            labelTaskTypeControl = __BuildControlLabelTaskType()
            parser.AddParsedSubObject(labelTaskTypeControl)
            fieldValueStart = __BuildControl__control142()
            parser.AddParsedSubObject(fieldValueStart)
            dropDownListTaskTypeControl = __BuildControlDropDownListTaskType()
            parser.AddParsedSubObject(dropDownListTaskTypeControl)
            commandsStart = __BuildControl__control143()
            parser.AddParsedSubObject(commandsStart)
            linkButtonNewTaskControl = __BuildControlLinkButtonNewTask()
            parser.AddParsedSubObject(linkButtonNewTaskControl)
            commandsSeparator = __BuildControl__control144()
            parser.AddParsedSubObject(commandsSeparator)
            hyperLinkCancelControl = __BuildControlHyperLinkCancel()
            parser.AddParsedSubObject(hyperLinkCancelControl)
            tableEnd = __BuildControl__control145()
            parser.AddParsedSubObject(tableEnd)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 20234, 2023, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control146() As System.Web.UI.LiteralControl
            ' Closes the div opened by __BuildControl__control139.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22257, 38, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelScheduledTasks() As SolneZa.SDK.Web.UI.Panel
            ' Wraps the grid and PanelNewTask in the positioned div; because the div is plain
            ' literal HTML it has no server ID and cannot be reached from code.
            Dim control As New SolneZa.SDK.Web.UI.Panel()
            PanelScheduledTasks = control
            control.SkinID = "Panel"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "PanelScheduledTasks"
            Dim divStart As System.Web.UI.LiteralControl = __BuildControl__control139()
            Dim gridControl As interface_base_usercontrols_grid_grid_ascx
            Dim gridSeparator As System.Web.UI.LiteralControl
            Dim panelNewTaskControl As SolneZa.SDK.Web.UI.Panel
            Dim divEnd As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(divStart)
            gridControl = __BuildControlGridServiceScheduledTasks()
            parser.AddParsedSubObject(gridControl)
            gridSeparator = __BuildControl__control140()
            parser.AddParsedSubObject(gridSeparator)
            ' PanelNewTask is added after the grid and before the div closes, so both sit inside
            ' the same div.
            panelNewTaskControl = __BuildControlPanelNewTask()
            parser.AddParsedSubObject(panelNewTaskControl)
            divEnd = __BuildControl__control146()
            parser.AddParsedSubObject(divEnd)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 19698, 2616, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control147() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22314, 10, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewScheduledTasks() As Telerik.Web.UI.RadPageView
            ' Second view of the multipage, holding a leading literal from
            ' __BuildControl__control138, the scheduled-tasks panel, and trailing whitespace.
            Dim control As New Telerik.Web.UI.RadPageView()
            PageViewScheduledTasks = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "PageViewScheduledTasks"
            Dim viewStart As System.Web.UI.LiteralControl = __BuildControl__control138()
            Dim panelControl As SolneZa.SDK.Web.UI.Panel
            Dim viewEnd As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(viewStart)
            panelControl = __BuildControlPanelScheduledTasks()
            parser.AddParsedSubObject(panelControl)
            viewEnd = __BuildControl__control147()
            parser.AddParsedSubObject(viewEnd)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 19620, 2726, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control148() As System.Web.UI.LiteralControl
            ' Whitespace between the scheduled-tasks view and the actions view in the multipage.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22346, 10, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control149() As System.Web.UI.LiteralControl
            ' Whitespace that opens the actions view before PanelActions.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22420, 18, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control150() As System.Web.UI.LiteralControl
            ' Opens the actions table with one spacer row and leaves it open;
            ' __BuildControl__control151 closes it. PlaceHolderActions sits directly between table
            ' rows, so anything added to it must emit whole rows for the HTML to stay valid.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                    <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22504, 285, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPlaceHolderActions() As SolneZa.SDK.Web.UI.PlaceHolder
            ' A PlaceHolder renders no markup of its own, so what appears between the spacer rows
            ' depends only on the controls added to it after construction.
            Dim control As New SolneZa.SDK.Web.UI.PlaceHolder()
            PlaceHolderActions = control
            control.ID = "PlaceHolderActions"
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 22789, 65, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control151() As System.Web.UI.LiteralControl
            ' Adds the closing spacer row and closes the table opened by
            ' __BuildControl__control150.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 22854, 221, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelActions() As SolneZa.SDK.Web.UI.Panel
            ' Panel for the actions view, holding the table literals around PlaceHolderActions.
            Dim control As New SolneZa.SDK.Web.UI.Panel()
            PanelActions = control
            control.SkinID = "Panel"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "PanelActions"
            Dim tableStart As System.Web.UI.LiteralControl = __BuildControl__control150()
            Dim placeHolderControl As SolneZa.SDK.Web.UI.PlaceHolder
            Dim tableEnd As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(tableStart)
            placeHolderControl = __BuildControlPlaceHolderActions()
            parser.AddParsedSubObject(placeHolderControl)
            tableEnd = __BuildControl__control151()
            parser.AddParsedSubObject(tableEnd)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 22438, 656, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control152() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23094, 10, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPageViewServiceActions() As Telerik.Web.UI.RadPageView
            ' Third view of the multipage, holding PanelActions between whitespace literals.
            Dim control As New Telerik.Web.UI.RadPageView()
            PageViewServiceActions = control
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "PageViewServiceActions"
            Dim viewStart As System.Web.UI.LiteralControl = __BuildControl__control149()
            Dim panelControl As SolneZa.SDK.Web.UI.Panel
            Dim viewEnd As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(viewStart)
            panelControl = __BuildControlPanelActions()
            parser.AddParsedSubObject(panelControl)
            viewEnd = __BuildControl__control152()
            parser.AddParsedSubObject(viewEnd)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 22356, 770, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control153() As System.Web.UI.LiteralControl
            ' Whitespace before the multipage's closing content.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23126, 6, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPageServiceHome() As Telerik.Web.UI.RadMultiPage
            ' Builds the multipage from a leading literal returned by __BuildControl__control5,
            ' the three page views and the whitespace literals between them.
            Dim control As New Telerik.Web.UI.RadMultiPage()
            RadMultiPageServiceHome = control
            control.SkinID = "RadMultiPage"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "RadMultiPageServiceHome"
            ' Views are indexed in the order they are added below, so index 0 is the view from
            ' __BuildControlPageViewServiceInfo, 1 is PageViewScheduledTasks and 2 is
            ' PageViewServiceActions; adding a view earlier in the list shifts these indexes and
            ' changes which view shows first.
            control.SelectedIndex = 0
            Dim pagesStart As System.Web.UI.LiteralControl = __BuildControl__control5()
            Dim pageViewServiceInfoControl As Telerik.Web.UI.RadPageView
            Dim firstSeparator As System.Web.UI.LiteralControl
            Dim pageViewScheduledTasksControl As Telerik.Web.UI.RadPageView
            Dim secondSeparator As System.Web.UI.LiteralControl
            Dim pageViewServiceActionsControl As Telerik.Web.UI.RadPageView
            Dim pagesEnd As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(pagesStart)
            pageViewServiceInfoControl = __BuildControlPageViewServiceInfo()
            parser.AddParsedSubObject(pageViewServiceInfoControl)
            firstSeparator = __BuildControl__control137()
            parser.AddParsedSubObject(firstSeparator)
            pageViewScheduledTasksControl = __BuildControlPageViewScheduledTasks()
            parser.AddParsedSubObject(pageViewScheduledTasksControl)
            secondSeparator = __BuildControl__control148()
            parser.AddParsedSubObject(secondSeparator)
            pageViewServiceActionsControl = __BuildControlPageViewServiceActions()
            parser.AddParsedSubObject(pageViewServiceActionsControl)
            pagesEnd = __BuildControl__control153()
            parser.AddParsedSubObject(pagesEnd)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 1436, 21719, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control154() As System.Web.UI.LiteralControl
            ' Trailing line break after the multipage inside the root panel.
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 23155, 2, True})
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As SolneZa.SDK.Web.UI.Panel
            ' Root panel of the control: literals from __BuildControl__control2 and
            ' __BuildControl__control4 surround the tab strip from
            ' __BuildControlRadTabStripServiceHome, and the multipage follows.
            Dim control As New SolneZa.SDK.Web.UI.Panel()
            PanelContainer = control
            control.SkinID = "Panel"
            control.ApplyStyleSheetSkin(Me.Page)
            control.ID = "PanelContainer"
            control.IsHeaderContainer = True
            Dim containerStart As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim tabStripControl As Telerik.Web.UI.RadTabStrip
            Dim tabSeparator As System.Web.UI.LiteralControl
            Dim multiPageControl As Telerik.Web.UI.RadMultiPage
            Dim containerEnd As System.Web.UI.LiteralControl
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(containerStart)
            tabStripControl = __BuildControlRadTabStripServiceHome()
            parser.AddParsedSubObject(tabStripControl)
            tabSeparator = __BuildControl__control4()
            parser.AddParsedSubObject(tabSeparator)
            ' The tab strip is added before the multipage, so the tabs render above the views.
            multiPageControl = __BuildControlRadMultiPageServiceHome()
            parser.AddParsedSubObject(multiPageControl)
            containerEnd = __BuildControl__control154()
            parser.AddParsedSubObject(containerEnd)
            Me.__PageInspector_SetTraceData(New Object() {control, Nothing, 574, 22602, False})
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_serviceinformation_ascx)
            ' DynamicTabsType and DynamicTabsTabStrip are set on __ctrl before any child is built.
            ' DynamicTabsTabStrip names the tab strip by a string ID, so if that control's ID
            ' changes this string does not change with it.
            __ctrl.DynamicTabsType = "GameServiceInformation"
            __ctrl.DynamicTabsTabStrip = "RadTabStripServiceHome"
            Dim panelContainerControl As SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The root panel is the only child added directly to __ctrl; every other control
            ' reaches the tree through it.
            parser.AddParsedSubObject(panelContainerControl)
            ' SetRenderMethodDelegate hands rendering of __ctrl to __Render__control1, so that
            ' method decides the output instead of the default rendering of children in order.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __Render__control1))
        End Sub

    End Class
End Namespace
