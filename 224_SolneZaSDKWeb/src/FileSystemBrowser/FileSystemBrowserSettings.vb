' Holds plain, serializable settings for a file system browser as a value type, so each assignment
' copies all eight fields rather than sharing them.
Namespace FileSystemBrowser

    ''' <summary>
    ''' Represents the server browser settings
    ''' </summary>
    <Serializable()> _
    Public Structure FileSystemBrowserSettings
        Public ServerId As Integer
        Public RootDirectory As String
        Public RootName As String
        Public SelectedDirectory As String
        Public Message As String
        Public DisableHiddenFiles As Boolean
        Public ReturnRelativePath As Boolean
        Public FileFilter As String
    End Structure

End Namespace
