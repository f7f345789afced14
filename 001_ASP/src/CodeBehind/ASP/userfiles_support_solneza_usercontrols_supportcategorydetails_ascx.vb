Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of the support category edit form supportCategoryDetails.ascx (absent from the
    ''' source), built from its markup (126): the category's name with its required-field validator,
    ''' the sub-admin list, and the Apply, Delete and Cancel buttons.
    ''' </summary>
    Public Class userfiles_support_solneza_usercontrols_supportcategorydetails_ascx
        Inherits Global.Web.Support.SupportCategoryDetails

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/userfiles/support/solneza/userControls/supportCategoryDetails.ascx"
        End Sub

        Private Function NewLabel(id As String, text As String) As Global.SolneZa.SDK.Web.UI.Label
            Dim label As New Global.SolneZa.SDK.Web.UI.Label()
            label.SkinID = "Label"
            label.ApplyStyleSheetSkin(Me.Page)
            label.ID = id
            label.Text = text
            label.EnableViewState = False
            Return label
        End Function

        Private Function NewButton(id As String, text As String, command As String, skin As String) As Global.SolneZa.SDK.Web.UI.Button
            Dim button As New Global.SolneZa.SDK.Web.UI.Button()
            button.SkinID = skin
            button.ApplyStyleSheetSkin(Me.Page)
            button.ID = id
            button.Text = text
            button.CommandName = command
            button.AvailableInDemoMode = True
            Return button
        End Function

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim parser As IParserAccessor = Me
            Dim spacer As String = "<tr><td class=""SolneZa_VerticalSpacer"" colspan=""2""></td></tr>"
            parser.AddParsedSubObject(New LiteralControl("<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & spacer & "<tr><td class=""FieldName"">"))
            LabelCategoryName = NewLabel("LabelCategoryName", "Department Name:")
            parser.AddParsedSubObject(LabelCategoryName)
            parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
            TextBoxCategoryName = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxCategoryName", .SkinID = "TextBox"}
            TextBoxCategoryName.ApplyStyleSheetSkin(Me.Page)
            parser.AddParsedSubObject(TextBoxCategoryName)
            parser.AddParsedSubObject(New LiteralControl("<div class=""Validator"">"))
            RequiredFieldValidatorCategoryName = New Global.SolneZa.SDK.Web.UI.RequiredFieldValidator() With {
                .ID = "RequiredFieldValidatorCategoryName", .Display = System.Web.UI.WebControls.ValidatorDisplay.Dynamic, .ControlToValidate = "TextBoxCategoryName",
                .ValidationGroup = "Category", .ErrorMessage = "The category name is required.", .SetFocusOnError = True}
            parser.AddParsedSubObject(RequiredFieldValidatorCategoryName)
            parser.AddParsedSubObject(New LiteralControl("</div></td></tr><tr><td class=""FieldName Top"">"))
            LabelSubAdminAccess = NewLabel("LabelSubAdminAccess", "Sub Admin Access:")
            parser.AddParsedSubObject(LabelSubAdminAccess)
            parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue Top"">"))
            ListBoxSubAdminAccess = New Global.SolneZa.SDK.Web.UI.ListBox() With {.ID = "ListBoxSubAdminAccess", .SelectionMode = System.Web.UI.WebControls.ListSelectionMode.Multiple,
                .Rows = 8, .ToolTip = "Select the sub admins that have access to this department."}
            ListBoxSubAdminAccess.Style("min-width") = "300px"
            parser.AddParsedSubObject(ListBoxSubAdminAccess)
            parser.AddParsedSubObject(New LiteralControl("</td></tr><tr><td colspan=""2"" class=""Centered"">"))
            ButtonApply = NewButton("ButtonApply", "Apply", "Update", "OKButton")
            ButtonApply.ValidationGroup = "Category"
            parser.AddParsedSubObject(ButtonApply)
            ButtonDelete = NewButton("ButtonDelete", "Delete", "Delete", "DeleteButton")
            parser.AddParsedSubObject(ButtonDelete)
            ButtonCancel = NewButton("ButtonCancel", "Cancel", "Cancel", "CancelButton")
            parser.AddParsedSubObject(ButtonCancel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & spacer & "</table>"))
        End Sub

    End Class
End Namespace
