Namespace Models
    ''' <summary>
    ''' Base of the forms (view models) of the MVC modules; the modules' own bases add the copying
    ''' to and from stored objects.
    ''' </summary>
    Public Class BaseModel
    End Class
End Namespace
