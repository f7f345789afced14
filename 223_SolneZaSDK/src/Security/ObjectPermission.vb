' Numbered 1 to 4, not powers of two, so Read Or Create equals Edit.
Namespace Security
    Public Enum ObjectPermission
        Read = 1
        Create
        Edit
        Delete
    End Enum
End Namespace
