''' <summary>
''' Keeps typed key/value settings in an in-memory XML document whose root is a settings_list
''' element holding setting_item children with key, value and type attributes. Setters store the
''' value as text and an assembly-qualified type name. Getters resolve that type name and convert
''' the text back. Element looks up items and also refreshes the shared _node root reference that
''' setters append to, so it must run before any append. The whole content moves as one XML string
''' through LoadXml, ToString, files or IXmlSerializable. Writes and removals set _modified, and
''' loads and Reset leave it unchanged.
''' </summary>
<System.Serializable()> Public NotInheritable Class XmlField
    Inherits MarshalByRefObject
    Implements System.Xml.Serialization.IXmlSerializable
    Private _modified As Boolean = False
    Private _xmlDoc As New System.Xml.XmlDocument
    Private _node As System.Xml.XmlNode = Nothing
    ''' <summary>
    ''' DateTimes keep whole seconds only, with no fractional part or offset.
    ''' </summary>
    Private _dateTimeFormat As String = "yyyy-MM-ddTHH:mm:ss"
    Private _start_element As String = "settings_list"
    Private _key_element As String = "setting_item"
    Private _key_attribute As String = "key"
    ''' <summary>
    ''' Null or empty input gives a fresh empty skeleton, and other input goes through LoadXml,
    ''' where malformed XML throws XmlException.
    ''' </summary>
    Public Sub New(ByVal xml As String)
        If (String.IsNullOrEmpty(xml)) Then
            _xmlDoc.LoadXml(NewXml)
        Else
            [LoadXml](xml)
        End If
    End Sub
    Public Sub New()
        _xmlDoc.LoadXml(NewXml)
    End Sub
    Default Public Property Item(ByVal key As String) As Object
        Get
            Return GetValue(key)
        End Get
        Set(ByVal value As Object)
            SetValue(key, value)
        End Set
    End Property
    Public Function GetKeys() As System.Collections.Generic.List(Of String)
        Dim l As New System.Collections.Generic.List(Of [String])
        ' Throws NullReferenceException if the loaded document has no settings_list root.
        For Each n As System.Xml.XmlNode In _xmlDoc.SelectSingleNode(_start_element).ChildNodes
            l.Add(n.Attributes("key").Value)
        Next
        Return l
    End Function
    Public Function IsModified() As Boolean
        Return _modified
    End Function
    ''' <summary>
    ''' Swaps in an empty document; _node keeps pointing at the old root until the next Element
    ''' call.
    ''' </summary>
    Public Sub Reset()
        _xmlDoc.LoadXml(NewXml)
    End Sub
    Public Sub [LoadXml](ByVal xml As String)
        If (xml Is Nothing) Then
            xml = String.Empty
        End If
        ' Null and whitespace-only input both become the empty skeleton instead of an XML parse
        ' error.
        If (xml.Trim().Equals(String.Empty)) Then
            _xmlDoc.LoadXml(NewXml)
        Else
            _xmlDoc.LoadXml(xml)
        End If
    End Sub
    Private Function [NewXml]() As [String]
        Dim s As New System.IO.StringWriter()
        ' WriteStartDocument(True) adds standalone="yes", and Close ends the open root, so the
        ' result is a declaration plus an empty settings_list element.
        Dim x As New System.Xml.XmlTextWriter(s)
        x.Formatting = System.Xml.Formatting.Indented
        x.WriteStartDocument(True)
        x.WriteStartElement(_start_element)
        x.Flush()
        x.Close()
        Return s.ToString()
    End Function
    Public Sub SetValue(ByVal key As String, ByVal value As Object)
        If (value Is Nothing) Then
            Remove(key)
        Else
            ' The value's runtime type drives the formatting and the stored type name.
            SetTypedValue(key, value, value.[GetType]())
        End If
    End Sub
    Public Sub SetSerialized(ByVal key As String, ByVal value As Object)
        If (value Is Nothing) Then
            Remove(key)
        Else
            Dim v As [String] = Serializer.[Serialize](value)
            Dim e As System.Xml.XmlElement = Element(key)
            ' The type name stores only the assembly's simple name, except for mscorlib types,
            ' which keep the full assembly name. Type.GetType can later resolve either form.
            Dim a As [String] = value.[GetType]().Assembly.FullName.Split(New [Char]() {","c})(0)
            If a = "mscorlib" Then
                a = value.[GetType]().Assembly.FullName
            End If
            If (e IsNot Nothing) Then
                e.SetAttribute("value", v)
                e.SetAttribute("type", [String].Format("{0}, {1}", value.[GetType]().FullName, a))
            Else
                Dim n As System.Xml.XmlElement = _xmlDoc.CreateElement(_key_element)
                n.SetAttribute(_key_attribute, key)
                n.SetAttribute("value", v)
                n.SetAttribute("type", [String].Format("{0}, {1}", value.[GetType]().FullName, a))
                ' _node was refreshed by the Element call above, so the item is appended to the
                ' current root.
                _node.AppendChild(n)
            End If
            e = Nothing
            _modified = True
        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing when the key is absent, the stored value is empty or the root is missing. An
    ''' unresolvable type name raises TypeLoadException, which the bare Catch rethrows.
    ''' </summary>
    Public Function GetSerializedArray(ByVal key As String) As Object
        Try
            Dim e As System.Xml.XmlElement = Element(key)
            If (e IsNot Nothing) Then
                Dim type As System.Type = System.Type.[GetType](e.GetAttribute("type"), True)
                Dim v As [String] = e.GetAttribute("value")
                If (v IsNot Nothing AndAlso v <> [String].Empty) Then
                    Return Serializer.Deserialize(v, type)
                End If
            End If
        Catch ex As System.InvalidOperationException
        Catch
            Throw
        End Try
        Return Nothing
    End Function
    Private Function Element(ByVal key As String) As System.Xml.XmlElement
        ' Assigning _node here is a side effect the setters rely on.
        _node = _xmlDoc.SelectSingleNode(_start_element)
        If (_node Is Nothing) Then
            Throw New System.InvalidOperationException("Missing base node")
        End If
        Dim e As System.Xml.XmlElement = Nothing
        Try
            ' The key is spliced into the XPath inside single quotes, so a key containing an
            ' apostrophe makes an invalid expression. That error is swallowed and the key reads as
            ' absent.
            e = CType(_node.SelectSingleNode([String].Concat("child::", _key_element, "[attribute::", _key_attribute, "='", key, "']")), System.Xml.XmlElement)
        Catch
        End Try
        Return e
    End Function
    ''' <summary>
    ''' Returns Nothing rather than an empty array when there are no items.
    ''' </summary>
    Public Function GetKeyArray() As String()
        Dim array As [String]() = Nothing
        _node = _xmlDoc.SelectSingleNode(_start_element)
        For Each e As System.Xml.XmlElement In _node.ChildNodes
            If (array Is Nothing) Then
                ReDim array(0)
                array(0) = e.GetAttribute("key")
            Else
                ' The array grows by one each pass: with length 1, ReDim array(1) gives length 2
                ' and the key goes into index 1.
                ReDim Preserve array(array.Length)
                array(array.Length - 1) = e.GetAttribute("key")
            End If
        Next
        Return array
    End Function
    ''' <summary>
    ''' The type argument, not the value's runtime type, picks the formatting. Arrays, though, are
    ''' handed to SetSerialized, which records the runtime type.
    ''' </summary>
    Public Sub SetTypedValue(ByVal key As String, ByVal value As Object, ByVal type As System.Type)
        If (value Is Nothing) Then
            Remove(key)
            Return
        End If
        If (type.IsArray) Then
            SetSerialized(key, value)
            Return
        End If
        Dim e As System.Xml.XmlElement = Element(key)
        Dim s As [String] = Nothing
        If (type Is GetType(System.DateTime)) Then
            ' CDate needs a value convertible to Date and otherwise throws InvalidCastException.
            s = CDate(value).ToString(_dateTimeFormat, System.Globalization.CultureInfo.InvariantCulture.DateTimeFormat)
        Else
            ' ToString uses the current culture, and GetValueOrDefault parses with the current
            ' culture too. A Double 1.5 written as "1,5" reads back only under a comma-decimal
            ' culture.
            s = value.ToString()
        End If
        Dim a As [String] = type.Assembly.FullName.Split(New [Char]() {","c})(0)
        If a = "mscorlib" Then
            a = type.Assembly.FullName
        End If
        If (e IsNot Nothing) Then
            e.SetAttribute("value", s)
            e.SetAttribute("type", [String].Format("{0}, {1}", type.FullName, a))
        Else
            Dim n As System.Xml.XmlElement = _xmlDoc.CreateElement(_key_element)
            n.SetAttribute(_key_attribute, key)
            n.SetAttribute("value", s)
            n.SetAttribute("type", [String].Format("{0}, {1}", type.FullName, a))
            _node.AppendChild(n)
        End If
        e = Nothing
        _modified = True
    End Sub
    Public Function ContainsKey(ByVal key As String) As Boolean
        Try
            ' A missing root gives False; any other exception is rethrown.
            Return Element(key) IsNot Nothing
        Catch ex As System.InvalidOperationException
        Catch
            Throw
        End Try
        Return False
    End Function
    Public Function GetValue(ByVal key As String) As Object
        Return GetValueOrDefault(key, Nothing)
    End Function
    ''' <summary>
    ''' A missing key or missing root gives defaultValue. Type load errors, conversion errors and
    ''' the NotImplementedException thrown for DateTime and enum types pass through the bare Catch.
    ''' </summary>
    Public Function GetValueOrDefault(ByVal key As String, ByVal defaultValue As Object) As Object
        Try
            Dim e As System.Xml.XmlElement = Element(key)
            If (e IsNot Nothing) Then
                Dim type As System.Type = System.Type.[GetType](e.GetAttribute("type"), True)
                If (type.IsArray) Then
                    Return GetSerializedArray(key)
                End If
                If (type Is GetType(System.DateTime)) Then
                    Throw New System.NotImplementedException("Datetime return value not implemented, use GetDateTime instead.")
                End If
                Dim o As Object = Nothing
                If (type.IsEnum) Then
                    Throw New System.NotImplementedException("enum return value not implemented.")
                Else
                    If (Not type.IsGenericType) Then
                        ' Converts the stored text through String's IConvertible, so type
                        ' System.Int32 with value "42" yields the integer 42. Generic types skip
                        ' this and leave o as Nothing.
                        o = CType(e.GetAttribute("value"), System.IConvertible).ToType(type, Nothing)
                    End If
                End If
                ' An empty stored string counts as missing and returns defaultValue.
                If (type Is GetType(String)) Then
                    If ([String].IsNullOrEmpty(CStr(o))) Then
                        Return defaultValue
                    End If
                    Return o
                End If
                If (o Is Nothing) Then
                    Return defaultValue
                End If
                Return o
            End If
        Catch ex As System.InvalidOperationException
        Catch
            Throw
        End Try
        Return defaultValue
    End Function
    ''' <summary>
    ''' Any failure, including a missing root, is swallowed. _modified is set even when nothing was
    ''' removed.
    ''' </summary>
    Public Sub Remove(ByVal key As String)
        Try
            _node = _xmlDoc.SelectSingleNode(_start_element)
            Dim e As System.Xml.XmlElement = Element(key)
            If (e IsNot Nothing) Then
                _node.RemoveChild(e)
            End If
        Catch
        End Try
        _modified = True
    End Sub
    Public Overrides Function ToString() As String
        Dim s As New System.IO.StringWriter
        ' Saving through a StringWriter makes the declaration report utf-16 encoding.
        _xmlDoc.Save(s)
        s.Flush()
        Dim xml As [String] = s.ToString()
        s.Close()
        Return xml
    End Function
#Region "IXmlSerializable Members"
    Protected Function GetSchema() As System.Xml.Schema.XmlSchema
        Return Nothing
    End Function
    ''' <summary>
    ''' These explicit private implementations forward to the protected members, so the interface
    ''' methods do not widen the public surface.
    ''' </summary>
    Private Function GetSchemaX() As System.Xml.Schema.XmlSchema Implements System.Xml.Serialization.IXmlSerializable.GetSchema
        Return GetSchema()
    End Function
    Protected Sub ReadXml(ByVal reader As System.Xml.XmlReader)
        ' Reads the shape WriteXml produces: an XmlFile element whose XmlDoc child holds the whole
        ' document as escaped text.
        reader.ReadStartElement("XmlFile")
        [LoadXml](reader.ReadElementString("XmlDoc"))
        reader.ReadEndElement()
    End Sub
    Private Sub ReadXmlX(ByVal reader As System.Xml.XmlReader) Implements System.Xml.Serialization.IXmlSerializable.ReadXml
        ReadXml(reader)
    End Sub
    Protected Sub WriteXml(ByVal writer As System.Xml.XmlWriter)
        writer.WriteStartElement("XmlFile")
        ' The full document string is written as element text, so its markup is entity-escaped
        ' rather than nested.
        writer.WriteElementString("XmlDoc", ToString())
        writer.WriteEndElement()
    End Sub
    Private Sub WriteXmlX(ByVal writer As System.Xml.XmlWriter) Implements System.Xml.Serialization.IXmlSerializable.WriteXml
        WriteXml(writer)
    End Sub
#End Region
    Public Sub SaveToFile(ByVal path As String)
        Dim xml As String = ToString()
        ' WriteAllText replaces any existing file.
        System.IO.File.WriteAllText(path, xml)
    End Sub
    Public Sub LoadFromFile(ByVal path As String)
        ' The file is opened read-only while allowing other readers and writers, so a file another
        ' process holds open can still be loaded. A missing file throws FileNotFoundException.
        Using fs As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.ReadWrite)
            Using r As New System.IO.StreamReader(fs)
                Dim xml As String = r.ReadToEnd()
                [LoadXml](xml)
                r.Close()
            End Using
            fs.Close()
        End Using
    End Sub
End Class
