''' <summary>
''' Path separators and the element and attribute names of the entry list CreateXML writes.
''' </summary>
Partial Friend NotInheritable Class TarManager
    Private Const ForwardSlash As Char = "/"c
    Private Const ReverseSlash As Char = "\"c
    Private Const XmlArchiveRoot As String = "archive"
    Private Const XmlElementArchiveFile As String = "file"
    Private Const XmlAttributeFilename As String = "name"
    Private Const XmlAttributeFileSize As String = "size"
    Private Const XmlAttributeCrc32 As String = "crc32"
End Class
