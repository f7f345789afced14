Imports System.IO
Imports System.Xml.Serialization
Imports SolneZa.Helper
Imports System.Text
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Runtime.Serialization.Formatters

Namespace Misc
''' <summary>
''' utility class to convert xml to a object or object to xml.
''' </summary>
Public Class ObjectXml
    ''' <summary>
    ''' convert dictionary to xml
    ''' </summary>
    Public Shared Function DictionaryToXml(obj As IDictionary) As String
        'serialize the obj into a string.
        Dim sw As New StringWriter
        DictionarySerializer.Serialize(sw, obj)
        sw.Close()
        Return sw.ToString()
    End Function

    ''' <summary>
    ''' convert object to xml
    ''' </summary>
    Public Shared Function ObjectToXml(obj As Object) As String
        Dim x As New XmlSerializer(obj.GetType)

        'serialize the obj into a string.
        Dim sw As New StringWriter
        x.Serialize(sw, obj)
        sw.Close()
        Return sw.ToString()
    End Function

    ''' <summary>
    ''' convert xml to a object with type. the xml should be parsed as Object only.
    ''' </summary>
    Public Shared Function XmlToObject(xml As String, type As Type) As Object
        Dim sr As New StringReader(xml)

        Dim x As New XmlSerializer(type)
        Return x.Deserialize(sr)
    End Function

    ''' <summary>
    ''' convert xml to a dictionary of the given type.
    ''' </summary>
    Public Shared Function XmlToDictionary(xml As String, type As Type) As IDictionary
        Dim sr As New StringReader(xml)
        Dim obj As IDictionary = Activator.CreateInstance(type)
        DictionarySerializer.Deserialize(sr, obj)
        Return obj
    End Function

    ''' <summary>
    ''' convert Object to Soap
    ''' </summary>
    ''' <param name="Obj">Object to convert</param>
    ''' <returns>String</returns>
    Public Shared Function ObjectToSoap(Obj As Object) As String
        Dim strmSoap As New SoapFormatter()

        Dim strm As New MemoryStream()
        strmSoap.Serialize(strm, Obj)
        Return System.Text.Encoding.[Default].GetString(strm.ToArray())
    End Function

    ''' <summary>
    ''' Convert soap to Object
    ''' </summary>
    ''' <param name="Text">soap data</param>
    ''' <returns>Object</returns>
    Public Shared Function SoapToObject(Text As String) As Object

        Dim strmSoap As New SoapFormatter()
        strmSoap.FilterLevel = TypeFilterLevel.Low
        Dim strmRead As New MemoryStream()
        Dim bRead As Byte() = Encoding.[Default].GetBytes(Text)
        strmRead.Write(bRead, 0, bRead.Length)
        strmRead.Position = 0
        Return strmSoap.Deserialize(strmRead)
    End Function

End Class
End Namespace
