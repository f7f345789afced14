Imports System.IO
Imports System.Xml

Partial Friend NotInheritable Class PublicWebService

  ''' <summary>
  ''' The rest of the site-config editor: reads and writes the &lt;add key value&gt; entries under
  ''' the settings node, and saves the document back to its file.
  ''' </summary>
  Partial Private NotInheritable Class XmlSettingsFile

    Public Function GetValue(ByVal key As String) As String
      For Each node As XmlElement In _settingsNode.SelectNodes("add")
        If node.GetAttribute("key") = key Then Return node.GetAttribute("value")
      Next
      Return Nothing
    End Function

    Public Sub SetValue(ByVal key As String, ByVal value As String)
      For Each node As XmlElement In _settingsNode.SelectNodes("add")
        If node.GetAttribute("key") = key Then
          node.SetAttribute("value", value)
          Exit Sub
        End If
      Next
      Dim entry As XmlElement = _document.CreateElement("add")
      entry.SetAttribute("key", key)
      entry.SetAttribute("value", value)
      _settingsNode.AppendChild(entry)
    End Sub

    Public Sub RemoveValues(ByVal key As String)
      For Each node As XmlElement In _settingsNode.SelectNodes("add").Cast(Of XmlElement)().ToList()
        If node.GetAttribute("key") = key Then _settingsNode.RemoveChild(node)
      Next
    End Sub

    Public Sub Save()
      File.WriteAllText(_filePath, ToString())
    End Sub

  End Class

End Class
