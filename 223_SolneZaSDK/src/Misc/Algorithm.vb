' Hash algorithm choice; MD5 is zero, so an unset field means MD5.
Namespace Misc
    Public Enum Algorithm
        MD5
        SHA1
        SHA256
        SHA384
        SHA512
    End Enum
End Namespace
