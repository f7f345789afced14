' Builds the control tree and the custom render output of a themes user control: a grid of themes,
' and a popup panel that holds a file-import form. FrameworkInitialize runs the base setup first
' and then __BuildControlTree. That method creates the grid and the panel through small builder
' functions and adds them as children in that order. Each builder stores its control in the field
' of the same name and configures it. A render delegate then writes the grid and the panel inside
' a div and emits two client functions. Both functions use the controls' client IDs to set the
' hidden import-type field, show or hide the update row, and fade the panel.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_themes_ascx
        Inherits Global.Web.Base.Themes1

        ''' <summary>
        ''' Shared across every instance in the application domain, so after the first construction
        ''' it stays True for all later instances.
        ''' </summary>
        Private Shared __initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The app-relative path identifies this control's markup location so that relative
            ' URLs such as "~/Interface/Base/CreateTheme.aspx" resolve from it.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/Themes.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' DirectCast throws InvalidCastException if the current context's profile is not a
                ' DefaultProfile, instead of returning Nothing.
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False turns off automatic binding of handlers named like Page_Load, so any
        ''' lifecycle handler must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                ' Like Profile, this cast fails with an exception unless the running application
                ' object is of type global_asax.
                Return DirectCast(Me.Context.ApplicationInstance, global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlGrid1() As interface_base_usercontrols_grid_grid_ascx
            Dim grid As New interface_base_usercontrols_grid_grid_ascx()
            ' The field is set before any property, so it already points at this grid while the
            ' grid initialises against the page on the next line.
            Grid1 = grid
            ' Ties the new user control to the current page before its properties are set.
            grid.InitializeAsUserControl(Me.Page)
            grid.ID = "Grid1"
            grid.CanAddNew = True
            grid.AddNewUrl = "~/Interface/Base/CreateTheme.aspx"
            ' The URL contains two format placeholders, {0} and {1}, for the themeowner and
            ' themeid query values of a clicked row.
            grid.OnRowClickUrl = "~/Interface/Base/EditTheme.aspx?themeowner={0}&themeid={1}"
            ' The data source is named by a type string and an assembly string rather than by a
            ' direct reference, so a misspelled name only shows up when the grid uses it.
            grid.DataSourceClass = "SolneZa.Web.Theme"
            grid.DataSourceAssembly = "SolneZa.Web"
            grid.EnableExport = False
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            ' Opens the import table, its top spacer row and the first label cell; the matching
            ' closing tags come from the later literals, so the fragments are valid HTML only in
            ' the order the panel builder adds them.
            Dim literal As New LiteralControl(vbCrLf & "            <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table"" align=""center"">" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td class=""FieldName"">" & vbCrLf &
                "                        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelFile() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelFile = label
            ' SkinID must be set before ApplyStyleSheetSkin, because the skin is looked up by that
            ' ID when it is applied; reversing the two lines would apply the default skin.
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelFile"
            label.Text = "File:"
            ' View state is off because the text is set again on every request when the control
            ' tree is rebuilt.
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                    <td class=""FieldValue"">" & vbCrLf &
                "                        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFileUploadTheme() As FileUpload
            Dim upload As New FileUpload()
            FileUploadTheme = upload
            ' No SkinID is set, so only the theme's default skin for FileUpload applies.
            upload.ApplyStyleSheetSkin(Me.Page)
            upload.ID = "FileUploadTheme"
            Return upload
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabelUpdateExisting() As SolneZa.SDK.Web.UI.Label
            Dim label As New SolneZa.SDK.Web.UI.Label()
            LabelUpdateExisting = label
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelUpdateExisting"
            label.Text = "Update Theme:"
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' The class is set through IAttributeAccessor, so it is written as a plain HTML
            ' attribute on the td.
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
            Dim leading As LiteralControl = __BuildControl__control7()
            Dim label As SolneZa.SDK.Web.UI.Label
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            ' AddParsedSubObject appends children in call order, so the cell renders as leading
            ' whitespace, then the label, then trailing whitespace.
            parser.AddParsedSubObject(leading)
            label = __BuildControlLabelUpdateExisting()
            parser.AddParsedSubObject(label)
            trailing = __BuildControl__control8()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDropDownListUpdateTheme() As SolneZa.SDK.Web.UI.DropDownList
            Dim list As New SolneZa.SDK.Web.UI.DropDownList()
            DropDownListUpdateTheme = list
            list.SkinID = "DropDownList"
            list.ApplyStyleSheetSkin(Me.Page)
            list.ID = "DropDownListUpdateTheme"
            ' Data binding reads ThemeId into each item's value and ThemeName into its text, so
            ' the bound rows must expose both members.
            list.DataValueField = "ThemeId"
            list.DataTextField = "ThemeName"
            list.ToolTip = "Select the theme to update."
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            DirectCast(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
            Dim leading As LiteralControl = __BuildControl__control10()
            Dim list As SolneZa.SDK.Web.UI.DropDownList
            Dim trailing As LiteralControl
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(leading)
            list = __BuildControlDropDownListUpdateTheme()
            parser.AddParsedSubObject(list)
            trailing = __BuildControl__control11()
            parser.AddParsedSubObject(trailing)
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(cells As HtmlTableCellCollection)
            ' The name cell is added before the value cell, which places the label on the left and
            ' the list on the right.
            Dim nameCell As HtmlTableCell = __BuildControl__control6()
            cells.Add(nameCell)
            Dim valueCell As HtmlTableCell = __BuildControl__control9()
            cells.Add(valueCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTRUpdateExisting() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRUpdateExisting = row
            row.ID = "TRUpdateExisting"
            ' With Visible False the row is left out of the HTML entirely, not just hidden with
            ' CSS, so the client script's null check on it matters unless other code sets the row
            ' visible.
            row.Visible = False
            __BuildControl__control5(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                <tr>" & vbCrLf &
                "                    <td colspan=""2"" class=""SolneZa_VerticalSpacer"">" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td class=""Centered"" colspan=""2"">" & vbCrLf &
                "                        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkButtonImport() As SolneZa.SDK.Web.UI.LinkButton
            Dim button As New SolneZa.SDK.Web.UI.LinkButton()
            LinkButtonImport = button
            button.SkinID = "LinkButton"
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = "LinkButtonImport"
            button.Text = "[ Import ]"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkCancel() As SolneZa.SDK.Web.UI.HyperLink
            Dim link As New SolneZa.SDK.Web.UI.HyperLink()
            HyperLinkCancel = link
            link.SkinID = "HyperLinkCommand"
            link.ApplyStyleSheetSkin(Me.Page)
            link.ID = "HyperLinkCancel"
            ' The Cancel link calls the same client function as opening the dialog; void discards
            ' the result so the browser does not navigate.
            link.NavigateUrl = "javascript: void ShowImportDialog();"
            link.Text = "[ Cancel ]"
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldImportType() As SolneZa.SDK.Web.UI.HiddenField
            ' No initial value is set; the client functions write either "theme" or a second type
            ' name into it before the panel is shown.
            Dim hidden As New SolneZa.SDK.Web.UI.HiddenField()
            HiddenFieldImportType = hidden
            hidden.ID = "HiddenFieldImportType"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td class=""Centered SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "            </table>" & vbCrLf &
                "    ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanelImport() As SolneZa.SDK.Web.UI.Panel
            Dim panel As New SolneZa.SDK.Web.UI.Panel()
            PanelImport = panel
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelImport"
            ' The panel is styled as a hidden popup, so it starts out hidden and only appears
            ' through the client fade call.
            panel.CssClass = "HiddenToolBarPopupPanel ToolBarPopupPanel"
            Dim tableStart As LiteralControl = __BuildControl__control2()
            Dim cancelLink As SolneZa.SDK.Web.UI.HyperLink
            Dim afterCancel As LiteralControl
            Dim importType As SolneZa.SDK.Web.UI.HiddenField
            Dim tableEnd As LiteralControl
            Dim fileLabel As SolneZa.SDK.Web.UI.Label
            Dim afterFileLabel As LiteralControl
            Dim upload As FileUpload
            Dim afterUpload As LiteralControl
            Dim updateRow As HtmlTableRow
            Dim afterUpdateRow As LiteralControl
            Dim importButton As SolneZa.SDK.Web.UI.LinkButton
            Dim afterImport As LiteralControl
            Dim parser As IParserAccessor = panel
            ' The child order here mirrors the table layout: each literal closes the previous cell
            ' or row and opens the next. Moving any AddParsedSubObject call would break the HTML
            ' structure.
            parser.AddParsedSubObject(tableStart)
            fileLabel = __BuildControlLabelFile()
            parser.AddParsedSubObject(fileLabel)
            afterFileLabel = __BuildControl__control3()
            parser.AddParsedSubObject(afterFileLabel)
            upload = __BuildControlFileUploadTheme()
            parser.AddParsedSubObject(upload)
            afterUpload = __BuildControl__control4()
            parser.AddParsedSubObject(afterUpload)
            updateRow = __BuildControlTRUpdateExisting()
            parser.AddParsedSubObject(updateRow)
            afterUpdateRow = __BuildControl__control12()
            parser.AddParsedSubObject(afterUpdateRow)
            importButton = __BuildControlLinkButtonImport()
            parser.AddParsedSubObject(importButton)
            afterImport = __BuildControl__control13()
            parser.AddParsedSubObject(afterImport)
            cancelLink = __BuildControlHyperLinkCancel()
            parser.AddParsedSubObject(cancelLink)
            afterCancel = __BuildControl__control14()
            parser.AddParsedSubObject(afterCancel)
            importType = __BuildControlHiddenFieldImportType()
            parser.AddParsedSubObject(importType)
            tableEnd = __BuildControl__control15()
            parser.AddParsedSubObject(tableEnd)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ctrl As interface_base_usercontrols_themes_ascx)
            Dim grid As interface_base_usercontrols_grid_grid_ascx = __BuildControlGrid1()
            Dim panel As SolneZa.SDK.Web.UI.Panel
            Dim parser As IParserAccessor = ctrl
            ' The grid becomes Controls(0) and the panel Controls(1); the render method depends on
            ' exactly these indexes.
            parser.AddParsedSubObject(grid)
            panel = __BuildControlPanelImport()
            parser.AddParsedSubObject(panel)
            ' With a render delegate set, the control renders through __Render__control1 instead
            ' of rendering its children one by one.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

        Private Sub __Render__control1(writer As HtmlTextWriter, parameterContainer As Control)
            writer.Write(vbCrLf & "<div style=""width:100%;height:100%;position:relative;"">" & vbCrLf & "    ")
            ' Renders the children by position, so adding or reordering children in
            ' __BuildControlTree changes what appears here.
            parameterContainer.Controls(0).RenderControl(writer)
            writer.Write(vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(writer)
            writer.Write(vbCrLf & "</div>" & vbCrLf &
                "<script type=""text/javascript"">" & vbCrLf &
                "    function ShowImportDialog() {" & vbCrLf &
                "        if ($get(""")
            ' Client IDs are written at render time, when the naming container hierarchy is final,
            ' so the script finds the real element IDs.
            writer.Write(TRUpdateExisting.ClientID)
            ' The if guard skips setting the style when $get returns null, which happens whenever
            ' the row was not rendered because Visible is False.
            writer.Write(""")) {" & vbCrLf & "            $get(""")
            writer.Write(TRUpdateExisting.ClientID)
            writer.Write(""").style.display = ""table-row"";" & vbCrLf & "        }" & vbCrLf & "        $get(""")
            writer.Write(HiddenFieldImportType.ClientID)
            writer.Write(""").value = ""theme"";" & vbCrLf & "        SolneZa.LayoutManager.fade('")
            writer.Write(PanelImport.ClientID)
            ' The second function mirrors the first but hides the update row and sets a different
            ' import type, so one panel serves two kinds of import.
            writer.Write("');" & vbCrLf & "    }" & vbCrLf & "    function ShowImportKendoDialog() {" & vbCrLf & "        if ($get(""")
            writer.Write(TRUpdateExisting.ClientID)
            writer.Write(""")) {" & vbCrLf & "            $get(""")
            writer.Write(TRUpdateExisting.ClientID)
            writer.Write(""").style.display = ""none"";" & vbCrLf & "        }" & vbCrLf & "        $get(""")
            writer.Write(HiddenFieldImportType.ClientID)
            writer.Write(""").value = ""kendo"";" & vbCrLf & "        SolneZa.LayoutManager.fade('")
            writer.Write(PanelImport.ClientID)
            writer.Write("');" & vbCrLf & "    }" & vbCrLf & "</script>")
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialisation runs first, and only then is the tree built, so all child
            ' controls exist before the Init phase begins.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub

    End Class

End Namespace
