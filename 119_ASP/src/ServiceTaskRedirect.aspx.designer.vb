Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class interface_gamehosting_servicetaskredirect
End Class
End Namespace
