''' <summary>
''' Turns the values that XmlField stores as attributes into XML text and back.
''' </summary>
Friend NotInheritable Class Serializer

    Public Shared Function Serialize(value As Object) As String
        Dim writer As New IO.StringWriter(Globalization.CultureInfo.InvariantCulture)
        Dim xs As New Xml.Serialization.XmlSerializer(value.GetType())
        xs.Serialize(writer, value)
        Return writer.ToString()
    End Function

    Public Shared Function Deserialize(value As String, type As System.Type) As Object
        Dim xs As New Xml.Serialization.XmlSerializer(type)
        Using reader As New IO.StringReader(value)
            Return xs.Deserialize(reader)
        End Using
    End Function
End Class
