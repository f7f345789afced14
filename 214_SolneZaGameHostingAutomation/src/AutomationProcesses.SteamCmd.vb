Imports System.IO
Imports SolneZa.GameHosting.SDK.Objects
Imports Service = SolneZa.GameHosting.SDK.Objects.Service

''' <summary>
''' SteamCMD runs of the jobs: a game's Steam app is installed or updated into a service's root
''' or, without one, into the game's folder of the server's game file store.
''' </summary>
Partial Public Class AutomationProcesses

    ''' <summary>
    ''' Runs SteamCMD (steamcmd.exe/steamcmd.sh under the server's user files folder, where the
    ''' workshop download keeps it) with the account given, or anonymously, and returns its exit
    ''' code. The process is added to <paramref name="processes"/> so a failing job can end it.
    ''' </summary>
    Private Function DownloadSteamGameCmd(game As Game, createdDirectories As List(Of String), processes As List(Of Process), progressEnd As Short, optionals As Boolean, username As String, password As String, token As String, installDirectory As String, service As Service, validate As Boolean) As Integer
        Dim isWindows As Boolean = _server.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows
        Dim steamCmd As String = Path.Combine(_server.UserFilesPath, "steamcmd", If(isWindows, "steamcmd.exe", "steamcmd.sh"))
        If Not File.Exists(steamCmd) Then Throw New FileNotFoundException("SteamCMD is not installed on this server.", steamCmd)

        If String.IsNullOrEmpty(installDirectory) Then installDirectory = Path.Combine(_server.GameFilesPath, game.Paths.FilesFolderName)
        If Not Directory.Exists(installDirectory) Then
            Directory.CreateDirectory(installDirectory)
            If createdDirectories IsNot Nothing Then createdDirectories.Add(installDirectory)
        End If

        Dim login As String = If(String.IsNullOrEmpty(username), "anonymous", $"{username} {password} {token}".Trim())
        Dim commandLine As String = $"+@ShutdownOnFailedCommand 1 +@NoPromptForPassword 1 +force_install_dir ""{installDirectory}"" +login {login} +app_update {game.Steam.SteamStoreGameId}{If(validate, " validate", String.Empty)} {game.Steam.ExtraCommandLineOptions} +quit"
        WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrl)

        Dim info As New ProcessStartInfo(steamCmd, commandLine) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True,
            .WorkingDirectory = Path.GetDirectoryName(steamCmd)}
        Using steamProcess As Process = Process.Start(info)
            processes?.Add(steamProcess)
            AddHandler steamProcess.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then WriteDebugLog(e.Data)
            AddHandler steamProcess.ErrorDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then WriteDebugLog(e.Data)
            steamProcess.BeginOutputReadLine()
            steamProcess.BeginErrorReadLine()
            steamProcess.WaitForExit()
            processes?.Remove(steamProcess)
            If progressEnd >= 0 Then UpdateProgress(progressEnd)
            Return steamProcess.ExitCode
        End Using
    End Function

    ''' <summary>Installs or updates the game's Steam app anonymously (the update tool's way).</summary>
    Private Function RunSteamUpdateTool(game As Game, createdDirectories As List(Of String), processes As List(Of Process), progressEnd As Short, optionals As Boolean, installDirectory As String) As Integer
        Return DownloadSteamGameCmd(game, createdDirectories, processes, progressEnd, optionals, String.Empty, String.Empty, String.Empty, installDirectory, Nothing, game.Steam.Validate)
    End Function

    ''' <summary>Installs or updates the game's Steam app in the server's game file store.</summary>
    Private Sub DownloadSteamGame(game As Game, createdDirectories As List(Of String), processes As List(Of Process), progressEnd As Short, optionals As Boolean)
        RunSteamUpdateTool(game, createdDirectories, processes, progressEnd, optionals, Nothing)
    End Sub

End Class
