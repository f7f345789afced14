' Contract for building many mail messages from one template; GetVariables hands back default and
' custom variable lists through its ByRef parameters.
Imports SolneZa.SDK.Objects

Namespace Mail
    Public Interface IMassMailer
        Function GetMessages(ByVal sendCopyToSubUsers As Boolean, ByVal template As MailTemplate,
                             ByVal allowDuplicates As Boolean) As MailMessage()

        Sub GetVariables(ByRef defaultVariables As ObjectList, ByRef customVariables As ObjectList)

        Sub Initialize()
    End Interface
End Namespace
