Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/GameHosting/UserControls/Grid/TeamSpeakTokenEdit.ascx (absent from
    ''' the source), built from its markup (139): the key, its type, server or channel group, channel
    ''' and description, and the Save, Delete and Cancel buttons.
    ''' </summary>
    Public Class interface_gamehosting_usercontrols_grid_teamspeaktokenedit_ascx
        Inherits Global.Web.GameHosting.TeamSpeakTokenEdit

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/Grid/TeamSpeakTokenEdit.ascx"
        End Sub

        Private Function NewLabel(id As String, Optional text As String = Nothing) As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            If text IsNot Nothing Then
                label.SkinID = "Label"
                label.ApplyStyleSheetSkin(Me.Page)
                label.EnableViewState = False
                label.Text = text
            End If
            label.ID = id
            Return label
        End Function

        Private Shared Function NewList(id As String) As Global.SolneZa.SDK.Web.UI.DropDownList
            Return New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = id, .DataTextField = "Name", .DataValueField = "Id"}
        End Function

        Private Function NewButton(id As String, skin As String, text As String, command As String) As Global.SolneZa.SDK.Web.UI.Button
            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            button.SkinID = skin
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = id
            button.Text = text
            button.CommandName = command
            Return button
        End Function

        Private Shared Function Row(name As Control, value As Control) As System.Web.UI.HtmlControls.HtmlTableRow
            Dim tr As New System.Web.UI.HtmlControls.HtmlTableRow()
            Dim nameCell As New System.Web.UI.HtmlControls.HtmlTableCell()
            nameCell.Attributes("class") = "FieldName"
            nameCell.Controls.Add(name)
            Dim valueCell As New System.Web.UI.HtmlControls.HtmlTableCell()
            valueCell.Attributes("class") = "FieldValue"
            valueCell.Controls.Add(value)
            tr.Cells.Add(nameCell)
            tr.Cells.Add(valueCell)
            Return tr
        End Function

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim parser As IParserAccessor = Me
            parser.AddParsedSubObject(New LiteralControl("<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" &
                "<tr><td class=""FieldName"">"))
            LabelToken = NewLabel("LabelToken", "Token:")
            parser.AddParsedSubObject(LabelToken)
            parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            LabelTokenDisplay = NewLabel("LabelTokenDisplay")
            parser.AddParsedSubObject(LabelTokenDisplay)
            parser.AddParsedSubObject(New LiteralControl("</td></tr><tr><td class=""FieldName"">"))
            LabelType = NewLabel("LabelType", "Type:")
            parser.AddParsedSubObject(LabelType)
            parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            DropDownListType = New Global.SolneZa.SDK.Web.UI.DropDownList() With {.ID = "DropDownListType", .AutoPostBack = True}
            DropDownListType.Style("height") = "22px"
            parser.AddParsedSubObject(DropDownListType)
            parser.AddParsedSubObject(New LiteralControl("</td></tr><tr><td class=""FieldName"">"))
            LabelGroup = NewLabel("LabelGroup", "Group:")
            parser.AddParsedSubObject(LabelGroup)
            parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            DropDownListServerGroup = NewList("DropDownListServerGroup")
            parser.AddParsedSubObject(DropDownListServerGroup)
            DropDownListChannelGroup = NewList("DropDownListChannelGroup")
            DropDownListChannelGroup.Visible = False
            parser.AddParsedSubObject(DropDownListChannelGroup)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>"))
            LabelChannel = NewLabel("LabelChannel", "Channel:")
            DropDownListChannel = NewList("DropDownListChannel")
            TRChannel = Row(LabelChannel, DropDownListChannel)
            TRChannel.ID = "TRChannel"
            parser.AddParsedSubObject(TRChannel)
            parser.AddParsedSubObject(New LiteralControl("<tr><td class=""FieldName"">"))
            LabelDescription = NewLabel("LabelDescription", "Description:")
            parser.AddParsedSubObject(LabelDescription)
            parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            TextBoxDescription = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxDescription", .SkinID = "TextBox"}
            TextBoxDescription.ApplyStyleSheetSkin(Me.Page)
            parser.AddParsedSubObject(TextBoxDescription)
            parser.AddParsedSubObject(New LiteralControl("</td></tr><tr><td colspan=""2"" class=""Centered"">"))
            ButtonSave = NewButton("ButtonSave", "SaveButton", "Save", "Update")
            parser.AddParsedSubObject(ButtonSave)
            ButtonDelete = NewButton("ButtonDelete", "DeleteButton", "Delete", "Delete")
            parser.AddParsedSubObject(ButtonDelete)
            ButtonCancel = NewButton("ButtonCancel", "CancelButton", "Cancel", "Cancel")
            parser.AddParsedSubObject(ButtonCancel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr></table>"))
        End Sub

    End Class
End Namespace
