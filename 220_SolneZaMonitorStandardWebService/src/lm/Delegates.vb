' Completed-event delegates of the licence-service client (lm/Reference.vb), in the form the
' web-reference generator gives them; their argument classes are in lm/Reference.vb.
Namespace lm

    Public Delegate Sub ServerLicenseUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As ServerLicenseUpdateCompletedEventArgs)

    Public Delegate Sub ServerLicenseUpdate1CompletedEventHandler(ByVal sender As Object, ByVal e As ServerLicenseUpdate1CompletedEventArgs)

End Namespace
