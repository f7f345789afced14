Imports SolneZa.SDK.Objects

Public NotInheritable Class MessageDialog
    Private _completed As Boolean
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        _completed = True
        Close()
    End Sub

    ''' <summary>
    ''' Closing is cancelled unless CloseButton set _completed, so only that button can close the
    ''' form.
    ''' </summary>
    Private Sub MessageDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not _completed Then
            e.Cancel = True
        End If
    End Sub
End Class
