' Captcha choice; None is zero, so an unset value means no captcha.
Namespace Security
    Public Enum CaptchaType
        None
        BuiltIn
        ReCaptcha
    End Enum
End Namespace
