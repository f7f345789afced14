' Form item kinds with partly explicit values; 3 and 8 name no member, and CheckBox is 5.
Namespace Objects
    Public Enum DynamicFormItemType
        Header
        BlankRow
        TextBox = 2
        NumericTextBox = 4
        CheckBox
        ComboBox
        MultiSelectList
        RepeatSection = 9
        Label
        Slider
        Column
    End Enum
End Namespace
