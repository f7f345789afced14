Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/CheckBox.ascx (absent
    ''' from the source), built from its markup (192): three rows, the text and the on and off values.
    ''' </summary>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_checkbox_ascx
        Inherits Global.Web.Base.CheckBoxFormItem

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/CheckBox.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            LabelCheckBoxText = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelCheckBoxText", .SkinID = "Label", .Text = "Text:", .EnableViewState = False}
            TextBoxCheckBoxText = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxCheckBoxText", .SkinID = "TextBox", .ToolTip = "The text that will be to the right of the checkbox."}
            LabelOnValue = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelOnValue", .SkinID = "Label", .Text = "On Value:", .EnableViewState = False}
            TextBoxOnValue = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxOnValue", .SkinID = "TextBox", .ToolTip = "Specify the value used when the checkbox is checked."}
            LabelOffValue = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelOffValue", .SkinID = "Label", .Text = "Off Value:", .EnableViewState = False}
            TextBoxOffValue = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxOffValue", .SkinID = "TextBox", .ToolTip = "Specify the value used when the checkbox is not checked."}
            Dim parser As IParserAccessor = Me
            For Each row As Control() In New Control()() {New Control() {LabelCheckBoxText, TextBoxCheckBoxText}, New Control() {LabelOnValue, TextBoxOnValue}, New Control() {LabelOffValue, TextBoxOffValue}}
                parser.AddParsedSubObject(New LiteralControl("<tr><td class=""FieldName"">"))
                parser.AddParsedSubObject(row(0))
                parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
                parser.AddParsedSubObject(row(1))
                parser.AddParsedSubObject(New LiteralControl("</td></tr>"))
            Next
        End Sub

    End Class
End Namespace
