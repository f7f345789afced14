' Event arguments carrying the DynamicUserControl that was just created, exposed read-only through
' DynamicControl.
Namespace UI
    Public Class DynamicControlCreatedArgs
        Inherits EventArgs
        Private _control As DynamicUserControl
        Public Sub New(ByVal control As DynamicUserControl)
            Me._control = control
        End Sub

        Public ReadOnly Property DynamicControl As DynamicUserControl
            Get
                Return Me._control
            End Get
        End Property

    End Class
End Namespace
