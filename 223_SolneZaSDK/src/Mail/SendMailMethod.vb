' Mail delivery route; Smtp is zero, so an unset field means Smtp.
Namespace Mail
    Public Enum SendMailMethod
        Smtp
        Http
    End Enum
End Namespace
