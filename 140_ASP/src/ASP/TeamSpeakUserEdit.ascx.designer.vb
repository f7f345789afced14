Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Public Class interface_gamehosting_usercontrols_grid_teamspeakuseredit_ascx
    Inherits Global.Web.GameHosting.TeamSpeakUserEdit

    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/Grid/TeamSpeakUserEdit.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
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

    Private Function BuildTableStartLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
    End Function

    Private Function BuildLabelId() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelId = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelId"
        label.EnableViewState = False
        label.Text = "Id:"
        Return label
    End Function

    Private Function BuildIdValueCellLiteral() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
    End Function

    Private Function BuildLabelIdDisplay() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelIdDisplay = label
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelIdDisplay"
        Return label
    End Function

    Private Function BuildIdRowEndLiteral() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
    End Function

    Private Function BuildAdminNameCellLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "        ")
    End Function

    Private Function BuildAdminNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literal As LiteralControl = BuildAdminNameCellLiteral()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    Private Function BuildAdminValueCellLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function BuildCheckBoxAdmin() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        CheckBoxAdmin = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxAdmin"
        checkBox.Text = "Server Admin"
        Return checkBox
    End Function

    Private Function BuildAdminValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literal As LiteralControl = BuildAdminValueCellLiteral()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        checkBox = BuildCheckBoxAdmin()
        parser.AddParsedSubObject(checkBox)
        Return cell
    End Function

    Private Sub BuildAdminCells(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = BuildAdminNameCell()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = BuildAdminValueCell()
        cells.Add(valueCell)
    End Sub

    Private Function BuildTRAdmin() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRAdmin = row
        row.ID = "TRAdmin"
        BuildAdminCells(row.Cells)
        Return row
    End Function

    Private Function BuildUserNameRowStartLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
    End Function

    Private Function BuildLabelUserName() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelUserName = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelUserName"
        label.EnableViewState = False
        label.Text = "Name:"
        Return label
    End Function

    Private Function BuildUserNameValueCellLiteral() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
    End Function

    Private Function BuildTextBoxUserName() As Global.SolneZa.SDK.Web.UI.TextBoxLabel
        Dim textBoxLabel As New Global.SolneZa.SDK.Web.UI.TextBoxLabel()
        TextBoxUserName = textBoxLabel
        textBoxLabel.ID = "TextBoxUserName"
        textBoxLabel.LabelSkinID = "Label"
        textBoxLabel.TextBoxSkinID = "TextBox"
        Return textBoxLabel
    End Function

    Private Function BuildUserNameRowEndLiteral() As LiteralControl
        Return New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    ")
    End Function

    Private Function BuildLabelPassword() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelPassword = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPassword"
        label.EnableViewState = False
        label.Text = "Password:"
        Return label
    End Function

    Private Function BuildPasswordNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = BuildLabelPassword()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    Private Function BuildTextBoxPassword() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxPassword = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxPassword"
        textBox.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        Return textBox
    End Function

    Private Function BuildPasswordValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = BuildTextBoxPassword()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(textBox)
        Return cell
    End Function

    Private Sub BuildPasswordCells(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = BuildPasswordNameCell()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = BuildPasswordValueCell()
        cells.Add(valueCell)
    End Sub

    Private Function BuildTRPassword() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRPassword = row
        row.ID = "TRPassword"
        BuildPasswordCells(row.Cells)
        Return row
    End Function

    Private Function BuildPasswordRowEndLiteral() As LiteralControl
        Return New LiteralControl("  " & vbCrLf & "    ")
    End Function

    Private Function BuildLabelDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDescription"
        label.EnableViewState = False
        label.Text = "Description:"
        Return label
    End Function

    Private Function BuildDescriptionNameCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim label As Global.SolneZa.SDK.Web.UI.Label = BuildLabelDescription()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(label)
        Return cell
    End Function

    Private Function BuildTextBoxDescription() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxDescription = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxDescription"
        Return textBox
    End Function

    Private Function BuildDescriptionValueCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox = BuildTextBoxDescription()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(textBox)
        Return cell
    End Function

    Private Sub BuildDescriptionCells(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = BuildDescriptionNameCell()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = BuildDescriptionValueCell()
        cells.Add(valueCell)
    End Sub

    Private Function BuildTRDescription() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRDescription = row
        row.ID = "TRDescription"
        BuildDescriptionCells(row.Cells)
        Return row
    End Function

    Private Function BuildButtonRowStartLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
    End Function

    Private Function BuildButtonSave() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonSave = button
        button.SkinID = "SaveButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonSave"
        button.Text = "Save"
        button.CommandName = "Update"
        Return button
    End Function

    Private Function BuildAfterSaveLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function BuildButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonDelete = button
        button.SkinID = "DeleteButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonDelete"
        button.Text = "Delete"
        button.CommandName = "Delete"
        Return button
    End Function

    Private Function BuildAfterDeleteLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "            ")
    End Function

    Private Function BuildButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonCancel = button
        button.SkinID = "CancelButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonCancel"
        button.Text = "Cancel"
        button.CommandName = "Cancel"
        Return button
    End Function

    Private Function BuildTableEndLiteral() As LiteralControl
        Return New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
    End Function

    Private Sub BuildControlTree(ByVal control As interface_gamehosting_usercontrols_grid_teamspeakuseredit_ascx)
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(BuildTableStartLiteral())
        parser.AddParsedSubObject(BuildLabelId())
        parser.AddParsedSubObject(BuildIdValueCellLiteral())
        parser.AddParsedSubObject(BuildLabelIdDisplay())
        parser.AddParsedSubObject(BuildIdRowEndLiteral())
        parser.AddParsedSubObject(BuildTRAdmin())
        parser.AddParsedSubObject(BuildUserNameRowStartLiteral())
        parser.AddParsedSubObject(BuildLabelUserName())
        parser.AddParsedSubObject(BuildUserNameValueCellLiteral())
        parser.AddParsedSubObject(BuildTextBoxUserName())
        parser.AddParsedSubObject(BuildUserNameRowEndLiteral())
        parser.AddParsedSubObject(BuildTRPassword())
        parser.AddParsedSubObject(BuildPasswordRowEndLiteral())
        parser.AddParsedSubObject(BuildTRDescription())
        parser.AddParsedSubObject(BuildButtonRowStartLiteral())
        parser.AddParsedSubObject(BuildButtonSave())
        parser.AddParsedSubObject(BuildAfterSaveLiteral())
        parser.AddParsedSubObject(BuildButtonDelete())
        parser.AddParsedSubObject(BuildAfterDeleteLiteral())
        parser.AddParsedSubObject(BuildButtonCancel())
        parser.AddParsedSubObject(BuildTableEndLiteral())
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
