Imports System.Text.RegularExpressions

Namespace Misc
    ''' <summary>
    ''' String helpers.
    ''' </summary>
    Public NotInheritable Class Strings

        ''' <summary>
        ''' The member of enumType named by value (case ignored).
        ''' </summary>
        Public Shared Function StringToEnum(value As String, enumType As Type) As Object
            Return [Enum].Parse(enumType, value, True)
        End Function

        ''' <summary>
        ''' Replaces every occurrence of oldValue, compared without case, with newValue.
        ''' </summary>
        Public Shared Function ReplaceCaseInsensitive(value As String, oldValue As String, newValue As String) As String
            If String.IsNullOrEmpty(value) OrElse String.IsNullOrEmpty(oldValue) Then Return value
            Return Regex.Replace(value, Regex.Escape(oldValue), (If(newValue, String.Empty)).Replace("$", "$$"), RegexOptions.IgnoreCase)
        End Function

    End Class
End Namespace
