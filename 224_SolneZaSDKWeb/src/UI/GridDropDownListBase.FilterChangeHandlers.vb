Namespace UI

    Partial Public MustInherit Class GridDropDownListBase

        ''' <summary>
        ''' The list posts back on change (AutoPostBack); the grid reads the filter row's controls
        ''' through GetCurrentFilterValueFromControl when it applies its filters on that postback.
        ''' </summary>
        Private Sub dropDownListEnum_SelectedIndexChanged(sender As Object, e As EventArgs)
        End Sub

    End Class

    Partial Public Class GridCustomTemplate

        ''' <summary>
        ''' As for the drop-down filter: the text box posts back and the grid reads its text.
        ''' </summary>
        Private Sub textBoxName_TextChanged(sender As Object, e As EventArgs)
        End Sub

    End Class

End Namespace
