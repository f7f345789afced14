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
    ''' A user close is cancelled unless CloseButton set _completed, so only that button can close the
    ''' form; closes for shutdown, logoff or application exit go ahead.
    ''' </summary>
    Private Sub MessageDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If Not _completed AndAlso e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
        End If
    End Sub
End Class
