Namespace Objects
    ''' <summary>
    ''' Column names of DatabaseField attributes as the database uses them. The attributes name the
    ''' columns plainly ("table.column"), so the name is given back as written, trimmed on request.
    ''' </summary>
    Friend NotInheritable Class AppDatabase
        Friend Shared Function GetValue(field As String, trim As Boolean) As Object
            If field Is Nothing Then Return Nothing
            Return If(trim, field.Trim(), field)
        End Function
    End Class
End Namespace
