Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/DynamicForms/FormBuilder/MultiSelectList.ascx
    ''' (absent from the source), built from its markup (072): the value type, sortable flag, join
    ''' characters and the item source control.
    ''' </summary>
    Public Class interface_base_usercontrols_dynamicforms_formbuilder_multiselectlist_ascx
        Inherits Global.Web.Base.MultiSelectListFormItem

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/DynamicForms/FormBuilder/MultiSelectList.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            LabelValueType = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelValueType", .SkinID = "Label", .Text = "Value Type:", .EnableViewState = False}
            RadioButtonValueNormal = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonValueNormal", .SkinID = "RadioButton", .Text = "Normal", .Checked = True, .GroupName = "ValueType"}
            RadioButtonValueNumericFlags = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonValueNumericFlags", .SkinID = "RadioButton", .Text = "Bit flags", .GroupName = "ValueType"}
            RadioButtonValueStringFlags = New Global.SolneZa.SDK.Web.UI.RadioButton() With {.ID = "RadioButtonValueStringFlags", .SkinID = "RadioButton", .Text = "String flags", .GroupName = "ValueType"}
            CheckBoxSortable = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxSortable", .SkinID = "CheckBox", .Text = "Sortable"}
            LabelJoinCharacters = New Global.SolneZa.SDK.Web.UI.Label() With {.ID = "LabelJoinCharacters", .SkinID = "Label", .Text = "Join Characters:", .EnableViewState = False}
            TextBoxJoinCharacters = New Global.SolneZa.SDK.Web.UI.TextBox() With {.ID = "TextBoxJoinCharacters", .Text = ", "}
            Dim itemSource As New interface_base_usercontrols_dynamicforms_formbuilder_common_itemsource_ascx()
            ItemSource1 = itemSource
            itemSource.InitializeAsUserControl(Me.Page)
            itemSource.ID = "ItemSource1"
            Dim parser As IParserAccessor = Me
            For Each row As Control() In New Control()() {New Control() {LabelValueType, RadioButtonValueNormal, RadioButtonValueNumericFlags, RadioButtonValueStringFlags},
                                                           New Control() {Nothing, CheckBoxSortable}, New Control() {LabelJoinCharacters, TextBoxJoinCharacters}}
                parser.AddParsedSubObject(New LiteralControl("<tr><td class=""FieldName"">"))
                If row(0) IsNot Nothing Then parser.AddParsedSubObject(row(0))
                parser.AddParsedSubObject(New LiteralControl("</td><td class=""FieldValue"">"))
                For i As Integer = 1 To row.Length - 1
                    parser.AddParsedSubObject(row(i))
                Next
                parser.AddParsedSubObject(New LiteralControl("</td></tr>"))
            Next
            parser.AddParsedSubObject(itemSource)
        End Sub

    End Class
End Namespace
