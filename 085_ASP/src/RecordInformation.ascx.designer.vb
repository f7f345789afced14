Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_recordinformation_ascx
    Inherits Global.Web.Base.RecordInformation

    Public Sub New()
        AppRelativeVirtualPath = "~/Interface/Base/UserControls/RecordInformation.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As global_asax
        Get
            Return CType(Context.ApplicationInstance, global_asax)
        End Get
    End Property

    ' Notes row

    Private Function BuildLabelNotes() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelNotes = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelNotes"
        label.Text = "Notes:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildNotesNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName Top")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelNotes())
        Return cell
    End Function

    Private Function BuildTextBoxNotes() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxNotes = textBox
        textBox.SkinID = "TextArea"
        textBox.ApplyStyleSheetSkin(Page)
        textBox.ID = "TextBoxNotes"
        textBox.TextMode = TextBoxMode.MultiLine
        Return textBox
    End Function

    Private Function BuildTDNotes() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        TDNotes = cell
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        cell.ID = "TDNotes"
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildTextBoxNotes())
        Return cell
    End Function

    Private Sub BuildNotesCells(cells As HtmlTableCellCollection)
        cells.Add(BuildNotesNameCell())
        cells.Add(BuildTDNotes())
    End Sub

    Private Function BuildTRNotes() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRNotes = row
        row.ID = "TRNotes"
        BuildNotesCells(row.Cells)
        Return row
    End Function

    ' Created on row

    Private Function BuildLabelCreatedOn() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCreatedOn = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelCreatedOn"
        label.Text = "Created On:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildCreatedOnNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelCreatedOn())
        Return cell
    End Function

    Private Function BuildLabelCreatedOnDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCreatedOnDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelCreatedOnDisplay"
        Return label
    End Function

    Private Function BuildPanelCreateDate() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelCreateDate = panel
        panel.ApplyStyleSheetSkin(Page)
        panel.ID = "PanelCreateDate"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelCreatedOnDisplay())
        Return panel
    End Function

    Private Function BuildCreatedOnValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanelCreateDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return cell
    End Function

    Private Sub BuildCreatedOnCells(cells As HtmlTableCellCollection)
        cells.Add(BuildCreatedOnNameCell())
        cells.Add(BuildCreatedOnValueCell())
    End Sub

    Private Function BuildTRCreatedOn() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCreatedOn = row
        row.Visible = False
        row.ID = "TRCreatedOn"
        BuildCreatedOnCells(row.Cells)
        Return row
    End Function

    ' Created by row

    Private Function BuildLabelCreatedBy() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCreatedBy = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelCreatedBy"
        label.Text = "Created By:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildCreatedByNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelCreatedBy())
        Return cell
    End Function

    Private Function BuildLabelCreatedByDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelCreatedByDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelCreatedByDisplay"
        Return label
    End Function

    Private Function BuildPanelCreatedBy() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelCreatedBy = panel
        panel.ApplyStyleSheetSkin(Page)
        panel.ID = "PanelCreatedBy"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelCreatedByDisplay())
        Return panel
    End Function

    Private Function BuildCreatedByValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanelCreatedBy())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return cell
    End Function

    Private Sub BuildCreatedByCells(cells As HtmlTableCellCollection)
        cells.Add(BuildCreatedByNameCell())
        cells.Add(BuildCreatedByValueCell())
    End Sub

    Private Function BuildTRCreatedBy() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRCreatedBy = row
        row.Visible = False
        row.ID = "TRCreatedBy"
        BuildCreatedByCells(row.Cells)
        Return row
    End Function

    ' Modified on row

    Private Function BuildLabelModifiedOn() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelModifiedOn = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelModifiedOn"
        label.Text = "Modified On:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildModifiedOnNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelModifiedOn())
        Return cell
    End Function

    Private Function BuildLabelModifiedOnDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelModifiedOnDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelModifiedOnDisplay"
        Return label
    End Function

    Private Function BuildPanelModifiedOn() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelModifiedOn = panel
        panel.ApplyStyleSheetSkin(Page)
        panel.ID = "PanelModifiedOn"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelModifiedOnDisplay())
        Return panel
    End Function

    Private Function BuildModifiedOnValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanelModifiedOn())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return cell
    End Function

    Private Sub BuildModifiedOnCells(cells As HtmlTableCellCollection)
        cells.Add(BuildModifiedOnNameCell())
        cells.Add(BuildModifiedOnValueCell())
    End Sub

    Private Function BuildTRModifiedOn() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRModifiedOn = row
        row.Visible = False
        row.ID = "TRModifiedOn"
        BuildModifiedOnCells(row.Cells)
        Return row
    End Function

    ' Modified by row

    Private Function BuildLabelModifiedBy() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelModifiedBy = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelModifiedBy"
        label.Text = "Modified By:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildModifiedByNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelModifiedBy())
        Return cell
    End Function

    Private Function BuildLabelModifiedByDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelModifiedByDisplay = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Page)
        label.ID = "LabelModifiedByDisplay"
        Return label
    End Function

    Private Function BuildPanelModifiedBy() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelModifiedBy = panel
        panel.ApplyStyleSheetSkin(Page)
        panel.ID = "PanelModifiedBy"
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildLabelModifiedByDisplay())
        Return panel
    End Function

    Private Function BuildModifiedByValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(BuildPanelModifiedBy())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return cell
    End Function

    Private Sub BuildModifiedByCells(cells As HtmlTableCellCollection)
        cells.Add(BuildModifiedByNameCell())
        cells.Add(BuildModifiedByValueCell())
    End Sub

    Private Function BuildTRModifiedBy() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRModifiedBy = row
        row.Visible = False
        row.ID = "TRModifiedBy"
        BuildModifiedByCells(row.Cells)
        Return row
    End Function

    ' Control tree

    Private Sub BuildControlTree(control As interface_base_usercontrols_recordinformation_ascx)
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(BuildTRNotes())
        parser.AddParsedSubObject(BuildTRCreatedOn())
        parser.AddParsedSubObject(BuildTRCreatedBy())
        parser.AddParsedSubObject(BuildTRModifiedOn())
        parser.AddParsedSubObject(BuildTRModifiedBy())
        control.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderRows))
    End Sub

    Private Sub RenderRows(writer As HtmlTextWriter, container As Control)
        If DesignMode Then
            writer.Write(vbCrLf & "<table>" & vbCrLf)
        End If
        container.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        container.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        container.Controls(2).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        container.Controls(3).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        container.Controls(4).RenderControl(writer)
        writer.Write(vbCrLf)
        If DesignMode Then
            writer.Write(vbCrLf & "</table>" & vbCrLf)
        End If
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
