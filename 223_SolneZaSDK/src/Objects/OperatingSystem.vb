' Target system: Any is zero, Windows 2, Linux 4; 1 and 3 are unnamed.
Namespace Objects
    Public Enum OperatingSystem
        Any
        Windows = 2
        Linux = 4
    End Enum
End Namespace
