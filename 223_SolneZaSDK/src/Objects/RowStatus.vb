' Row edit state from 0 to 3; NotModified is zero, the default.
Namespace Objects
    Public Enum RowStatus
        NotModified
        DataModified
        [New]
        NewModified
    End Enum
End Namespace
