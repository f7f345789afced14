' Declares a single method that takes the data item to update, typed only as Object.
Namespace WebGrid

    Public Interface UpdateableItem
        Sub UpdateItem(ByVal dataItem As Object)
    End Interface

End Namespace
