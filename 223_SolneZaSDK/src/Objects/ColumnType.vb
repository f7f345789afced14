' Grid column kind; plain Column is zero and so the default.
Namespace Objects
    Public Enum ColumnType
        Column
        HyperLink
        ItemTemplate
        CheckBox
        UserControl
    End Enum
End Namespace
