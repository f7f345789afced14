' Declares click and initialize handlers, both using the standard sender and EventArgs event
' signature.
Namespace UI

    Public Interface IPostBackMenuIconEventHandler

        Sub ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        Sub InitializeHandler(ByVal sender As Object, ByVal e As EventArgs)
    End Interface

End Namespace
