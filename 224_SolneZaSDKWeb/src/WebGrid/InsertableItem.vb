' Declares a single method that takes the inserted data item, typed only as Object.
Namespace WebGrid

    Public Interface InsertableItem
        Sub UpdateInsertedItem(ByVal dataItem As Object)

    End Interface

End Namespace
