' Groups grid edit options as a value type: a user control name, an object type and six Boolean
' flags.
Namespace WebGrid

    Public Structure GridUserControlEditSettings
        Public Enable As Boolean
        Public UserControl As String
        Public AutoInsert As Boolean
        Public AutoUpdate As Boolean
        Public AutoDelete As Boolean
        Public AutoEdit As Boolean
        Public AutoNew As Boolean
        Public ObjectType As Type
    End Structure

End Namespace
