' Permission array plus a Source string; the array stays Nothing until assigned.
Namespace Security
    Public Structure GroupInfo
        Public Permissions() As PermissionInfo
        Public Source As String
    End Structure
End Namespace
