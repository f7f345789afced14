Imports System.Globalization
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' Writes a dictionary as XML (&lt;dictionary&gt;&lt;item&gt;&lt;key type=…&gt;…&lt;/key&gt;&lt;value type=…&gt;…) and reads it
''' back into a given dictionary. Strings, numbers, dates, Guids and enums are written as
''' invariant text; other values through XmlSerializer.
''' </summary>
Public NotInheritable Class DictionarySerializer

    Private Sub New()
    End Sub

    Public Shared Sub Serialize(writer As TextWriter, dictionary As IDictionary)
        Dim document As New XmlDocument()
        Dim root As XmlElement = document.CreateElement("dictionary")
        document.AppendChild(root)

        For Each entry As DictionaryEntry In dictionary
            Dim item As XmlElement = document.CreateElement("item")
            item.AppendChild(CreateValueElement(document, "key", entry.Key))
            item.AppendChild(CreateValueElement(document, "value", entry.Value))
            root.AppendChild(item)
        Next
        document.Save(writer)
    End Sub

    Public Shared Sub Deserialize(reader As TextReader, dictionary As IDictionary)
        Dim document As New XmlDocument()
        document.Load(reader)

        For Each item As XmlElement In document.SelectNodes("/dictionary/item")
            Dim key As Object = ReadValue(CType(item.SelectSingleNode("key"), XmlElement))
            dictionary(key) = ReadValue(CType(item.SelectSingleNode("value"), XmlElement))
        Next
    End Sub

    Private Shared Function CreateValueElement(document As XmlDocument, name As String, value As Object) As XmlElement
        Dim element As XmlElement = document.CreateElement(name)
        If value Is Nothing Then
            element.SetAttribute("null", "true")
            Return element
        End If

        Dim valueType As Type = value.GetType()
        element.SetAttribute("type", valueType.AssemblyQualifiedName)
        If IsSimple(valueType) Then
            If TypeOf value Is DateTime Then
                element.InnerText = DirectCast(value, DateTime).ToString("o", CultureInfo.InvariantCulture)
            Else
                element.InnerText = Convert.ToString(value, CultureInfo.InvariantCulture)
            End If
        Else
            Using text As New StringWriter(CultureInfo.InvariantCulture)
                Call New XmlSerializer(valueType).Serialize(text, value)
                element.InnerText = text.ToString()
            End Using
        End If
        Return element
    End Function

    Private Shared Function ReadValue(element As XmlElement) As Object
        If element Is Nothing OrElse element.GetAttribute("null") = "true" Then Return Nothing

        Dim valueType As Type = Type.GetType(element.GetAttribute("type"), True)
        Dim text As String = element.InnerText
        If valueType Is GetType(String) Then Return text
        If valueType Is GetType(DateTime) Then Return DateTime.Parse(text, CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind)
        If valueType Is GetType(Guid) Then Return New Guid(text)
        If valueType.IsEnum Then Return [Enum].Parse(valueType, text)
        If IsSimple(valueType) Then Return Convert.ChangeType(text, valueType, CultureInfo.InvariantCulture)

        Using reader As New StringReader(text)
            Return New XmlSerializer(valueType).Deserialize(reader)
        End Using
    End Function

    Private Shared Function IsSimple(valueType As Type) As Boolean
        Return valueType.IsPrimitive OrElse valueType.IsEnum OrElse valueType Is GetType(String) OrElse
               valueType Is GetType(DateTime) OrElse valueType Is GetType(Decimal) OrElse valueType Is GetType(Guid)
    End Function

End Class
