Imports System.IO
Imports System.Web.Services

''' <summary>
''' The monitor's file system service (Monitor/Standard/FileSystem.asmx) that the SDK's FileSystem
''' client (179) calls: the operations the game-hosting jobs use on the service's server. Written
''' from the client's contract; the service's own source is not in the first commit.
''' </summary>
<WebService(Namespace:="http://www.solneza.com/Monitor/Standard/FileSystem")>
Public Class FileSystem
    Inherits SDK.Remote.WebServiceBase

    ''' <summary>
    ''' Paths come as the caller's server writes them. The monitor's own folders are named from the
    ''' root (\Services\42, see Service.Configure) and lie under the monitor's working folder, where
    ''' the service manager reads them; "\" separates folders on either system.
    ''' </summary>
    Private Shared Function LocalPath(ByVal fileOrDirectory As String) As String
        Dim localName As String = fileOrDirectory.Replace("\"c, Path.DirectorySeparatorChar)
        Dim servicesFolder As String = Path.DirectorySeparatorChar & "Services" & Path.DirectorySeparatorChar
        If localName.StartsWith(servicesFolder, StringComparison.OrdinalIgnoreCase) Then
            Return Path.Combine(Environment.CurrentDirectory, localName.TrimStart(Path.DirectorySeparatorChar))
        End If
        Return localName
    End Function

    <WebMethod()>
    Public Function FileExists(ByVal fileName As String) As Boolean
        Return File.Exists(LocalPath(fileName))
    End Function

    <WebMethod()>
    Public Function DirectoryExists(ByVal directoryName As String) As Boolean
        Return Directory.Exists(LocalPath(directoryName))
    End Function

    <WebMethod()>
    Public Sub CreateDirectory(ByVal directoryName As String)
        Directory.CreateDirectory(LocalPath(directoryName))
    End Sub

    <WebMethod()>
    Public Sub DeleteFile(ByVal fileName As String)
        File.Delete(LocalPath(fileName))
    End Sub

    <WebMethod()>
    Public Sub DeleteDirectory(ByVal directoryName As String)
        DeleteDirectory(directoryName, 0)
    End Sub

    ''' <summary>Deletes the folder and all it holds, trying again a second later up to retries times.</summary>
    <WebMethod(MessageName:="DeleteDirectoryWithRetries")>
    Public Sub DeleteDirectory(ByVal directoryName As String, ByVal retries As Integer)
        Dim localName As String = LocalPath(directoryName)
        For attempt As Integer = 0 To Math.Max(retries, 0)
            Try
                If Directory.Exists(localName) Then Directory.Delete(localName, True)
                Return
            Catch ex As IOException When attempt < retries
                Threading.Thread.Sleep(1000)
            End Try
        Next
    End Sub

    ''' <summary>Deletes the folder and each empty parent above it, up to (not including) rootDirectory.</summary>
    <WebMethod()>
    Public Sub DeleteEmptyDirectoryStructure(ByVal directoryName As String, ByVal rootDirectory As String)
        Dim root As String = Path.GetFullPath(LocalPath(rootDirectory)).TrimEnd(Path.DirectorySeparatorChar)
        Dim current As New DirectoryInfo(LocalPath(directoryName))
        Do While current IsNot Nothing AndAlso current.Exists AndAlso
                 current.FullName.TrimEnd(Path.DirectorySeparatorChar).StartsWith(root & Path.DirectorySeparatorChar) AndAlso
                 current.GetFileSystemInfos().Length = 0
            current.Delete()
            current = current.Parent
        Loop
    End Sub

    ''' <summary>Writes the text's bytes, given in the code page named, as the file's contents.</summary>
    <WebMethod(MessageName:="CreateTextFileWithEncoding")>
    Public Sub CreateTextFile(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer)
        Dim localName As String = LocalPath(fileName)
        Directory.CreateDirectory(Path.GetDirectoryName(localName))
        File.WriteAllText(localName, Text.Encoding.GetEncoding(codePage).GetString(contents), Text.Encoding.GetEncoding(codePage))
    End Sub

End Class
