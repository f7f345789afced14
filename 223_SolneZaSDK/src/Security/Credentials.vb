Namespace Security

#Region "Credentials"

    ''' <summary>
    ''' Store other users credentials
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()>
    Public Class Credentials

        Public User As String
        Public Password As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal user As String, ByVal password As String)
            Me.User = user
            Me.Password = password
        End Sub

    End Class

#End Region

End Namespace
