' SMTP security setting with three choices; None is zero and so the default.
Namespace Mail
    Public Enum SecureSmtpMode
        None
        Implicit
        Explicit
    End Enum
End Namespace
