Namespace Global.SolneZa.Language
    ''' <summary>
    ''' Names the resource designers use to find their translated texts.
    ''' </summary>
    Public Module Utilities
        ''' <summary>
        ''' The class name the translations are kept under: the designer's full type name, with
        ''' nested types joined by a dot.
        ''' </summary>
        Public Function GetClassName(fullName As String) As String
            Return fullName.Replace("+"c, "."c)
        End Function
    End Module
End Namespace
