' Completed-event delegates of the update-service client (um/UpdateManager_v1_0_0.vb), in the form
' the web-reference generator gives them; their argument classes are in um/Reference.vb.
Namespace um

    Public Delegate Sub GetAvailableUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableUpdatesCompletedEventArgs)

    Public Delegate Sub GetAvailableUpdates1CompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableUpdates1CompletedEventArgs)

    Public Delegate Sub GetUpdateDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateDetailsCompletedEventArgs)

    Public Delegate Sub GetUpdateDetails1CompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateDetails1CompletedEventArgs)

End Namespace
