Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_base_usercontrols_userpackageactions_ascx
    Inherits Global.Web.Base.UserPackageActions

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/UserPackageActions.ascx"
    End Sub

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

    Private Function BuildControlRadAjaxManager1() As Global.Telerik.Web.UI.RadAjaxManagerProxy
        Dim proxy As New Global.Telerik.Web.UI.RadAjaxManagerProxy()
        RadAjaxManager1 = proxy
        proxy.ID = "RadAjaxManager1"
        Return proxy
    End Function

    Private Function BuildSendEmailRowStart() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldValue"">")
        Return literal
    End Function

    Private Function BuildControlLabelSendEmail() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelSendEmail = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSendEmail"
        label.Text = "Send Email:"
        label.EnableViewState = False
        Return label
    End Function

    Private Function BuildSendEmailCellSeparator() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Return literal
    End Function

    Private Function BuildControlDropDownListEmailTemplates() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim list As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListEmailTemplates = list
        list.SkinID = "DropDownList"
        list.ApplyStyleSheetSkin(Me.Page)
        list.ID = "DropDownListEmailTemplates"
        list.DataTextField = "Name"
        list.DataValueField = "UniqueKeyValue"
        Return list
    End Function

    Private Function BuildSendEmailSpace() As LiteralControl
        Dim literal As New LiteralControl("&nbsp;")
        Return literal
    End Function

    Private Function BuildControlLinkButtonSendEmail() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonSendEmail = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonSendEmail"
        button.Text = "[ Send ]"
        Return button
    End Function

    Private Function BuildSendEmailRowEnd() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2""></td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
        Return literal
    End Function

    Private Function BuildControlPlaceHolderSendEmail() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderSendEmail = holder
        holder.ID = "PlaceHolderSendEmail"
        Dim rowStart As LiteralControl = BuildSendEmailRowStart()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim separator As LiteralControl
        Dim list As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim space As LiteralControl
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim rowEnd As LiteralControl
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(rowStart)
        label = BuildControlLabelSendEmail()
        parser.AddParsedSubObject(label)
        separator = BuildSendEmailCellSeparator()
        parser.AddParsedSubObject(separator)
        list = BuildControlDropDownListEmailTemplates()
        parser.AddParsedSubObject(list)
        space = BuildSendEmailSpace()
        parser.AddParsedSubObject(space)
        button = BuildControlLinkButtonSendEmail()
        parser.AddParsedSubObject(button)
        rowEnd = BuildSendEmailRowEnd()
        parser.AddParsedSubObject(rowEnd)
        Return holder
    End Function

    Private Function BuildSuspendUserPackageText() As LiteralControl
        Dim literal As New LiteralControl("[ Suspend Package ]")
        Return literal
    End Function

    Private Function BuildControlLinkButtonSuspendUserPackage() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonSuspendUserPackage = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.EnableViewState = False
        button.ID = "LinkButtonSuspendUserPackage"
        button.ConfirmMessage = "Are you sure you want to suspend this package?"
        Dim text As LiteralControl = BuildSuspendUserPackageText()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(text)
        Return button
    End Function

    Private Function BuildSuspendUserPackageButtonCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = BuildControlLinkButtonSuspendUserPackage()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(button)
        Return cell
    End Function

    Private Function BuildSuspendDescriptionText() As LiteralControl
        Dim literal As New LiteralControl("Suspend this package only. Related services will not be affected.")
        Return literal
    End Function

    Private Function BuildControlLabelSuspendDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelSuspendDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSuspendDescription"
        label.EnableViewState = False
        Dim text As LiteralControl = BuildSuspendDescriptionText()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(text)
        Return label
    End Function

    Private Function BuildSuspendDescriptionCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = BuildControlLabelSuspendDescription()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    Private Sub BuildSuspendUserPackageCells(cells As HtmlTableCellCollection)
        Dim buttonCell As HtmlTableCell = BuildSuspendUserPackageButtonCell()
        cells.Add(buttonCell)
        Dim descriptionCell As HtmlTableCell = BuildSuspendDescriptionCell()
        cells.Add(descriptionCell)
    End Sub

    Private Function BuildControlTRUserPackageSuspendUserPackage() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRUserPackageSuspendUserPackage = row
        row.ID = "TRUserPackageSuspendUserPackage"
        BuildSuspendUserPackageCells(row.Cells)
        Return row
    End Function

    Private Function BuildBelowSuspendUserPackageCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Return cell
    End Function

    Private Sub BuildBelowSuspendUserPackageCells(cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = BuildBelowSuspendUserPackageCell()
        cells.Add(cell)
    End Sub

    Private Function BuildControlTRBelowUserPackageSuspendUserPackage() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowUserPackageSuspendUserPackage = row
        row.ID = "TRBelowUserPackageSuspendUserPackage"
        BuildBelowSuspendUserPackageCells(row.Cells)
        Return row
    End Function

    Private Function BuildSuspendAllButtonIndent() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    Private Function BuildSuspendAllText() As LiteralControl
        Dim literal As New LiteralControl("[ Suspend All ]")
        Return literal
    End Function

    Private Function BuildControlLinkButtonSuspendAll() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonSuspendAll = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonSuspendAll"
        button.EnableViewState = False
        button.ConfirmMessage = "Are you sure you want to suspend this package and related services?"
        Dim text As LiteralControl = BuildSuspendAllText()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(text)
        Return button
    End Function

    Private Function BuildSuspendAllButtonCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim indent As LiteralControl = BuildSuspendAllButtonIndent()
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        button = BuildControlLinkButtonSuspendAll()
        parser.AddParsedSubObject(button)
        Return cell
    End Function

    Private Function BuildSuspendAllDescriptionIndent() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    Private Function BuildSuspendAllDescriptionText() As LiteralControl
        Dim literal As New LiteralControl("Suspend this package and all related services.")
        Return literal
    End Function

    Private Function BuildControlLabelSuspendAllDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelSuspendAllDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSuspendAllDescription"
        label.EnableViewState = False
        Dim text As LiteralControl = BuildSuspendAllDescriptionText()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(text)
        Return label
    End Function

    Private Function BuildSuspendAllDescriptionCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim indent As LiteralControl = BuildSuspendAllDescriptionIndent()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        label = BuildControlLabelSuspendAllDescription()
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    Private Sub BuildSuspendAllCells(cells As HtmlTableCellCollection)
        Dim buttonCell As HtmlTableCell = BuildSuspendAllButtonCell()
        cells.Add(buttonCell)
        Dim descriptionCell As HtmlTableCell = BuildSuspendAllDescriptionCell()
        cells.Add(descriptionCell)
    End Sub

    Private Function BuildControlTRUserPackageSuspendAll() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRUserPackageSuspendAll = row
        row.ID = "TRUserPackageSuspendAll"
        BuildSuspendAllCells(row.Cells)
        Return row
    End Function

    Private Function BuildBelowSuspendAllCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Return cell
    End Function

    Private Sub BuildBelowSuspendAllCells(cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = BuildBelowSuspendAllCell()
        cells.Add(cell)
    End Sub

    Private Function BuildControlTRBelowUserPackageSuspendAll() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowUserPackageSuspendAll = row
        row.ID = "TRBelowUserPackageSuspendAll"
        BuildBelowSuspendAllCells(row.Cells)
        Return row
    End Function

    Private Function BuildControlPlaceHolderActive() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderActive = holder
        holder.ID = "PlaceHolderActive"
        holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({07405876-e8c2-4b24-a774-4ef57f596384,19,16})"
        Dim suspendRow As HtmlTableRow = BuildControlTRUserPackageSuspendUserPackage()
        Dim belowSuspendRow, suspendAllRow, belowSuspendAllRow As HtmlTableRow
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(suspendRow)
        belowSuspendRow = BuildControlTRBelowUserPackageSuspendUserPackage()
        parser.AddParsedSubObject(belowSuspendRow)
        suspendAllRow = BuildControlTRUserPackageSuspendAll()
        parser.AddParsedSubObject(suspendAllRow)
        belowSuspendAllRow = BuildControlTRBelowUserPackageSuspendAll()
        parser.AddParsedSubObject(belowSuspendAllRow)
        Return holder
    End Function

    Private Function BuildEnableUserPackageText() As LiteralControl
        Dim literal As New LiteralControl("[ Enable Package ]")
        Return literal
    End Function

    Private Function BuildControlLinkButtonEnableUserPackage() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonEnableUserPackage = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.EnableViewState = False
        button.ID = "LinkButtonEnableUserPackage"
        button.ConfirmMessage = "Are you sure you want to enable this package?"
        Dim text As LiteralControl = BuildEnableUserPackageText()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(text)
        Return button
    End Function

    Private Function BuildEnableUserPackageButtonCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton = BuildControlLinkButtonEnableUserPackage()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(button)
        Return cell
    End Function

    Private Function BuildEnableDescriptionIndent() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Return literal
    End Function

    Private Function BuildEnableDescriptionText() As LiteralControl
        Dim literal As New LiteralControl("Enable this package only. Related services will not be affected.")
        Return literal
    End Function

    Private Function BuildControlLabelEnableDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelEnableDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelEnableDescription"
        label.EnableViewState = False
        Dim text As LiteralControl = BuildEnableDescriptionText()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(text)
        Return label
    End Function

    Private Function BuildEnableDescriptionCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim indent As LiteralControl = BuildEnableDescriptionIndent()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        label = BuildControlLabelEnableDescription()
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    Private Sub BuildEnableUserPackageCells(cells As HtmlTableCellCollection)
        Dim buttonCell As HtmlTableCell = BuildEnableUserPackageButtonCell()
        cells.Add(buttonCell)
        Dim descriptionCell As HtmlTableCell = BuildEnableDescriptionCell()
        cells.Add(descriptionCell)
    End Sub

    Private Function BuildControlTRUserPackageEnableUserPackage() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRUserPackageEnableUserPackage = row
        row.ID = "TRUserPackageEnableUserPackage"
        BuildEnableUserPackageCells(row.Cells)
        Return row
    End Function

    Private Function BuildBelowEnableUserPackageCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Return cell
    End Function

    Private Sub BuildBelowEnableUserPackageCells(cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = BuildBelowEnableUserPackageCell()
        cells.Add(cell)
    End Sub

    Private Function BuildControlTRBelowUserPackageEnableUserPackage() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowUserPackageEnableUserPackage = row
        row.ID = "TRBelowUserPackageEnableUserPackage"
        BuildBelowEnableUserPackageCells(row.Cells)
        Return row
    End Function

    Private Function BuildEnableAllButtonIndent() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Return literal
    End Function

    Private Function BuildEnableAllText() As LiteralControl
        Dim literal As New LiteralControl("[ Enable All ]")
        Return literal
    End Function

    Private Function BuildControlLinkButtonEnableAll() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonEnableAll = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonEnableAll"
        button.EnableViewState = False
        button.ConfirmMessage = "Are you sure you want to enable this package and related services?"
        Dim text As LiteralControl = BuildEnableAllText()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(text)
        Return button
    End Function

    Private Function BuildEnableAllButtonCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim indent As LiteralControl = BuildEnableAllButtonIndent()
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        button = BuildControlLinkButtonEnableAll()
        parser.AddParsedSubObject(button)
        Return cell
    End Function

    Private Function BuildEnableAllDescriptionIndent() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                ")
        Return literal
    End Function

    Private Function BuildEnableAllDescriptionText() As LiteralControl
        Dim literal As New LiteralControl("Enable this package and all related services.")
        Return literal
    End Function

    Private Function BuildControlLabelEnableAllDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelEnableAllDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelEnableAllDescription"
        label.EnableViewState = False
        Dim text As LiteralControl = BuildEnableAllDescriptionText()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(text)
        Return label
    End Function

    Private Function BuildEnableAllDescriptionCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim indent As LiteralControl = BuildEnableAllDescriptionIndent()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        label = BuildControlLabelEnableAllDescription()
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    Private Sub BuildEnableAllCells(cells As HtmlTableCellCollection)
        Dim buttonCell As HtmlTableCell = BuildEnableAllButtonCell()
        cells.Add(buttonCell)
        Dim descriptionCell As HtmlTableCell = BuildEnableAllDescriptionCell()
        cells.Add(descriptionCell)
    End Sub

    Private Function BuildControlTRUserPackageEnableAll() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRUserPackageEnableAll = row
        row.ID = "TRUserPackageEnableAll"
        BuildEnableAllCells(row.Cells)
        Return row
    End Function

    Private Function BuildBelowEnableAllCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Return cell
    End Function

    Private Sub BuildBelowEnableAllCells(cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = BuildBelowEnableAllCell()
        cells.Add(cell)
    End Sub

    Private Function BuildControlTRBelowUserPackageEnableAll() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowUserPackageEnableAll = row
        row.ID = "TRBelowUserPackageEnableAll"
        BuildBelowEnableAllCells(row.Cells)
        Return row
    End Function

    Private Function BuildControlPlaceHolderInactive() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderInactive = holder
        holder.ID = "PlaceHolderInactive"
        holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({07405876-e8c2-4b24-a774-4ef57f596384,19,16})"
        Dim enableRow As HtmlTableRow = BuildControlTRUserPackageEnableUserPackage()
        Dim belowEnableRow, enableAllRow, belowEnableAllRow As HtmlTableRow
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(enableRow)
        belowEnableRow = BuildControlTRBelowUserPackageEnableUserPackage()
        parser.AddParsedSubObject(belowEnableRow)
        enableAllRow = BuildControlTRUserPackageEnableAll()
        parser.AddParsedSubObject(enableAllRow)
        belowEnableAllRow = BuildControlTRBelowUserPackageEnableAll()
        parser.AddParsedSubObject(belowEnableAllRow)
        Return holder
    End Function

    Private Function BuildDeleteButtonIndent() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    Private Function BuildDeleteText() As LiteralControl
        Dim literal As New LiteralControl("[ Delete ]")
        Return literal
    End Function

    Private Function BuildControlLinkButtonDelete() As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim button As New Global.SolneZa.SDK.Web.UI.LinkButton()
        LinkButtonDelete = button
        button.SkinID = "LinkButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "LinkButtonDelete"
        button.EnableViewState = False
        button.ConfirmMessage = "Are you sure you want to delete this package and related services?"
        Dim text As LiteralControl = BuildDeleteText()
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(text)
        Return button
    End Function

    Private Function BuildDeleteButtonCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim indent As LiteralControl = BuildDeleteButtonIndent()
        Dim button As Global.SolneZa.SDK.Web.UI.LinkButton
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(indent)
        button = BuildControlLinkButtonDelete()
        parser.AddParsedSubObject(button)
        Return cell
    End Function

    Private Function BuildDeleteDescriptionText() As LiteralControl
        Dim literal As New LiteralControl("Delete this package and related services.")
        Return literal
    End Function

    Private Function BuildControlLabelDeleteDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDeleteDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDeleteDescription"
        label.EnableViewState = False
        Dim text As LiteralControl = BuildDeleteDescriptionText()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(text)
        Return label
    End Function

    Private Function BuildDeleteDescription2Text() As LiteralControl
        Dim literal As New LiteralControl("Delete this package.")
        Return literal
    End Function

    Private Function BuildControlLabelDeleteDescription2() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDeleteDescription2 = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDeleteDescription2"
        label.EnableViewState = False
        label.Visible = False
        Dim text As LiteralControl = BuildDeleteDescription2Text()
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(text)
        Return label
    End Function

    Private Function BuildDeleteDescriptionCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim description As Global.SolneZa.SDK.Web.UI.Label = BuildControlLabelDeleteDescription()
        Dim description2 As Global.SolneZa.SDK.Web.UI.Label
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(description)
        description2 = BuildControlLabelDeleteDescription2()
        parser.AddParsedSubObject(description2)
        Return cell
    End Function

    Private Sub BuildDeleteCells(cells As HtmlTableCellCollection)
        Dim buttonCell As HtmlTableCell = BuildDeleteButtonCell()
        cells.Add(buttonCell)
        Dim descriptionCell As HtmlTableCell = BuildDeleteDescriptionCell()
        cells.Add(descriptionCell)
    End Sub

    Private Function BuildControlTRUserPackageDelete() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRUserPackageDelete = row
        row.ID = "TRUserPackageDelete"
        BuildDeleteCells(row.Cells)
        Return row
    End Function

    Private Function BuildBelowDeleteCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "SolneZa_VerticalSpacer")
        cell.ColSpan = 2
        Return cell
    End Function

    Private Sub BuildBelowDeleteCells(cells As HtmlTableCellCollection)
        Dim cell As HtmlTableCell = BuildBelowDeleteCell()
        cells.Add(cell)
    End Sub

    Private Function BuildControlTRBelowUserPackageDelete() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRBelowUserPackageDelete = row
        row.ID = "TRBelowUserPackageDelete"
        BuildBelowDeleteCells(row.Cells)
        Return row
    End Function

    Private Function BuildControlPlaceHolderDelete() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim holder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderDelete = holder
        holder.ID = "PlaceHolderDelete"
        holder.RequiredPermissions = "({07405876-e8c2-4b24-a774-4ef57f596384,0,8})({07405876-e8c2-4b24-a774-4ef57f596384,21,16})"
        Dim deleteRow As HtmlTableRow = BuildControlTRUserPackageDelete()
        Dim belowDeleteRow As HtmlTableRow
        Dim parser As IParserAccessor = holder
        parser.AddParsedSubObject(deleteRow)
        belowDeleteRow = BuildControlTRBelowUserPackageDelete()
        parser.AddParsedSubObject(belowDeleteRow)
        Return holder
    End Function

    Private Function BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
        Dim message As New Global.SolneZa.SDK.Web.UI.Message()
        Message1 = message
        message.SkinID = "Message"
        message.ApplyStyleSheetSkin(Me.Page)
        message.ID = "Message1"
        Return message
    End Function

    Private Sub BuildControlTree(container As interface_base_usercontrols_userpackageactions_ascx)
        Dim ajaxProxy As Global.Telerik.Web.UI.RadAjaxManagerProxy = BuildControlRadAjaxManager1()
        Dim sendEmailHolder, activeHolder, inactiveHolder, deleteHolder As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim message As Global.SolneZa.SDK.Web.UI.Message
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(ajaxProxy)
        sendEmailHolder = BuildControlPlaceHolderSendEmail()
        parser.AddParsedSubObject(sendEmailHolder)
        activeHolder = BuildControlPlaceHolderActive()
        parser.AddParsedSubObject(activeHolder)
        inactiveHolder = BuildControlPlaceHolderInactive()
        parser.AddParsedSubObject(inactiveHolder)
        deleteHolder = BuildControlPlaceHolderDelete()
        parser.AddParsedSubObject(deleteHolder)
        message = BuildControlMessage1()
        parser.AddParsedSubObject(message)
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf RenderControlTree))
    End Sub

    Private Sub RenderControlTree(writer As HtmlTextWriter, parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf)
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(2).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(3).RenderControl(writer)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(4).RenderControl(writer)
        writer.Write(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""Centered"" colspan=""2"">" & vbCrLf & "            ")
        parameterContainer.Controls(5).RenderControl(writer)
        writer.Write(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf)
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
