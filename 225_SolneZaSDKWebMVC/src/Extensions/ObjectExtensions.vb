Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json

Namespace Extensions
    ''' <summary>
    ''' Copies values between a stored object (company info, mail settings, ...) and a form by
    ''' round-tripping through JSON, so matching property names link the two.
    ''' </summary>
    Public Module ObjectExtensions

        Private ReadOnly Settings As New JsonSerializerSettings With {.ReferenceLoopHandling = ReferenceLoopHandling.Ignore}

        ''' <summary>Copies the object's values onto the form and returns the form.</summary>
        <Extension()>
        Public Function PopulateModel(Of T)(source As Object, model As T) As T
            JsonConvert.PopulateObject(JsonConvert.SerializeObject(source, Settings), model, Settings)
            Return model
        End Function

        ''' <summary>Copies the form's values onto the object; properties the form lacks keep their values.</summary>
        <Extension()>
        Public Sub PopulateFromModel(target As Object, model As Object)
            JsonConvert.PopulateObject(JsonConvert.SerializeObject(model, Settings), target, Settings)
        End Sub

    End Module
End Namespace
