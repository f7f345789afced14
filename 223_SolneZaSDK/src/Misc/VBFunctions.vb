' Provides two helpers named after Visual Basic functions: a numeric check and an inline
' conditional.
Namespace Misc
Public Class VBFunctions
    Public Shared Function IsNumeric(ByVal s As String) As Boolean
        If String.IsNullOrEmpty(s) Then
            Return False
        Else
            Dim result As Single
            ' The text is parsed as a Single with the current culture, so text valid in that
            ' culture, such as "1.5" or "-3", returns True.
            Return Single.TryParse(s, result)
        End If
    End Function

    ''' <summary>
    ''' The caller evaluates both parts before the call, whichever one is returned.
    ''' </summary>
    Public Shared Function Iif(ByVal expression As Boolean, ByVal truePart As Object, ByVal FalsePart As Object) As Object
        If (expression = True) Then
            Return truePart
        Else
            Return FalsePart
        End If
    End Function
End Class
End Namespace
