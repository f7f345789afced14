Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Text
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Security

Namespace Database
    ''' <summary>
    ''' Keeps a set of named values as child elements under one root element of an in-memory
    ''' XmlDocument, and exposes them through typed getters and setters, an IDictionary(Of String,
    ''' Object) view and IXmlSerializable. Every read and write goes through getValueNode, which
    ''' finds the root, caches it in _node and finds the child whose key attribute matches; setters
    ''' then either rewrite that element's value and type attributes or append a new element to
    ''' _node. Whole documents move in and out as text through LoadXml and ToString, which depend on
    ''' a UTF-16 XML declaration. The file methods add optional encryption around that same text.
    ''' </summary>
    <Serializable>
    Public Class XmlField
        Inherits MarshalByRefObject
        Implements IXmlSerializable
        Implements IDictionary(Of String, Object)

        ''' <summary>
        ''' The only backing store: every key, value and type name lives in this document, so each
        ''' property below is rebuilt from it on every access rather than cached.
        ''' </summary>
        Private ReadOnly _xmlDoc As XmlDocument
        ''' <summary>
        ''' Root element cache, reassigned by getValueNode, GetNames and RemoveValue before use; the
        ''' setters append new elements to it, so they depend on getValueNode having run first in
        ''' the same call.
        ''' </summary>
        Private _node As XmlNode
        ''' <summary>
        ''' The invariant sortable pattern (yyyy'-'MM'-'dd'T'HH':'mm':'ss), used both to write and
        ''' to parse DateTime values; e.g. 5 March 2024 14:07:09.750 is stored as
        ''' "2024-03-05T14:07:09", so fractions of a second and DateTime.Kind are not kept.
        ''' </summary>
        Private ReadOnly _dateTimeFormat As String = CultureInfo.InvariantCulture.DateTimeFormat.SortableDateTimePattern

        ''' <summary>
        ''' Set to True by the setters and RemoveValue; no method here sets it back, so loading a
        ''' new document or calling Clear leaves it as it was.
        ''' </summary>
        Private _modified As Boolean = False

        ''' <summary>
        ''' Name of the root element that CreateDocument writes and that Keys, getValueNode,
        ''' GetNames and RemoveValue look up.
        ''' </summary>
        Private ReadOnly _start_element As String = Encoding.Unicode.GetString(
            Convert.FromBase64String("QwBvAG4AdABlAHgAdAA="))

        ''' <summary>
        ''' Element name given to each stored entry.
        ''' </summary>
        Private ReadOnly _key_element As String = Encoding.Unicode.GetString(
            Convert.FromBase64String("VgBhAGwAdQBlAA=="))

        ''' <summary>
        ''' Attribute on each entry element that holds its key; Keys and GetNames read an attribute
        ''' from the same encoded text.
        ''' </summary>
        Private ReadOnly _key_attribute As String = Encoding.Unicode.GetString(
            Convert.FromBase64String("QwBvAGwAdQBtAG4ATgBhAG0AZQA="))

        ''' <summary>
        ''' An empty or null docData yields a fresh empty document; any other text goes through
        ''' LoadXml, which can still fall back to an empty document.
        ''' </summary>
        Public Sub New(ByVal docData As String)
            _xmlDoc = New XmlDocument()
            If String.IsNullOrEmpty(docData) Then
                _xmlDoc.LoadXml(CreateDocument())
            Else
                LoadXml(docData)
            End If
        End Sub

        Public Sub New()
            _xmlDoc = New XmlDocument()
            _xmlDoc.LoadXml(CreateDocument())
        End Sub

        ''' <summary>
        ''' Builds a new Dictionary on every call by reading each key through the default property,
        ''' so each value costs one XPath lookup plus a type conversion, and the caller gets a
        ''' snapshot that later changes don't affect.
        ''' </summary>
        Public Overridable ReadOnly Property Values As Dictionary(Of String, [Object])
            Get
                Dim xValues As New Dictionary(Of String, [Object])()

                ' Keys is read once here; the loop then calls GetValue, which converts each stored
                ' string back to its recorded type.
                For Each key As String In Keys
                    xValues.Add(key, Me(key))
                Next

                Return xValues
            End Get
        End Property

        ''' <summary>
        ''' Returns the key attribute of every child of the root, in document order, as a new list;
        ''' Count, ContainsKey and Contains all rebuild this list on each call.
        ''' </summary>
        Public Overridable ReadOnly Property Keys As List(Of String)
            Get
                Dim ls As New List(Of String)()

                For Each node As XmlNode In _xmlDoc.SelectSingleNode(_start_element).ChildNodes
                    ls.Add(node.Attributes(Encoding.Unicode.GetString(
                            Convert.FromBase64String(
                                "QwBvAGwAdQBtAG4ATgBhAG0AZQA="))).Value)
                Next

                Return ls
            End Get
        End Property

        Public ReadOnly Property Modified As Boolean
            Get
                Return _modified
            End Get
        End Property

        Public ReadOnly Property Count As Integer Implements ICollection(Of KeyValuePair(Of String, [Object])).Count
            Get
                ' Counts the root's children by building the full key list, so its cost grows with
                ' the number of entries.
                Return Keys.Count
            End Get
        End Property

        Public ReadOnly Property IsReadOnly As Boolean _
            Implements ICollection(Of KeyValuePair(Of String, Object)).IsReadOnly
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Reads go through the conversion logic in GetValue(key, Nothing), so an absent key gives
        ''' Nothing; writing Nothing removes the key.
        ''' </summary>
        Default Public Property Item(ByVal key As String) As [Object] _
            Implements IDictionary(Of String, [Object]).Item
            Get
                Return GetValue(key)
            End Get
            Set(ByVal value As [Object])
                SetValue(key, value)
            End Set
        End Property

        ''' <summary>
        ''' Explicit interface member that hands out the List from Keys, so callers of
        ''' IDictionary.Keys get a copy that does not track later changes.
        ''' </summary>
        Private ReadOnly Property Keys1 As ICollection(Of String) Implements IDictionary(Of String, Object).Keys
            Get
                Return Keys
            End Get
        End Property

        ''' <summary>
        ''' Exposes the converted values of a freshly built snapshot, in the same order as Keys.
        ''' </summary>
        Private ReadOnly Property Values1 As ICollection(Of [Object]) Implements IDictionary(Of String, Object).Values
            Get
                Return Values.Values
            End Get
        End Property

        Public Sub Clear()
            ' Replaces the whole document with an empty root; the Modified flag is not touched
            ' here.
            _xmlDoc.LoadXml(CreateDocument())
        End Sub

