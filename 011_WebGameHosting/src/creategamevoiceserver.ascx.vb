' Assembles in code the control tree for a form: a selected page view that wraps an owner panel,
' and three table rows for choosing a package, a server and a location. Each row builder creates
' an HtmlTableRow, stores it in an inherited field, hides it, and passes its Cells collection to a
' helper. That helper adds a name cell and then a value cell. Each cell builder adds whitespace
' literals and its inner controls through IParserAccessor.AddParsedSubObject, in markup order.
' Every named control is stored in a field so other members of the class can reach it, and most
' are skinned against Me.Page.
Imports Web.GameHosting
Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Public Class interface_gamehosting_usercontrols_creategamevoiceserver_ascx
    Inherits Web.GameHosting.CreateGameVoiceServer1

    ''' <summary>
    ''' Creates the page view that holds the owner panel and stores it in PageViewServiceOwner.
    ''' Selected is set to True, so this view is the one shown when it sits in a multi-page
    ''' container. The inline height:auto style lets it size to its content.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPageViewServiceOwner() As Global.Telerik.Web.UI.RadPageView
        Dim __ctrl As Global.Telerik.Web.UI.RadPageView = New Global.Telerik.Web.UI.RadPageView()
        Me.PageViewServiceOwner = __ctrl
        ' SkinID must be set before ApplyStyleSheetSkin, because the skin lookup reads it.
        ' Swapping these two lines would apply the type's default skin instead of the
        ' "RadPageView" skin.
        __ctrl.SkinID = "RadPageView"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "PageViewServiceOwner"
        __ctrl.Selected = True
        ' The style goes in as a raw attribute through IAttributeAccessor, the same route that
        ' attributes written in markup take.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "height:auto;")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control75()
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        ' Children are added in markup order: the leading literal, then the panel, then the
        ' trailing literal. Reordering these calls moves the whitespace around the panel in the
        ' rendered HTML.
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalBefore)
        panel = Me.__BuildControlPanelServiceOwner()
        parser.AddParsedSubObject(panel)
        literalAfter = Me.__BuildControl__control94()
        parser.AddParsedSubObject(literalAfter)
        ' Hands the finished control to the trace hook together with fixed values. Nothing in this
        ' file reads those values back, and the control is returned whether or not the hook does
        ' anything.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 7928, 1824, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Whitespace literals like this one reproduce the markup's line breaks and indentation. They
    ''' change the HTML text sent to the browser but not the layout.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control95() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9752, 6, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control96() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9845, 10, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Emits the opening table and tbody tags and a spacer row. The spacer's colspan of 2 matches
    ''' the name cell and value cell that each row helper below adds.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control97() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "            <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                <tbody>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 9915, 282, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control100() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10305, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the caption for the package row. View state is off because the text is fixed and set
    ''' again on every build, so saving it would only enlarge the page's view state without changing
    ''' the result.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelGameServerPackage() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGameServerPackage = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameServerPackage"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Package:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10335, 168, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control101() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10503, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the name cell of the package row. The class is written as a raw attribute because
    ''' HtmlTableCell, as an HTML control, has no CssClass property.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control99() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control100()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' Leading whitespace, then the caption label, then trailing whitespace, so the label is
        ' rendered indented inside the cell.
        parser.AddParsedSubObject(literalBefore)
        label = Me.__BuildControlLabelGameServerPackage()
        parser.AddParsedSubObject(label)
        literalAfter = Me.__BuildControl__control101()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10283, 251, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control103() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10583, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the package selector. Bound items take their value from UserPackageId and their text
    ''' from PackageName, so a data source without those members makes DataBind throw. AutoPostBack
    ''' submits the form as soon as the selection changes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListGameServerPackage() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListGameServerPackage = __ctrl
        ' No SkinID is set before this call, so only the default skin for the drop-down type
        ' applies, if the theme defines one.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListGameServerPackage"
        __ctrl.DataValueField = "UserPackageId"
        __ctrl.DataTextField = "PackageName"
        __ctrl.AutoPostBack = True
        __ctrl.ToolTip = "Select the package where the game server will be created."
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10613, 311, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control104() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10924, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the slots label. Unlike the caption labels, it has no text and keeps view state on,
    ''' so text set on it during a request is kept across postbacks without being set again.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelGameServerPackageSlots() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGameServerPackageSlots = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameServerPackageSlots"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10954, 100, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control105() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11054, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the package row. It holds the selector, a whitespace literal, and
    ''' then the slots label, so the label is rendered after the list with a line break and
    ''' indentation between them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control102() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control103()
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literalMiddle As Global.System.Web.UI.LiteralControl
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        ' The five children are added in this exact sequence. Moving the label ahead of the
        ' drop-down would render the slot text before the list.
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalBefore)
        dropDown = Me.__BuildControlDropDownListGameServerPackage()
        parser.AddParsedSubObject(dropDown)
        literalMiddle = Me.__BuildControl__control104()
        parser.AddParsedSubObject(literalMiddle)
        label = Me.__BuildControlLabelGameServerPackageSlots()
        parser.AddParsedSubObject(label)
        literalAfter = Me.__BuildControl__control105()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10560, 525, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the package row's cells with the name cell first and the value cell second. The Add
    ''' order sets the column order, and two cells match the spacer row's colspan of 2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control98(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control99()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control102()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the package row and stores it in TRGameServerPackage. It starts with Visible set to
    ''' False, so neither the row nor any of its cells renders until something sets Visible to True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRGameServerPackage() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRGameServerPackage = __ctrl
        __ctrl.ID = "TRGameServerPackage"
        __ctrl.Visible = False
        ' The cells are built even though the row is hidden. As a result the label and drop-down
        ' fields are assigned and usable on every request, whatever the row's visibility.
        Me.__BuildControl__control98(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 10197, 915, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control106() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11112, 22, True})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control109() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11250, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the fixed "Server:" caption. View state is disabled for the same reason as the
    ''' package caption: the text is set on every build.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelGameServerDedicatedServer() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGameServerDedicatedServer = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameServerDedicatedServer"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Server:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11280, 175, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control110() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11455, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the name cell of the server row with the FieldName class, following the same literal,
    ''' label, literal pattern as the package name cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control108() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control109()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalBefore)
        label = Me.__BuildControlLabelGameServerDedicatedServer()
        parser.AddParsedSubObject(label)
        literalAfter = Me.__BuildControl__control110()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11228, 258, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control112() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11535, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the nested server selection user control and stores it in
    ''' ServersGameServerDedicatedServer. InitializeAsUserControl attaches it to Me.Page before its
    ''' ID and other properties are set. That call is how a user control created in code, rather
    ''' than parsed from markup, is prepared for the page lifecycle.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlServersGameServerDedicatedServer() As Global.ASP.interface_base_usercontrols_objectselection_servers_ascx
        Dim __ctrl As Global.ASP.interface_base_usercontrols_objectselection_servers_ascx = New Global.ASP.interface_base_usercontrols_objectselection_servers_ascx()
        Me.ServersGameServerDedicatedServer = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "ServersGameServerDedicatedServer"
        ' AutoPostBack is on, so a change in this selector posts the form just as the two
        ' drop-down lists do. AutoDataBind is explicitly turned off.
        __ctrl.AutoPostBack = True
        __ctrl.AutoDataBind = False
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11565, 142, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the limits label. Like the slots label, it has no initial text and keeps view state,
    ''' so text given to it persists across postbacks.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelGameServerLimits() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGameServerLimits = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameServerLimits"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11707, 131, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control113() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                        ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11838, 26, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the server row. The selector and the limits label are added with no
    ''' literal between them, unlike the package cell, so they render next to each other with no
    ''' whitespace in between.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control111() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control112()
        Dim servers As Global.ASP.interface_base_usercontrols_objectselection_servers_ascx
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalBefore)
        servers = Me.__BuildControlServersGameServerDedicatedServer()
        parser.AddParsedSubObject(servers)
        label = Me.__BuildControlLabelGameServerLimits()
        parser.AddParsedSubObject(label)
        literalAfter = Me.__BuildControl__control113()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11512, 357, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the server row with a name cell and then a value cell, keeping the two-column shape
    ''' set by the spacer row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control107(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control108()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control111()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the server row, stores it in TRGameServerDedicatedServer, and hides it. Hiding the
    ''' row also suppresses rendering of the nested selector, but the selector is still created and
    ''' remains in the control tree.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRGameServerDedicatedServer() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRGameServerDedicatedServer = __ctrl
        __ctrl.ID = "TRGameServerDedicatedServer"
        __ctrl.Visible = False
        ' The cells are filled after Visible is set. Visibility does not stop child creation, so
        ' the fields are assigned either way.
        Me.__BuildControl__control107(__ctrl.Cells)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11134, 762, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control114() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                    ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 11896, 22, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' This literal and the next location literals are indented by 32 spaces rather than the 28
    ''' used in the other rows. The difference affects only the HTML text, not how the cells lay
    ''' out.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control117() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12146, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the fixed "Location:" caption with view state off, matching the other two captions.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabelGameServerLocation() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.Label = New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelGameServerLocation = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelGameServerLocation"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Location:"
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12180, 174, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control118() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12354, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the name cell of the location row with the FieldName class, wrapping the caption in
    ''' whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control116() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control117()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalBefore)
        label = Me.__BuildControlLabelGameServerLocation()
        parser.AddParsedSubObject(label)
        literalAfter = Me.__BuildControl__control118()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12124, 265, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control120() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                                ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12442, 34, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the location selector. Bound items take their value from DatacenterId and their text
    ''' from Location, so the data source must expose both members. AutoPostBack submits on change,
    ''' and unlike the package list it sets no tooltip.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListGameServerLocation() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim __ctrl As Global.SolneZa.SDK.Web.UI.DropDownList = New Global.SolneZa.SDK.Web.UI.DropDownList()
        Me.DropDownListGameServerLocation = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "DropDownListGameServerLocation"
        __ctrl.DataValueField = "DatacenterId"
        __ctrl.DataTextField = "Location"
        __ctrl.AutoPostBack = True
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12476, 248, False})
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control121() As Global.System.Web.UI.LiteralControl
        Dim __ctrl As Global.System.Web.UI.LiteralControl = New Global.System.Web.UI.LiteralControl(vbCrLf & "                            ")
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12724, 30, True})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value cell of the location row. It holds only the selector between two whitespace
    ''' literals, with no status label after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control119() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As Global.System.Web.UI.LiteralControl = Me.__BuildControl__control120()
        Dim dropDown As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim literalAfter As Global.System.Web.UI.LiteralControl
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literalBefore)
        dropDown = Me.__BuildControlDropDownListGameServerLocation()
        parser.AddParsedSubObject(dropDown)
        literalAfter = Me.__BuildControl__control121()
        parser.AddParsedSubObject(literalAfter)
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12419, 340, False})
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the location row with the name cell and then the value cell, the same two-cell order
    ''' used by the other rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control115(ByVal __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim nameCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control116()
        __ctrl.Add(nameCell)
        Dim valueCell As Global.System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control119()
        __ctrl.Add(valueCell)
    End Sub

    ''' <summary>
    ''' Builds the location row, stores it in TRGameServerLocation, and hides it. The drop-down
    ''' inside is still built and assigned to DropDownListGameServerLocation while the row is
    ''' hidden.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTRGameServerLocation() As Global.System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow = New Global.System.Web.UI.HtmlControls.HtmlTableRow()
        Me.TRGameServerLocation = __ctrl
        __ctrl.ID = "TRGameServerLocation"
        __ctrl.Visible = False
        Me.__BuildControl__control115(__ctrl.Cells)
        ' Registers the finished row with the trace hook, as every builder in this file does
        ' before returning.
        Me.__PageInspector_SetTraceData(New Object() {__ctrl, Nothing, 12033, 757, False})
        Return __ctrl
    End Function

End Class
End Namespace
