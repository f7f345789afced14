' Builds a fixed control tree for a form-viewer user control when the framework initializes it.
' The tree is one panel holding raw table markup, a top row with a "Select" label cell and a
' spacer cell, an empty placeholder for form contents, and a bottom row with one spacer cell.
' FrameworkInitialize runs the base initialization and then BuildControlTree, which gets the panel
' from BuildPanelContainer. That method calls each smaller builder in rendering order and appends
' each result to the panel through IParserAccessor. Each named builder also stores its control in
' the matching member, so other code can reach it without searching the tree.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_base_usercontrols_dynamicforms_formviewer_ascx
        Inherits Global.Web.Base.FormViewer

        ''' <summary>
        ''' This flag is shared by all instances, so it becomes True on the first construction and
        ''' stays True after that.
        ''' </summary>
        Private Shared initialized As Boolean

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The app-relative path is set before any children are built, so relative paths inside
            ' this control resolve against the .ascx location.
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormViewer.ascx"
            If Not initialized Then
                initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType throws InvalidCastException if the request's profile is not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(CObj(Me.Context.Profile), System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Returning False means handlers such as Page_Load are not bound by method name, so event
        ''' handlers must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As global_asax
            Get
                ' This cast throws if the running HttpApplication is not a global_asax.
                Return CType(CObj(Me.Context.ApplicationInstance), global_asax)
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function BuildTableStart() As LiteralControl
            ' The table is opened as plain text rather than an HtmlTable control, so this literal
            ' and the one from BuildTableEnd must both be added for the markup to balance.
            Dim literal As New LiteralControl(vbCrLf & "    <table  cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table ConfigTable"">" & vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabelSelect() As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            ' The member is assigned before any properties are set, so the member and the tree
            ' share this one instance.
            LabelSelect = label
            label.SkinID = "Label"
            ' ApplyStyleSheetSkin looks up the skin by SkinID, which is why SkinID is set first.
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = "LabelSelect"
            label.Text = "Select"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTDSelection() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            TDSelection = cell
            cell.Align = "center"
            cell.ID = "TDSelection"
            Dim label As Global.SolneZa.SDK.Web.UI.Label = BuildLabelSelect()
            ' Adding through IParserAccessor nests the label inside the cell the same way parsed
            ' markup would.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(label)
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTopSpacerCell() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            ' The class is set through IAttributeAccessor, so it is written as a raw attribute on
            ' the td.
            CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
            ' With ColSpan 2, the top row takes three columns: one for the selection cell and two
            ' for this spacer.
            cell.ColSpan = 2
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildTopRowCells(ByVal cells As HtmlTableCellCollection)
            Dim selectionCell As HtmlTableCell = BuildTDSelection()
            cells.Add(selectionCell)
            Dim spacerCell As HtmlTableCell = BuildTopSpacerCell()
            cells.Add(spacerCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildTRTopRow() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRTopRow = row
            row.ID = "TRTopRow"
            BuildTopRowCells(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildContentsIndent() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "            ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPlaceHolderFormContents() As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
            ' No children are added here, so anything later placed in it renders between the two
            ' table rows.
            PlaceHolderFormContents = placeHolder
            placeHolder.ID = "PlaceHolderFormContents"
            Return placeHolder
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBottomIndent() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTDBottom() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            TDBottom = cell
            cell.ID = "TDBottom"
            ' Unlike the top spacer, this cell has an ID and no ColSpan, so it spans one column.
            CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildBottomRowCells(ByVal cells As HtmlTableCellCollection)
            Dim bottomCell As HtmlTableCell = BuildTDBottom()
            cells.Add(bottomCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildTRBottomRow() As HtmlTableRow
            Dim row As New HtmlTableRow()
            TRBottomRow = row
            row.ID = "TRBottomRow"
            BuildBottomRowCells(row.Cells)
            Return row
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTableEnd() As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "    </table>" & vbCrLf)
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = panel
            ' The skin is applied before CssClass is assigned, so the explicit
            ' "FormViewerContainer" replaces any CssClass the skin set.
            panel.ApplyStyleSheetSkin(Me.Page)
            panel.ID = "PanelContainer"
            panel.CssClass = "FormViewerContainer"
            Dim tableStart As LiteralControl = BuildTableStart()
            Dim topRow As HtmlTableRow
            Dim contentsIndent As LiteralControl
            Dim formContents As Global.SolneZa.SDK.Web.UI.PlaceHolder
            Dim bottomIndent As LiteralControl
            Dim bottomRow As HtmlTableRow
            Dim tableEnd As LiteralControl
            Dim parser As IParserAccessor = panel
            ' The seven children go in as table open, top row, indent, placeholder, indent, bottom
            ' row, table close; changing this order would produce out-of-order HTML.
            parser.AddParsedSubObject(tableStart)
            topRow = BuildTRTopRow()
            parser.AddParsedSubObject(topRow)
            contentsIndent = BuildContentsIndent()
            parser.AddParsedSubObject(contentsIndent)
            formContents = BuildPlaceHolderFormContents()
            parser.AddParsedSubObject(formContents)
            bottomIndent = BuildBottomIndent()
            parser.AddParsedSubObject(bottomIndent)
            bottomRow = BuildTRBottomRow()
            parser.AddParsedSubObject(bottomRow)
            tableEnd = BuildTableEnd()
            parser.AddParsedSubObject(tableEnd)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal control As interface_base_usercontrols_dynamicforms_formviewer_ascx)
            Dim panel As Global.SolneZa.SDK.Web.UI.Panel = BuildPanelContainer()
            Dim parser As IParserAccessor = control
            ' The panel becomes this control's only child, so every other built control reaches
            ' the page through it.
            parser.AddParsedSubObject(panel)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization completes before the child tree is built and attached.
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
        End Sub
    End Class
End Namespace
