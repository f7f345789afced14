' Contract for a client that reads and copies files and directories on a file source between
' Connect and Disconnect, with Connected reporting the state. Most listing, fetching and copying
' calls come in two overloads: one takes an explicit parent directory and one does not. LocalRoot
' and RemoteRoot hold the two root paths, Attributes exposes the provider settings, and the
' Progress event reports ProgressArgs. Writing, deleting and renaming sit in a separate interface,
' so a read-only client implements only the first.
Imports SolneZa.SDK.Misc

Namespace FileProviders
    Public Interface IFileProviderClient
        Property FileSource As Object

        ''' <summary>
        ''' The provider's settings (e.g. DownloadRoot, SupportsFastDownload, FileListDirectory).
        ''' </summary>
        ReadOnly Property Attributes As Database.XmlField

        Function GetDirectories(parentDirectory As String) As Web.References.FileSystem.DirectoryInfo()

        Function GetDirectories() As Web.References.FileSystem.DirectoryInfo()

        Function GetFiles(parentDirectory As String) As Web.References.FileSystem.FileInfo()

        Function GetFiles() As Web.References.FileSystem.FileInfo()

        Function GetCompressedFile(fileName As String) As String

        Function GetCompressedFile(parentDirectory As String, fileName As String) As String

        Function GetFile(fileName As String) As String

        Function GetFile(parentDirectory As String, fileName As String) As String

        Sub CopyFile(sourceFileName As String, destinationFileName As String)

        Sub CopyFile(parentDirectory As String, sourceFileName As String, destinationFileName As String)

        Sub CopyDirectory(sourceDirectory As String, destinationDirectory As String)

        Sub CopyDirectory(parentDirectory As String, sourceDirectory As String, destinationDirectory As String)

        Property LocalRoot As String

        Property RemoteRoot As String

        Event Progress(sender As Object, e As ProgressArgs)

        ''' <summary>
        ''' Gives the comparison that fits this file system's names, so names from GetFiles or
        ''' GetDirectories can be matched with it instead of a fixed rule.
        ''' </summary>
        ReadOnly Property FileSystemStringComparison As StringComparison

        Sub Connect()

        Sub Disconnect()

        ReadOnly Property Connected As Boolean
    End Interface

    ''' <summary>
    ''' Optional write side of a client: a caller can test a client for this interface before it
    ''' writes, deletes or renames anything.
    ''' </summary>
    Public Interface IFileProviderClientWriteExtension
        Sub WriteFile(sourceFileName As String, destinationFileName As String)

        Sub DeleteFile(destinationFileName As String)

        Sub RenameFile(destinationFileName As String, newDestinationFileName As String)

        Sub DeleteEmptyDirectories(parentDirectory As String, startDirectory As String)

        Sub DeleteDirectory(directory As String, recursive As Boolean)
    End Interface
End Namespace