#Region "IXmlSerializable XML Reader / Writer code"

        ''' <summary>
        ''' No schema is offered; IXmlSerializable allows Nothing here.
        ''' </summary>
        Protected Function GetSchema() As XmlSchema Implements IXmlSerializable.GetSchema
            Return Nothing
        End Function

        Protected Sub ReadXml(ByVal reader As XmlReader) Implements IXmlSerializable.ReadXml
            ' Advances the reader one node before expecting the element written by WriteXml; the
            ' steps below must match WriteXml's order exactly, because ReadStartElement and
            ' ReadEndElement throw on any other node.
            reader.Read()
            reader.ReadStartElement(Encoding.Unicode.GetString(Convert.FromBase64String("aQB0AGUAbQA=")))
            ' The inner element's text is the whole document as produced by ToString, so it is
            ' handed to LoadXml, which also enforces the UTF-16 declaration check.
            LoadXml(reader.ReadElementString(Encoding.Unicode.GetString(Convert.FromBase64String("ZABvAGMARABhAHQAYQA="))))
            reader.ReadEndElement()
        End Sub

        Protected Sub WriteXml(ByVal writer As XmlWriter) Implements IXmlSerializable.WriteXml
            ' Writes the document text as the string content of a single child element, so the
            ' XmlWriter escapes its markup rather than nesting it.
            writer.WriteStartElement(Encoding.Unicode.GetString(Convert.FromBase64String("aQB0AGUAbQA=")))
            writer.WriteElementString(Encoding.Unicode.GetString(Convert.FromBase64String("ZABvAGMARABhAHQAYQA=")), ToString())
            writer.WriteEndElement()
        End Sub

#End Region

        Public Sub LoadXml(ByVal docData As String)
            ' Null is treated as empty so that the checks below can run without a null guard.
            If docData Is Nothing Then
                docData = String.Empty
            End If

            ' Make sure we have a document
            If (docData.Trim().Equals(String.Empty)) OrElse
               (Not docData.StartsWith("<?xml version=""1.0"" encoding=""utf-16""", StringComparison.OrdinalIgnoreCase)) Then
                ' Input that is blank or lacks the UTF-16 declaration is quietly replaced by an
                ' empty document and raises no error. The prefix test runs on the untrimmed text,
                ' so leading whitespace before the declaration also leads here, while text from
                ' ToString passes because StringWriter reports UTF-16.
                _xmlDoc.LoadXml(CreateDocument())
            Else
                Try
                    ' Only well-formed XML replaces the current document; XmlDocument.LoadXml
                    ' throws on malformed input, which is turned into the generic exception below.
                    _xmlDoc.LoadXml(docData.Trim())
                Catch
                    ' The parse error is not passed on as an inner exception, so its details are
                    ' lost to the caller.
                    Throw New Exception(Encoding.Unicode.GetString(
                        Convert.FromBase64String(
                            "VABoAGUAIABYAG0AbABGAGkAZQBsAGQAIABjAG8AbQBtAGEAbgBkACAAcgBlAGMAZQBpAHYAZQBkACAAYQBuACAAaQBuAHYAYQBsAGkAZAAgAFgATQBMACAAZABvAGMAdQBtAGUAbgB0ACEAIABQAGwAZQBhAHMAZQAgAGMAaABlAGMAawAgAHQAaABlACAAWABtAGwARgBpAGUAbABkACAAZABvAGMAdQBtAGUAbgB0AGEAdABpAG8AbgAgAGYAbwByACAAdABoAGUAIABjAG8AcgByAGUAYwB0ACAAdQBzAGEAZwBlAC4A")))
                End Try
            End If
        End Sub

        Private Function CreateDocument() As String
            ' StringWriter reports UTF-16 as its encoding, so the declaration written below names
            ' utf-16, which is the form LoadXml insists on.
            Dim stringWriter As New StringWriter()
            Dim xmlWriter As New XmlTextWriter(stringWriter) With {
                .Formatting = Formatting.Indented
            }
            ' Writes an XML declaration with standalone="yes" before the root element.
            xmlWriter.WriteStartDocument(True)
            xmlWriter.WriteStartElement(_start_element)
            xmlWriter.Flush()
            ' Closing the writer ends the open root element, so the result is a declaration plus
            ' an empty root.
            xmlWriter.Close()
            Return stringWriter.ToString()
        End Function

        Public Overridable Sub SetValue(ByVal key As String, ByVal value As [Object])
            ' A null value has no type to record, so setting Nothing means deleting the key.
            If value Is Nothing Then
                RemoveValue(key)
                Return
            End If

            ' Uses the runtime type of the value, which is then stored in the entry's type
            ' attribute and read back by GetValue.
            SetValue(key, value, value.[GetType]())
        End Sub

        ''' <summary>
        '''     Sets the value of an object.
        ''' </summary>
        ''' <param name="key">The key to save on.</param>
        ''' <param name="value">The value to save.  This value must be serializable.</param>
        Public Overridable Sub SetObject(ByVal key As String, ByVal value As [Object])
            If value Is Nothing Then
                RemoveValue(key)
                Return
            End If

            ' The serialized text goes into a single attribute of the entry element, so
            ' XmlElement.SetAttribute takes care of escaping any markup it contains.
            Dim valueData As String = ObjectXml.ObjectToXml(value)
            ' Also sets _node to the root, which the Else branch below needs for AppendChild.
            Dim valueNode As XmlElement = getValueNode(key)

            ' Takes the text before the first comma of the assembly's full name, its simple name,
            ' so version, culture and key are not stored.
            Dim tpAssemblyName As String = value.[GetType]().Assembly.FullName.Split(Convert.ToChar(","))(0)

            If (tpAssemblyName = Encoding.Unicode.GetString(
                                     Convert.FromBase64String("TQBpAG4AaQBtAGEAbABGAGkAbABlAA=="))) Then
                ' For an assembly whose simple name equals one encoded constant, the full name is
                ' kept so that exact assembly can be resolved again.
                tpAssemblyName = value.[GetType]().Assembly.FullName
            End If

            If valueNode IsNot Nothing Then
                ' Updating the existing element keeps its position among its siblings and avoids a
                ' duplicate key.
                valueNode.SetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")),
                                       valueData)
                ' The type attribute combines the type's full name and the chosen assembly name
                ' through an encoded format string; GetObject and GetValue later pass it to
                ' Type.GetType.
                valueNode.SetAttribute(
                    Encoding.Unicode.GetString(Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")),
                    String.Format(Encoding.Unicode.GetString(
                        Convert.FromBase64String("ewAwAH0ALAAgAHsAMQB9AA==")), value.[GetType]().FullName,
                        tpAssemblyName))
            Else
                ' New entries are appended at the end of the root, so key order reflects the order
                ' in which keys were first set.
                Dim node As XmlElement = _xmlDoc.CreateElement(_key_element)
                node.SetAttribute(_key_attribute, key)
                node.SetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")), valueData)
                node.SetAttribute(
                    Encoding.Unicode.GetString(Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")),
                    String.Format(Encoding.Unicode.GetString(
                        Convert.FromBase64String("ewAwAH0ALAAgAHsAMQB9AA==")), value.[GetType]().FullName,
                        tpAssemblyName))
                _node.AppendChild(node)
            End If

            valueNode = Nothing
            _modified = True
        End Sub

        ''' <summary>
        '''     Gets an object.
        ''' </summary>
        ''' <param name="key">The key to retrieve.</param>
        ''' <returns>The value of the object.</returns>
        Public Function GetObject(ByVal key As String) As [Object]
            Try
                Dim valueNode As XmlElement = getValueNode(key)
                If valueNode IsNot Nothing Then
                    ' Reads the type attribute written by a setter.
                    Dim vNode As String = valueNode.GetAttribute(
                        Encoding.Unicode.GetString(
                            Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")))
                    ' throwOnError is True, so a type name that cannot be resolved raises an
                    ' exception that the last Catch rethrows rather than giving Nothing.
                    Dim vType As Type = Type.[GetType](vNode, True)

                    Dim vData As String =
                            valueNode.GetAttribute(
                                Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")))
                    ' An empty data attribute gives Nothing instead of an attempt to deserialize
                    ' empty text.
                    If vData IsNot Nothing AndAlso Not vData = String.Empty Then
                        Return ObjectXml.XmlToObject(vData, vType)
                    End If
                End If
            Catch ex As InvalidOperationException
                ' do nothing
            Catch ex As Exception
                Throw
            End Try

            Return Nothing
        End Function

        ''' <summary>
        '''     Sets a value in the region.
        ''' </summary>
        ''' <param name="key">The shared key in the region.</param>
        ''' <param name="value">The value to save.  This value serializable.</param>
        Public Sub SetDictionary(ByVal key As String, ByVal value As [Object])
            ' The value must implement IDictionary; anything else makes the CType cast throw
            ' before the document changes.
            Dim valueData As String = ObjectXml.DictionaryToXml(CType(value, IDictionary))
            Dim valueNode As XmlElement = getValueNode(key)

            ' Same assembly-name rule as SetObject: the simple name, or the full name for the one
            ' encoded assembly.
            Dim tpAssemblyName As String = value.[GetType]().Assembly.FullName.Split(Convert.ToChar(","))(0)

            If (tpAssemblyName = Encoding.Unicode.GetString(
                                     Convert.FromBase64String("TQBpAG4AaQBtAGEAbABGAGkAbABlAA=="))) Then
                tpAssemblyName = value.[GetType]().Assembly.FullName
            End If

            ' An existing entry is rewritten in place; otherwise a new one is appended to _node,
            ' which getValueNode has just set.
            If valueNode IsNot Nothing Then
                valueNode.SetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")),
                                       valueData)
                valueNode.SetAttribute(
                    Encoding.Unicode.GetString(Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")),
                    String.Format(Encoding.Unicode.GetString(
                        Convert.FromBase64String("ewAwAH0ALAAgAHsAMQB9AA==")), value.[GetType]().FullName,
                        tpAssemblyName))
            Else
                Dim node As XmlElement = _xmlDoc.CreateElement(_key_element)
                node.SetAttribute(_key_attribute, key)
                node.SetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")), valueData)
                node.SetAttribute(
                    Encoding.Unicode.GetString(Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")),
                    String.Format(Encoding.Unicode.GetString(
                        Convert.FromBase64String("ewAwAH0ALAAgAHsAMQB9AA==")), value.[GetType]().FullName,
                        tpAssemblyName))
                _node.AppendChild(node)
            End If
            valueNode = Nothing
            _modified = True
        End Sub

        ''' <summary>
        '''     Gets a dictionary object.
        ''' </summary>
        ''' <param name="key">The key of the object to get.</param>
        ''' <returns>The saved dictionary object.</returns>
        Public Function GetDictionary(ByVal key As String) As IDictionary
            Try
                Dim valueNode As XmlElement = getValueNode(key)
                If valueNode IsNot Nothing Then
                    Dim vNode As String = valueNode.GetAttribute(
                        Encoding.Unicode.GetString(
                            Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")))
                    ' Unlike GetObject, type resolution here does not throw, so an unresolvable
                    ' type name passes Nothing on to ObjectXml.XmlToDictionary.
                    Dim vType As Type = Type.[GetType](vNode)

                    Dim vData As String =
                            valueNode.GetAttribute(
                                Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")))
                    ' Empty or missing data gives Nothing.
                    If vData IsNot Nothing AndAlso Not vData = String.Empty Then
                        Return ObjectXml.XmlToDictionary(vData, vType)
                    End If
                End If
            Catch ex As InvalidOperationException
                ' do nothing
            Catch ex As Exception
                Throw
            End Try

            Return Nothing
        End Function

        Private Function getValueNode(ByVal key As String) As XmlElement
            ' Refreshes the root cache on every lookup, because LoadXml and Clear replace the
            ' document without updating _node.
            _node = _xmlDoc.SelectSingleNode(_start_element)
            If _node Is Nothing Then
                ' This exception type is what GetValue, GetObject, GetDictionary and HasValue
                ' catch and turn into their default or empty results.
                Throw New InvalidOperationException(
                    Encoding.Unicode.GetString(
                        Convert.FromBase64String(
                            "VABoAGUAIABYAG0AbABGAGkAZQBsAGQAIABoAGEAZABuACcAdAAgAGIAZQBlAG4AIABwAHIAbwBwAGUAcgBsAHkAIABpAG4AaQB0AGkAYQBsAGkAegBlAGQALgA=")))
            End If

            Dim element As XmlElement = Nothing

            Try
                ' The "//" path searches the whole document for a key element whose key attribute
                ' equals the key. The key is placed between double quotes in the XPath, so a key
                ' containing a double quote gives an invalid expression; the Catch below then
                ' leaves element as Nothing, as if the key were absent.
                element = DirectCast(_node.SelectSingleNode("//" + _key_element + "[@" + _key_attribute + "=""" + key + """]"), XmlElement)
            Catch
            End Try

            Return element
        End Function

        ''' <summary>
        ''' Returns the key attribute of each child of the root, in document order; with no entries
        ''' it returns Nothing instead of an empty array.
        ''' </summary>
        Public Function GetNames() As String()
            Dim names As String() = Nothing
            _node = _xmlDoc.SelectSingleNode(_start_element)
            ' Each child is cast to XmlElement by the loop, so the root is expected to hold only
            ' entry elements.
            For Each node As XmlElement In _node.ChildNodes
                If names Is Nothing Then
                    ' The first name creates a one-element array.
                    ReDim names(0)
                    names(0) = node.GetAttribute(Encoding.Unicode.GetString(
                        Convert.FromBase64String("QwBvAGwAdQBtAG4ATgBhAG0AZQA=")))
                Else
                    ' Grows the array by one each time: with 2 names, Length is 2, ReDim Preserve
                    ' names(2) gives indexes 0 to 2, and the new name goes in index 2.
                    ReDim Preserve names(names.Length)
                    names(names.Length - 1) = node.GetAttribute(Encoding.Unicode.GetString(
                        Convert.FromBase64String("QwBvAGwAdQBtAG4ATgBhAG0AZQA=")))
                End If
            Next
            Return names
        End Function

        ''' <summary>
        '''     Sets the value for a key.  Removes the value if it is Nothing.
        ''' </summary>
        ''' <param name="key">The key to save on.</param>
        ''' <param name="value">The value of the key.</param>
        Public Sub SetValue(ByVal key As String, ByVal value As [Object], ByVal valueType As Type)
            If value Is Nothing Then
                RemoveValue(key)
                Return
            End If
            ' Arrays have no useful ToString form, so they are stored as serialized objects;
            ' GetValue sees IsArray on the stored type and routes back through GetObject.
            If valueType.IsArray Then
                SetObject(key, value)
                Return
            End If

            Dim valueNode As XmlElement = getValueNode(key)
            Dim tmpData As String = Nothing
            If valueType Is GetType(DateTime) Then
                ' DateTime is written with the invariant sortable pattern so that GetValue can
                ' parse it with that same pattern whatever the current culture.
                tmpData = CDate(value).ToString(_dateTimeFormat, CultureInfo.InvariantCulture.DateTimeFormat)
            Else
                ' All other types are stored as their ToString text, which GetValue must later
                ' turn back into the recorded type; enums store their name and are read back
                ' through StringToEnum.
                tmpData = value.ToString()
            End If

            ' Uses the passed valueType, not value.GetType(), so the recorded type can differ from
            ' the runtime type of the value.
            Dim tpAssemblyName As String = valueType.Assembly.FullName.Split(Convert.ToChar(","))(0)

            If (tpAssemblyName = Encoding.Unicode.GetString(
                                     Convert.FromBase64String("TQBpAG4AaQBtAGEAbABGAGkAbABlAA=="))) Then
                tpAssemblyName = valueType.Assembly.FullName
            End If

            Dim node As XmlElement
            If valueNode IsNot Nothing Then
                valueNode.SetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")),
                                       tmpData)
                valueNode.SetAttribute(
                    Encoding.Unicode.GetString(Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")),
                    String.Format(Encoding.Unicode.GetString(
                        Convert.FromBase64String("ewAwAH0ALAAgAHsAMQB9AA==")), valueType.FullName,
                        tpAssemblyName))
            Else
                node = _xmlDoc.CreateElement(_key_element)
                node.SetAttribute(_key_attribute, key)
                node.SetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")), tmpData)
                node.SetAttribute(
                    Encoding.Unicode.GetString(Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA=")),
                    String.Format(Encoding.Unicode.GetString(
                        Convert.FromBase64String("ewAwAH0ALAAgAHsAMQB9AA==")), valueType.FullName,
                        tpAssemblyName))
                ' _node was set by the getValueNode call above; new entries are appended at the
                ' end of the root.
                _node.AppendChild(node)
            End If

            valueNode = Nothing
            _modified = True
        End Sub

        ''' <summary>
        '''     Checks if the value node exists.
        ''' </summary>
        ''' <param name="key">The key.</param>
        ''' <returns>If the value node exists.</returns>
        Public Function HasValue(ByVal key As String) As Boolean
            Try
                ' True only when a matching element exists; a document without a root gives False
                ' through the InvalidOperationException catch, while other errors are rethrown.
                Return Not getValueNode(key) Is Nothing
            Catch ex As InvalidOperationException
            Catch ex As Exception
                Throw
            End Try

            Return False
        End Function

        ''' <summary>
        '''     Gets a value from the document.
        ''' </summary>
        ''' <param name="key">The key to get.</param>
        ''' <returns>The value of the key.</returns>
        Public Function GetValue(ByVal key As String) As [Object]
            Return GetValue(key, Nothing)
        End Function

        ''' <summary>Gets a value from the document converted to T (T's default when the key is absent).</summary>
        Public Function GetValue(Of T)(ByVal key As String) As T
            ' An absent key gives Nothing, which CType turns into T's default value, e.g. 0 for
            ' Integer.
            Return CType(GetValue(key, Nothing), T)
        End Function

        ''' <summary>
        '''     Gets a value from the document.
        ''' </summary>
        ''' <param name="key">The key to get.</param>
        ''' <param name="defaultValue">The default value if nothing is in the key.</param>
        ''' <returns>The value of the key.</returns>
        Public Function GetValue(ByVal key As String, ByVal defaultValue As [Object]) As [Object]
            Try
                ' Throws InvalidOperationException when there is no root, which the outer Catch
                ' turns into defaultValue.
                Dim valueNode As XmlElement = getValueNode(key)

                If valueNode IsNot Nothing Then
                    ' Value exists
                    Dim vType As Type = Type.[GetType](
                        valueNode.GetAttribute(
                            Encoding.Unicode.GetString(
                                Convert.FromBase64String("dAB5AHAAZQBBAHMAcwBlAG0AYgBsAHkATgBhAG0AZQA="))), True)
                    ' Array entries were stored through SetObject, so they are deserialized the
                    ' same way.
                    If vType.IsArray Then
                        Return GetObject(key)
                    End If

                    If vType Is GetType(DateTime) Then
                        Dim dt As Object =
                                Dates.ParseDateTime(
                                    valueNode.GetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA==")
                                        )), _dateTimeFormat)
                        ' A date that Dates.ParseDateTime returns as Nothing yields the caller's
                        ' default.
                        If dt Is Nothing Then
                            Return defaultValue
                        Else
                            Return dt
                        End If
                    End If

                    Dim result As [Object] = Nothing

                    ' Enum values were stored by name, so they are converted back through
                    ' Misc.Strings.StringToEnum instead of IConvertible.
                    If vType.IsEnum Then
                        result =
                            Misc.Strings.StringToEnum(
                                valueNode.GetAttribute(Encoding.Unicode.GetString(
                                    Convert.FromBase64String("dgBhAGwAdQBlAA=="))),
                                vType)
                    ElseIf Not vType.IsGenericType Then
                        ' The stored text is a String, whose IConvertible.ToType converts to the
                        ' recorded type with no format provider; e.g. "42" with a recorded
                        ' System.Int32 type comes back as the Integer 42.
                        Try
                            ' Handle Convertable types
                            result =
                                DirectCast(
                                    valueNode.GetAttribute(Encoding.Unicode.GetString(Convert.FromBase64String("dgBhAGwAdQBlAA=="))),
                                    IConvertible).ToType(vType, Nothing)
                        Catch ex As Exception
                            If Not valueNode.GetAttribute(Encoding.Unicode.GetString(
                                Convert.FromBase64String("dgBhAGwAdQBlAA=="))) Is Nothing Then
                                ' A failed conversion is logged and defaultValue is returned
                                ' instead of the error being raised.
                                LogManager.WriteError(New Exception(
                                    String.Format(Encoding.Unicode.GetString(
                                        Convert.FromBase64String("VQBuAGEAYgBsAGUAIAB0AG8AIABjAG8AbgB2AGUAcgB0ACAAewAwAH0AIAB0AG8AIAB7ADEAfQAuACAARQByAHIAbwByADoAIAB7ADIAfQA=")),
                                        valueNode.GetAttribute(Encoding.Unicode.GetString(
                                            Convert.FromBase64String("dgBhAGwAdQBlAA==")
                                            )), vType.[GetType]().ToString(), ex.Message), ex))
                            End If

                            Return defaultValue
                        End Try
                    End If

                    ' Generic types skip both conversions above and so leave result as Nothing,
                    ' which gives defaultValue here.
                    If result Is Nothing Then
                        Return defaultValue
                    Else
                        Return result
                    End If
                End If
            Catch ex As InvalidOperationException
            Catch ex As Exception
                ' For one encoded key name, other failures return 0 instead of throwing.
                If key = Encoding.Unicode.GetString(Convert.FromBase64String("TQBhAGoAbwByAA==")) Then
                    Return 0
                End If

                ' Other failures, such as a type name that cannot be resolved, are wrapped in a
                ' new exception whose message includes the key, with the cause kept as the inner
                ' exception.
                Throw New Exception(String.Format(Encoding.Unicode.GetString(
                    Convert.FromBase64String("RgBhAGkAbABlAGQAIAB0AG8AIABsAG8AYQBkACAAcgBlAGcAaQBzAHQAcgB5ACAAaQB0AGUAbQAgACIAewAwAH0AIgA6ACAAewAxAH0A"
                    )), key, ex.Message), ex)
            End Try

            Return defaultValue
        End Function

        ''' <summary>
        '''     Removes a value from the document.
        ''' </summary>
        ''' <param name="key">The key to remove.</param>
        Public Sub RemoveValue(ByVal key As String)
            Try
                _node = _xmlDoc.SelectSingleNode(_start_element)

                ' getValueNode resets _node too, so the RemoveChild below acts on the current
                ' root.
                Dim valueNode As XmlElement = getValueNode(key)

                If valueNode IsNot Nothing Then
                    _node.RemoveChild(valueNode)
                End If
            Catch
                ' do nothing
            End Try

            ' Modified is raised even when the key was absent or removal failed.
            _modified = True
        End Sub

        ''' <summary>
        '''     Gets the xml object as a string.
        ''' </summary>
        ''' <returns>The xml in string format.</returns>
        Public Overrides Function ToString() As String
            ' Saving through a StringWriter makes the declaration name utf-16, so this text is
            ' accepted again by LoadXml and by ReadXml.
            Using writer As New StringWriter()
                _xmlDoc.Save(writer)
                writer.Flush()
                Dim xml As String = writer.ToString()
                writer.Close()

                Return xml
            End Using
        End Function

        ''' <summary>
        '''     Saves the xml document to a file.
        ''' </summary>
        ''' <param name="path">The path to save to.</param>
        Public Sub SaveToFile(ByVal path As String)
            ' An empty key skips encryption, so the file holds plain XML text.
            SaveToFile(path, String.Empty)
        End Sub

        ''' <summary>
        '''     Saves the xml document to a file with the given encryption key.
        ''' </summary>
        ''' <param name="path">The path to save to.</param>
        ''' <param name="encryptionKey">The key used to encrypt the file.</param>
        Public Sub SaveToFile(ByVal path As String, ByVal encryptionKey As String)
            Dim data As String = ToString()

            If Not encryptionKey Is Nothing AndAlso Not encryptionKey = String.Empty Then
                ' The encrypted text, not the XML, is what gets written; LoadFromFile must be
                ' given the same key to read it.
                data = Encryption.EncryptString128Bit(data, encryptionKey)
            End If

            ' Written as UTF-16 with a byte order mark; the StreamReader in LoadFromFile detects
            ' that mark when reading it back.
            File.WriteAllText(path, data, Encoding.Unicode)
        End Sub

        ''' <summary>
        '''     Loads the xml from a file.
        ''' </summary>
        ''' <param name="path">The path to load.</param>
        Public Sub LoadFromFile(ByVal path As String)
            Try
                ' Any failure, including a missing file or bad XML, is wrapped in a new exception
                ' whose message includes the path, with the cause kept as the inner exception.
                LoadFromFile(path, String.Empty)
            Catch ex As Exception
                Throw New Exception(
                    String.Format(Encoding.Unicode.GetString(
                        Convert.FromBase64String("RgBhAGkAbABlAGQAIAB0AG8AIABsAG8AYQBkACAAcgBlAGcAaQBzAHQAcgB5ACAAaQB0AGUAbQAtAAoAIgB7ADAAfQAiAC4A")), path), ex)
            End Try
        End Sub

        ''' <summary>
        '''     Loads an encrypted xml document from a file.
        ''' </summary>
        ''' <param name="path">The path to the file.</param>
        ''' <param name="encryptionKey">The key used to encrypt the file.</param>
        Public Sub LoadFromFile(ByVal path As String, ByVal encryptionKey As String)
            ' FileShare.ReadWrite lets the file be opened while another handle has it open for
            ' writing.
            Using stream As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using stremReader As New StreamReader(stream)
                    ' Trimming removes whitespace around the text, so a file holding only
                    ' whitespace leaves the current document unchanged.
                    Dim data As String = stremReader.ReadToEnd().Trim()

                    If Not String.IsNullOrEmpty(data) Then
                        ' Checks to make sure the string has data. Not just whatever's in whitespace.
                        If Not encryptionKey Is Nothing AndAlso Not encryptionKey = String.Empty Then
                            ' Decryption takes place before the XML declaration check, so the
                            ' decrypted text must itself begin with the UTF-16 declaration.
                            data = Encryption.DecryptString128Bit(data, encryptionKey)
                        End If

                        ' Text without the UTF-16 declaration leaves an empty document rather than
                        ' raising an error.
                        LoadXml(data)
                    End If

                    stremReader.Close()
                End Using

                stream.Close()
            End Using
        End Sub

        Public Sub LoadFromStream(ByVal stream As System.IO.FileStream, ByVal encryptionKey As String)
            ' Rewinds so that the whole stream is read whatever its position was.
            stream.Position = 0

            ' Disposing the StreamReader also closes the passed FileStream, so the caller cannot
            ' use it after this call.
            Using stremReader As New StreamReader(stream)
                Dim data As String = stremReader.ReadToEnd().Trim()

                If Not String.IsNullOrEmpty(data) Then
                    ' Checks to make sure the string has data. Not just whatever's in whitespace.
                    If Not encryptionKey Is Nothing AndAlso Not encryptionKey = String.Empty Then
                        data = Encryption.DecryptString128Bit(data, encryptionKey)
                    End If

                    ' Same rules as LoadFromFile: blank text leaves the document unchanged, and
                    ' text without the UTF-16 declaration is replaced by an empty document.
                    LoadXml(data)
                End If

                stremReader.Close()
            End Using
        End Sub

        Private Function ContainsKey(ByVal key As String) As Boolean _
            Implements IDictionary(Of String, Object).ContainsKey
            ' Builds the full key list for each check, so the cost is linear in the number of
            ' entries.
            Return Keys.Contains(key)
        End Function

        Private Sub Add(ByVal key As String, ByVal value As Object) _
            Implements IDictionary(Of String, Object).Add
            ' Unlike Dictionary.Add, an existing key is overwritten rather than rejected, and a
            ' Nothing value removes the key.
            Me(key) = value
        End Sub

        Private Function Remove(ByVal key As String) As Boolean _
            Implements IDictionary(Of String, Object).Remove
            ' Reports whether the key existed before removal; RemoveValue raises Modified either
            ' way.
            Remove = ContainsKey(key)
            RemoveValue(key)
        End Function

        Private Function TryGetValue(ByVal key As String, ByRef value As Object) As Boolean _
            Implements IDictionary(Of String, Object).TryGetValue

            ' Two lookups: one to build the key list, and GetValue to read and convert the value.
            TryGetValue = ContainsKey(key)
            If TryGetValue Then _
                value = Item(key)
        End Function

        Private Sub Add(ByVal pair As KeyValuePair(Of String, Object)) _
            Implements ICollection(Of KeyValuePair(Of String, Object)).Add
            Me(pair.Key) = pair.Value
        End Sub

        Private Sub Clear1() _
            Implements ICollection(Of KeyValuePair(Of String, Object)).Clear
            Clear()
        End Sub

        Private Function Contains(ByVal pair As KeyValuePair(Of String, Object)) As Boolean _
            Implements ICollection(Of KeyValuePair(Of String, Object)).Contains
            ' Compares against the converted value returned by GetValue, so the pair's value must
            ' equal the typed value, not the stored text.
            Return Keys.Contains(pair.Key) AndAlso Item(pair.Key).Equals(pair.Value)
        End Function

        Private Sub CopyTo(ByVal array As KeyValuePair(Of String, Object)(), ByVal arrayIndex As Integer) _
            Implements ICollection(Of KeyValuePair(Of String, Object)).CopyTo
            ' Copies from a fresh snapshot Dictionary, which implements this ICollection
            ' interface, in Keys order.
            CType(Values, ICollection(Of KeyValuePair(Of String, Object))).CopyTo(array, arrayIndex)
        End Sub

        Private Function Remove(ByVal pair As KeyValuePair(Of String, Object)) As Boolean _
            Implements ICollection(Of KeyValuePair(Of String, Object)).Remove
            ' Only removes when both key and value match, as ICollection.Remove requires.
            Remove = Contains(pair)
            If Remove Then _
                RemoveValue(pair.Key)
        End Function

        Private Function GetEnumerator1() As IEnumerator(Of KeyValuePair(Of String, Object)) _
            Implements IEnumerable(Of KeyValuePair(Of String, Object)).GetEnumerator
            ' Enumerates a snapshot, so setting or removing keys during the loop does not disturb
            ' the enumeration.
            Return Values.GetEnumerator()
        End Function

        Private Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' The non-generic enumerator also walks a fresh snapshot and yields KeyValuePair(Of
            ' String, Object) items.
            Return Values.GetEnumerator()
        End Function
    End Class
End Namespace
