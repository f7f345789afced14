Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports SolneZa.FtpServer
Imports SolneZa.Interfaces.Server
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Proxies
Imports SolneZa.SDK.VirtualFileSystem

''' <summary>
''' The FTP service (213 ServiceV2) on a local port, its users and module commands answered by the
''' scripted database, driven by a plain FTP client and by 229's FTP backup step.
''' </summary>
Public Class FtpServiceTests
    Implements IDisposable

    ' The SDK checks user names against a hidden pattern; its stand-in text is this id, which
    ' matches itself. The user-table columns below are likewise named by their stand-in texts.
    Private Const UserName As String = "392258891"
    Private Const Password As String = "Secret-Pass1"
    Private Const TwoStepSecret As String = "GEZDGNBVGY3TQOJQGEZDGNBVGY3TQOJQ"

    Private ReadOnly _service As New ServiceV2()
    Private ReadOnly _folder As String
    Private ReadOnly _port As Integer

    Public Sub New()
        Dim temp As String = ScriptedDatabase.Install()
        _folder = Path.Combine(temp, "files")
        Directory.CreateDirectory(_folder)
        File.WriteAllText(Path.Combine(_folder, "hello.txt"), "hello")
        UserFolders.Folder = _folder

        MonitorConfiguration.ThisServerId = 1
        ScriptedDatabase.Answer(ScriptedDatabase.Row("ServerId", 1, "Name", "Test", "MonitorLogin", "monitor", "MonitorPassword", "monitor-secret"), "TCAServer")

        Dim salt As String = "pepper"
        Dim appData As New XmlField()
        appData.SetValue("392257597", True)   ' requires two-step verification
        appData.SetValue("392259547", True)   ' ... also for FTP
        appData.SetValue("392259468", TwoStepSecret)
        ' User id, user name, role and owner (1 and 1: an administrator), status (active), salt and hash.
        ScriptedDatabase.Answer(ScriptedDatabase.Row(
            "392290164", 5, "392265498", UserName, "392269716", 1, "392269636", 1, "392290387", 1,
            "392257637", salt, "392257553", Hash.GetHashString(Algorithm.SHA512, Password & salt),
            "app_data", appData.ToString()), "392265558")
        ScriptedDatabase.Answer(ScriptedDatabase.Row(
            "ModuleID", "Test", "CommandID", 1, "SenderClass", GetType(SolneZa.SDK.Objects.User).FullName,
            "CommandName", "GetVirtualDirectories", "CommandClass", GetType(UserFolders).AssemblyQualifiedName,
            "ExecuteOrder", 1, "Enabled", 1), "ModuleCommands", "GetVirtualDirectories")

        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        _port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()

        Dim settings As New XmlField()
        settings.SetValue("bind_port", _port)
        settings.SetValue("bind_address", "127.0.0.1")
        _service.Initialize(New MonitorServiceProxy() With {.Name = "FTP"}, settings)
        _service.Start()
    End Sub

    <Fact>
    Public Sub UserLogsInWithPasswordAndCode_ListsUploadsAndDownloads()
        Assert.Equal(ServiceStatus.Running, _service.Status)
        Dim login As New NetworkCredential(UserName, Password & "<TCA-G-Auth>" & CurrentCode())

        Dim listing As String = Send("files/", WebRequestMethods.Ftp.ListDirectory, login)
        Assert.Contains("hello.txt", listing)

        Send("files/upload.txt", WebRequestMethods.Ftp.UploadFile, login, "uploaded text")
        Assert.Equal("uploaded text", File.ReadAllText(Path.Combine(_folder, "upload.txt")))

        Assert.Equal("hello", Send("files/hello.txt", WebRequestMethods.Ftp.DownloadFile, login))
    End Sub

    <Fact>
    Public Sub LoginIsRefusedWithoutTheTwoStepCodeOrWithAWrongPassword()
        Dim withoutCode = Assert.Throws(Of WebException)(
            Function() Send("files/", WebRequestMethods.Ftp.ListDirectory, New NetworkCredential(UserName, Password)))
        Assert.Contains("530", withoutCode.Message)
        Assert.Throws(Of WebException)(
            Function() Send("files/", WebRequestMethods.Ftp.ListDirectory, New NetworkCredential(UserName, "wrong" & "<TCA-G-Auth>" & CurrentCode())))
    End Sub

    <Fact>
    Public Sub APausedServiceRefusesLoginUntilItResumes()
        _service.Pause()
        Assert.StartsWith("530", Login())
        _service.Resume()
        Assert.StartsWith("230", Login())
    End Sub

    <Fact>
    Public Sub APausedServiceRestartsAndAcceptsLoginAgain()
        _service.Pause()
        _service.Restart()
        Assert.Equal(ServiceStatus.Running, _service.Status)
        Assert.StartsWith("230", Login())
    End Sub

    ''' <summary>229's BackupFilesToFTP step, as the scheduler runs it, uploads a file into the user's folder.</summary>
    <Fact>
    Public Sub BackupFilesToFtpStep_UploadsTheFile()
        Dim local As String = Path.Combine(Path.GetDirectoryName(_folder), "backup.tar.gz")
        File.WriteAllText(local, "backup")
        Dim fields As New XmlField()
        fields("UploadType") = 1
        fields("LocalPath") = local
        fields("RemotePath") = "files"
        fields("FtpServer") = "127.0.0.1:" & _port
        fields("FtpUser") = UserName
        fields("FtpPassword") = Password & "<TCA-G-Auth>" & CurrentCode()

        Dim process As New SolneZa.TaskScheduler.Automation.AutomationProcesses()
        process.Start(New SolneZa.TaskScheduler.ModuleApi.StepArguments With {.Command = "BackupFilesToFTP", .Arguments = fields.ToString()})

        Assert.Null(process.Exception)
        Assert.Equal("backup", File.ReadAllText(Path.Combine(_folder, "backup.tar.gz")))
    End Sub

    Private Function Send(path As String, method As String, login As NetworkCredential, Optional upload As String = Nothing) As String
        Dim request = CType(WebRequest.Create($"ftp://127.0.0.1:{_port}/{path}"), FtpWebRequest)
        request.Method = method
        request.Credentials = login
        request.UsePassive = True
        request.Timeout = 20000
        If upload IsNot Nothing Then
            Dim bytes = Text.Encoding.UTF8.GetBytes(upload)
            Using stream = request.GetRequestStream()
                stream.Write(bytes, 0, bytes.Length)
            End Using
        End If
        Using response = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>USER and PASS on a plain control connection; returns the reply line that ends the login.</summary>
    Private Function Login() As String
        Using client As New TcpClient("127.0.0.1", _port) With {.ReceiveTimeout = 20000}
            Dim reader As New StreamReader(client.GetStream())
            Dim writer As New StreamWriter(client.GetStream()) With {.AutoFlush = True, .NewLine = vbCrLf}
            Dim reply As String = Nothing
            For Each request As String In {Nothing, "USER " & UserName, "PASS " & Password & "<TCA-G-Auth>" & CurrentCode()}
                If request IsNot Nothing Then writer.WriteLine(request)
                Do
                    reply = reader.ReadLine()
                Loop Until reply Is Nothing OrElse Text.RegularExpressions.Regex.IsMatch(reply, "^\d{3} ")
            Next
            Return reply
        End Using
    End Function

    ''' <summary>The current RFC 6238 code of the secret (what an authenticator app shows).</summary>
    Private Shared Function CurrentCode() As String
        Dim key As Byte() = Base32(TwoStepSecret)
        Dim counter As Long = DateTimeOffset.UtcNow.ToUnixTimeSeconds() \ 30
        Dim message As Byte() = BitConverter.GetBytes(counter)
        If BitConverter.IsLittleEndian Then Array.Reverse(message)
        Dim hash As Byte()
        Using hmac As New HMACSHA1(key)
            hash = hmac.ComputeHash(message)
        End Using
        Dim offset As Integer = hash(hash.Length - 1) And &HF
        Dim binary As Integer = ((hash(offset) And &H7F) << 24) Or (CInt(hash(offset + 1)) << 16) Or (CInt(hash(offset + 2)) << 8) Or hash(offset + 3)
        Return (binary Mod 1000000).ToString("D6")
    End Function

    Private Shared Function Base32(text As String) As Byte()
        Const alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ234567"
        Dim bytes As New List(Of Byte)
        Dim buffer As Integer = 0, bits As Integer = 0
        For Each c As Char In text
            buffer = (buffer << 5) Or alphabet.IndexOf(c)
            bits += 5
            If bits >= 8 Then
                bits -= 8
                bytes.Add(CByte((buffer >> bits) And &HFF))
            End If
        Next
        Return bytes.ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _service.Stop()
        Directory.Delete(Path.GetDirectoryName(_folder), True)
    End Sub

End Class

''' <summary>The module command that gives a user its folders: here one folder, "files", with full rights.</summary>
Public Class UserFolders
    Inherits CommandBase

    Public Shared Folder As String

    Public Overrides Function ProcessCommand(sender As Object, args As IntegrationEventArgs) As CommandResponse
        Dim directory As New VirtualDirectorySecurity() With {
            .RootPhysicalPath = Folder, .RealPhysicalPath = Folder, .VirtualDirectoryName = "files",
            .Permissions = Permission.Read Or Permission.Write Or Permission.Delete}
        Return New CommandResponse(ModuleId, New VirtualDirectorySecurity() {directory}, ReturnStatus.Ok)
    End Function
End Class
