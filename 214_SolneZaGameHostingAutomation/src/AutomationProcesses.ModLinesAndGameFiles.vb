' Applies a mod's line edits to text files under a service's root directory, and stages game, mod,
' update or map pack files in a temporary folder before moving them into that root. UpdateLines
' resolves each add or remove rule's file path through the service's property and variable
' substitution. It then checks the path stays inside the root with IsPathInsideFolder and rewrites
' the whole file from an edited line array. DownloadGameFiles is reached through short overloads
' that pass Nothing for the sources not given; its full form picks one source, fills the temporary
' folder, then moves or symlinks it into place. The shared currentServer supplies the operating
' system, name comparison and game file locations, while progress advances toward ProgressEnd and
' the folders created are added to track_list.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Scripting

Partial Public Class AutomationProcesses
    Inherits SolneZa.TaskScheduler.ModuleApi.StepBase


#Region "Variables"

    ''' <summary>
    ''' The server
    ''' </summary>
    Private currentServer As Server
    ''' <summary>
    ''' The progress
    ''' </summary>
    Private progress As Short
    ''' <summary>
    ''' The progress mutex
    ''' </summary>
    Private progressMutex As Object
    ''' <summary>
    ''' Holds the web client for a running external download; it is set to Nothing after a
    ''' successful download, so it stays set only while downloading or after a failed one.
    ''' </summary>
    Dim downloadClient As SolneZa.SDK.Misc.WebClient

#End Region

#Region "Methods"

    ''' <summary>
    ''' Updates the lines.
    ''' </summary>
    ''' <param name="Mod">The mod.</param>
    ''' <param name="gameService">The service.</param>
    ''' <param name="dynamicFields">The dynamic fields.</param>
    ''' <param name="lineEvent">The line event.</param>
    ''' <exception cref="System.Exception"></exception>
    ''' <exception cref="System.InvalidOperationException"></exception>
    Private Sub UpdateLines(ByVal [Mod] As GameMod, ByVal gameService As Service, ByVal dynamicFields As SolneZa.SDK.Objects.ObjectList, ByVal lineEvent As AddLineEvent)
        ' All add rules run before any remove rule, and each rule reads and rewrites its file at
        ' once, so a later rule for the same file sees the result of the earlier ones.
        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_UpdatingLines)

        For Each addLine As GameModAddLine In [Mod].AddLines
            ' A rule runs only when its Event equals lineEvent and its OperatingSystem is Any or
            ' equal to the server's own.
            If addLine.Event = lineEvent AndAlso (addLine.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Any Or addLine.OperatingSystem = currentServer.OperatingSystem) Then
                ' Auto-fix relative paths
                addLine.File = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(addLine.File, currentServer.OperatingSystem)
                ' The relative path goes through an InputParser so service properties and custom
                ' variables are substituted; the result is written back into addLine.File, so the
                ' rule object keeps the resolved path after this call.
                Dim iParser As New InputParser(addLine.File, False)
                gameService.ReplacePropertyValues(iParser)
                gameService.ReplaceCustomVariables(dynamicFields, gameService.Variables, iParser)
                addLine.File = iParser.GetOutput
                ' Path.Combine returns the second argument unchanged when it is rooted, so an
                ' absolute resolved path ignores RootDirectory; the IsPathInsideFolder check that
                ' follows rejects any result outside the root, including one that climbs out with
                ' "..".
                Dim fp As String = IO.Path.Combine(gameService.RootDirectory, addLine.File)
                ' The file must exist, unless the rule only prepends or appends; then a missing
                ' file is created from an empty line list. Failing this check throws only when
                ' ErrorOnFailure is set, and otherwise the rule is passed over.
                If IsPathInsideFolder(gameService.RootDirectory, fp) AndAlso (File.Exists(fp) Or (addLine.AddLineType = AddLineType.StartOfFile Or addLine.AddLineType = AddLineType.EndOfFile)) Then
                    Try
                        Dim lines() As String
                        If File.Exists(fp) Then
                            lines = File.ReadAllLines(fp)
                        Else
                            lines = New String() {}
                        End If
                        Dim newLines() As String = Nothing
                        ' The text to insert has its dynamic values expanded against dynamicFields
                        ' and the service variables before any comparison.
                        Dim line As String = CStr(GetDynamicValueProcessor().ProcessDynamicValues(dynamicFields, gameService.Variables, addLine.AddLine, True))
                        ' SkipIfExists uses an exact, case-sensitive whole-line match through
                        ' Array.IndexOf, unlike the trimmed, case-insensitive FindLine search
                        ' below; for example "  maxplayers 10" in the file does not block adding
                        ' "maxplayers 10".
                        If addLine.SkipIfExists And Array.IndexOf(lines, line) <> -1 Then
                            Continue For
                        End If
                        Select Case addLine.AddLineType
                            Case SolneZa.GameHosting.SDK.Objects.AddLineType.StartOfFile
                                ' VB array bounds are upper bounds, so this allocates lines.Length
                                ' + 1 slots: the new line at index 0 and every existing line
                                ' shifted up by one.
                                newLines = New String(lines.Length) {}
                                newLines(0) = line
                                Dim index2 As Integer = 1
                                For index1 As Integer = 0 To lines.Length - 1
                                    newLines(index2) = lines(index1)
                                    index2 += 1
                                Next
                                ' WriteAllLines writes the whole array back, ending each line with
                                ' the host's newline sequence.
                                File.WriteAllLines(fp, newLines)
                                Continue For
                            Case SolneZa.GameHosting.SDK.Objects.AddLineType.EndOfFile
                                ' One slot larger than the file; existing lines keep their indexes
                                ' and the new line fills the last slot, index lines.Length.
                                newLines = New String(lines.Length) {}
                                Dim index2 As Integer = 0
                                For index1 As Integer = 0 To lines.Length - 1
                                    newLines(index2) = lines(index1)
                                    index2 += 1
                                Next
                                newLines(index2) = line
                                File.WriteAllLines(fp, newLines)
                                Continue For
                            Case Else
                                Dim loc As Integer = 0
                                Dim found As Boolean = False
                                ' FindLine is expanded the same way as the inserted line, so it
                                ' can also hold variables.
                                Dim findLine As String = CStr(GetDynamicValueProcessor().ProcessDynamicValues(dynamicFields, gameService.Variables, addLine.FindLine, True))
                                ' Both searches stop at the first matching line and leave loc at
                                ' its index; with no match found stays False. The regex is
                                ' case-insensitive and can match anywhere in a line, while the
                                ' plain search trims both sides and compares whole lines, ignoring
                                ' case.
                                If addLine.IsRegEx Then
                                    Dim rx As New Regex(findLine, RegexOptions.IgnoreCase)
                                    loc = 0
                                    Do While loc <= lines.Length - 1
                                        If rx.IsMatch(lines(loc)) Then
                                            found = True
                                            Exit Do
                                        End If
                                        loc += 1
                                    Loop
                                Else
                                    loc = 0
                                    Do While loc <= lines.Length - 1
                                        If lines(loc).Trim.Equals(findLine.Trim, StringComparison.InvariantCultureIgnoreCase) Then
                                            found = True
                                            Exit Do
                                        End If
                                        loc += 1
                                    Loop
                                End If
                                If found Then
                                    Select Case addLine.AddLineType
                                        Case SolneZa.GameHosting.SDK.Objects.AddLineType.BeforeFindLine
                                            ' The target array has one extra slot; the new line is
                                            ' placed first at position loc, and the copy loop
                                            ' steps over that filled slot.
                                            newLines = New String(lines.Length) {}
                                            ' A match on the first line is handled as a plain
                                            ' prepend.
                                            If loc = 0 Then
                                                newLines(0) = line
                                                Dim index2 As Integer = 1
                                                For Each fileLine As String In lines
                                                    newLines(index2) = fileLine
                                                    index2 += 1
                                                Next
                                                File.WriteAllLines(fp, newLines)
                                                Continue For
                                            Else
                                                ' Example: lines {a, b, c} with the match at loc 2
                                                ' set newLines(2) = X; a and b fill 0 and 1, then
                                                ' index2 meets the filled slot 2 and moves to 3 for
                                                ' c, giving a, b, X, c.
                                                newLines(loc) = line
                                                Dim index2 As Integer = 0
                                                For Each fileLine As String In lines
                                                    If newLines(index2) IsNot Nothing Then
                                                        index2 += 1
                                                    End If
                                                    newLines(index2) = fileLine
                                                    index2 += 1
                                                Next
                                                File.WriteAllLines(fp, newLines)
                                                Continue For
                                            End If
                                        Case SolneZa.GameHosting.SDK.Objects.AddLineType.AfterFindLine
                                            newLines = New String(lines.Length) {}
                                            If loc = lines.Length Then
                                                Dim index2 As Integer = 0
                                                For Each fileLine As String In lines
                                                    newLines(index2) = fileLine
                                                    index2 += 1
                                                Next
                                                newLines(index2) = line
                                                File.WriteAllLines(fp, newLines)
                                                Continue For
                                            Else
                                                ' The slot just after the match is reserved.
                                                ' Example: lines {a, b, c} with the match at loc 1
                                                ' set newLines(2) = X; a and b go to 0 and 1, slot 2
                                                ' is skipped and c lands at 3, giving a, b, X, c.
                                                newLines(loc + 1) = line
                                                Dim index2 As Integer = 0
                                                For Each fileLine As String In lines
                                                    If newLines(index2) IsNot Nothing Then
                                                        index2 += 1
                                                    End If
                                                    newLines(index2) = fileLine
                                                    index2 += 1
                                                Next
                                                File.WriteAllLines(fp, newLines)
                                                Continue For
                                            End If
                                        Case SolneZa.GameHosting.SDK.Objects.AddLineType.ReplaceLine
                                            ' Only the first matching line is overwritten in
                                            ' place, so the file keeps its line count.
                                            lines(loc) = line
                                            File.WriteAllLines(fp, lines)

                                    End Select
                                ElseIf addLine.ErrorOnFailure Then
                                    ' This throw is inside the Try, so it reaches the Catch below,
                                    ' which rethrows it because ErrorOnFailure is set.
                                    Throw New Exception(Resources.AutomationProcesses.Message_LineNotFoundFormat(findLine, addLine.File))
                                End If
                                ' With no match and ErrorOnFailure off, the loop moves to the next
                                ' rule without writing the file.
                                Continue For
                        End Select
                    Catch ex As Exception
                        ' A failure while reading, matching (an invalid regular expression, say)
                        ' or writing is rethrown only for rules marked ErrorOnFailure; for others
                        ' the loop just moves on.
                        If addLine.ErrorOnFailure Then
                            Throw ex
                        Else
                            Continue For
                        End If
                    End Try
                Else
                    If addLine.ErrorOnFailure Then Throw New InvalidOperationException(Resources.AutomationProcesses.Message_CouldNotAddRemoveLineFormat(addLine.File))
                End If
            End If
        Next
        ' Remove rules use the same event and operating system filter and the same path resolution
        ' as add rules, but the file must already exist.
        For Each removeLine As GameModRemoveLine In [Mod].RemoveLines
            If removeLine.Event = lineEvent AndAlso (removeLine.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Any Or removeLine.OperatingSystem = currentServer.OperatingSystem) Then
                ' Auto-fix relative paths
                removeLine.File = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(removeLine.File, currentServer.OperatingSystem)
                Dim iParser As New InputParser(removeLine.File, False)
                gameService.ReplacePropertyValues(iParser)
                gameService.ReplaceCustomVariables(dynamicFields, gameService.Variables, iParser)
                removeLine.File = iParser.GetOutput
                Dim fp As String = IO.Path.Combine(gameService.RootDirectory, removeLine.File)
                ' The search text is expanded before the path check, so a failure here is not
                ' covered by the Try below.
                Dim findLine As String = CStr(GetDynamicValueProcessor().ProcessDynamicValues(dynamicFields, gameService.Variables, removeLine.FindLine, True))
                If IsPathInsideFolder(gameService.RootDirectory, fp) AndAlso File.Exists(fp) Then
                    Try
                        Dim lines As String() = File.ReadAllLines(fp)
                        Dim keptLines As String() = Nothing
                        Dim loc As Integer = 0
                        Dim found As Boolean = False
                        ' Same first-match search as for add rules; loc marks the only line that
                        ' will be dropped.
                        If removeLine.IsRegEx Then
                            Dim rx As New Regex(findLine, RegexOptions.IgnoreCase)
                            loc = 0
                            Do While loc <= lines.Length - 1
                                If rx.IsMatch(lines(loc)) Then
                                    found = True
                                    Exit Do
                                End If
                                loc += 1
                            Loop
                        Else
                            loc = 0
                            Do While loc <= lines.Length - 1
                                If lines(loc).Trim.Equals(findLine.Trim, StringComparison.InvariantCultureIgnoreCase) Then
                                    found = True
                                    Exit Do
                                End If
                                loc += 1
                            Loop
                        End If
                        If found Then
                            ' The upper bound lines.Length - 2 gives one slot fewer than the file.
                            ' Only the first matching line is dropped: removing "a" from {a, b, a}
                            ' writes {b, a}. A match needs at least one line, so a one-line file
                            ' gets bound -1 and is written back empty.
                            keptLines = New String(lines.Length - 2) {}
                            Dim index1 As Integer = 0
                            For index2 As Integer = 0 To lines.Length - 1
                                If loc <> index2 Then
                                    keptLines(index1) = lines(index2)
                                    index1 += 1
                                End If
                            Next
                            File.WriteAllLines(fp, keptLines)
                        Else
                            If removeLine.ErrorOnFailure Then Throw New Exception(Resources.AutomationProcesses.Message_LineNotFoundFormat(findLine, removeLine.File))
                        End If
                    Catch ex As Exception
                        If removeLine.ErrorOnFailure Then
                            Throw ex
                        Else
                            Continue For
                        End If
                    End Try
                Else
                    If removeLine.ErrorOnFailure Then Throw New InvalidOperationException(Resources.AutomationProcesses.Message_CouldNotAddRemoveLineFormat(removeLine.File))
                End If
            End If
        Next
        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_UpdatedLines)
    End Sub

    Private Function IsPathInsideFolder(ByVal folder As String, ByVal filePath As String) As Boolean
        ' A null or empty folder is taken as the current working directory, and GetFullPath
        ' resolves ".." segments in both paths before they are compared.
        Dim root As String = Path.GetFullPath(If(String.IsNullOrEmpty(folder), ".", folder))
        ' The trailing separator makes the prefix test match whole folder names: with root C:\srv,
        ' C:\srv2\x.cfg would otherwise pass because "C:\srv2" starts with "C:\srv".
        If Not root.EndsWith(Path.DirectorySeparatorChar.ToString()) AndAlso Not root.EndsWith(Path.AltDirectorySeparatorChar.ToString()) Then
            root &= Path.DirectorySeparatorChar
        End If
        Dim full As String = Path.GetFullPath(filePath)
        ' Case sensitivity follows the server's FileSystemComparison; the root folder itself,
        ' lacking the trailing separator, does not count as inside.
        Return full.StartsWith(root, currentServer.FileSystemComparison)
    End Function


    ''' <summary>
    ''' Base game form: no mod, update, map pack or server file list, and existing files are always
    ''' overwritten.
    ''' </summary>
    Private Sub DownloadGameFiles(Game As Game, Service As Service, TempPath As String, track_list As List(Of String), ExcludedFiles As List(Of String), process_list As List(Of Process), ProgressEnd As Short)
        DownloadGameFiles(Game, Nothing, Nothing, Nothing, Service, TempPath, Nothing, track_list, ExcludedFiles, process_list, ProgressEnd, True)
    End Sub
    ''' <summary>
    ''' Mod form, with the same defaults and only the mod set.
    ''' </summary>
    Private Sub DownloadGameFiles(Game As Game, GameMod As GameMod, Service As Service, TempPath As String, track_list As List(Of String), ExcludedFiles As List(Of String), process_list As List(Of Process), ProgressEnd As Short)
        DownloadGameFiles(Game, GameMod, Nothing, Nothing, Service, TempPath, Nothing, track_list, ExcludedFiles, process_list, ProgressEnd, True)
    End Sub
    ''' <summary>
    ''' Update form, with the same defaults and only the update set.
    ''' </summary>
    Private Sub DownloadGameFiles(Game As Game, GameUpdate As GameUpdate, Service As Service, TempPath As String, track_list As List(Of String), ExcludedFiles As List(Of String), process_list As List(Of Process), ProgressEnd As Short)
        DownloadGameFiles(Game, Nothing, GameUpdate, Nothing, Service, TempPath, Nothing, track_list, ExcludedFiles, process_list, ProgressEnd, True)
    End Sub
    ''' <summary>
    ''' Map pack form, the only short form that passes a server file list and lets the caller choose
    ''' OverwriteFiles.
    ''' </summary>
    Private Sub DownloadGameFiles(Game As Game, MapPack As GameMapPack, Service As Service, TempPath As String, GameServerFiles As String(), track_list As List(Of String), ExcludedFiles As List(Of String), process_list As List(Of Process), ProgressEnd As Short, OverwriteFiles As Boolean)
        DownloadGameFiles(Game, Nothing, Nothing, MapPack, Service, TempPath, GameServerFiles, track_list, ExcludedFiles, process_list, ProgressEnd, OverwriteFiles)
    End Sub
    Private Sub DownloadGameFiles(Game As Game, GameMod As GameMod, GameUpdate As GameUpdate, MapPack As GameMapPack, Service As Service, TempPath As String, GameServerFiles As String(), track_list As List(Of String), ExcludedFiles As List(Of String), process_list As List(Of Process), ProgressEnd As Short, OverwriteFiles As Boolean)
        ' True only for a base game install; the symlink step near the end is used only then.
        Dim AddAndExtract = GameMod Is Nothing And GameUpdate Is Nothing And MapPack Is Nothing
        ' The temporary folder is created on demand and added to track_list at most once.
        If Not Directory.Exists(TempPath) Then
            WriteDebugLog(Resources.AutomationProcesses.DebugMessage_CreatingTempDirFormat(TempPath))
            Directory.CreateDirectory(TempPath)
            If Not track_list.Contains(TempPath) Then track_list.Add(TempPath)
        End If
        If GameUpdate IsNot Nothing Then
            Dim filePath As String = IIf(currentServer.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, GameUpdate.WindowsFileName, GameUpdate.LinuxFileName)
            ' An update file named update.exe, ignoring case, means nothing is fetched: the
            ' temporary folder is removed and the method returns before anything reaches the
            ' service root or progress changes.
            If Not filePath.Equals("update.exe", System.StringComparison.InvariantCultureIgnoreCase) Then
                ' The update's ExtractPath is adjusted for the server's operating system and
                ' nested under TempPath, so the files land in the matching subfolder before the
                ' final move.
                Dim tempFolder As String = System.IO.Path.Combine(TempPath, SolneZa.SDK.Misc.FileSystem.FixRelativePath(GameUpdate.ExtractPath, currentServer.OperatingSystem))
                If Not Directory.Exists(tempFolder) Then
                    Directory.CreateDirectory(tempFolder)
                    track_list.Add(tempFolder)
                End If
                ' The step identifier joins a format key with the stored install step, "0" when
                ' none is stored; it names both a subfolder under the game's files folder and the
                ' process key passed to DownloadFromFileSource.
                Dim step_id As String = String.Format(AutomationProcesses.DatabaseKey_AutomationBackupSteps_DownloadGameUpdateFormat, SolneZa.SDK.Utility.GetDatabaseValue(AutomationProcesses.DatabaseKey_AutomationField_InstallStep, "0"))
                ' The download gets the progress range from one above the current value to one
                ' below ProgressEnd, leaving ProgressEnd itself for the final UpdateProgress.
                DownloadFromFileSource(Game, False,
                                Path.Combine(Path.Combine(currentServer.GameFilesPath, Game.Paths.FilesFolderName), step_id),
                                String.Format(AutomationProcesses.DatabaseKey_AutomationProcess_DownloadGameUpdateFormat,
                                              AutomationProcesses.DatabaseKey_AutomationResource_DownloadInstallationFiles,
                                              Game.Paths.FilesFolderName, step_id),
                                IIf(currentServer.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows,
                                    GameUpdate.WindowsFileName, GameUpdate.LinuxFileName),
                                tempFolder, Nothing, ExcludedFiles, track_list, True, True,
                                CShort(progress + 1), CShort(ProgressEnd - 1))
            Else
                If Directory.Exists(TempPath) Then
                    Try
                        ' Directory.Delete without the recursive flag removes only an empty
                        ' folder; any failure is swallowed, so this early exit never throws here.
                        Directory.Delete(TempPath)
                        If track_list.Contains(TempPath) Then track_list.Remove(TempPath)
                    Catch
                    End Try
                End If
                Exit Sub
            End If
        ElseIf GameMod IsNot Nothing Then
            ' Mods follow the update branch, except the target subfolder is created only after the
            ' update.exe check, so the early exit leaves no extra subfolder behind.
            Dim tempFolder As String = System.IO.Path.Combine(TempPath, SolneZa.SDK.Misc.FileSystem.FixRelativePath(GameMod.ExtractPath, currentServer.OperatingSystem))
            Dim step_id As String = String.Format(AutomationProcesses.DatabaseKey_AutomationBackupSteps_DownloadGameModFormat, SolneZa.SDK.Utility.GetDatabaseValue(AutomationProcesses.DatabaseKey_AutomationField_InstallStep, "0"))
            Dim filePath As String = IIf(currentServer.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows, GameMod.WindowsFileName, GameMod.LinuxFileName)
            If filePath.Equals("update.exe", System.StringComparison.InvariantCultureIgnoreCase) Then
                If Directory.Exists(TempPath) Then
                    Try
                        Directory.Delete(TempPath)
                        If track_list.Contains(TempPath) Then track_list.Remove(TempPath)
                    Catch
                    End Try
                End If
                Exit Sub
            End If
            If Not Directory.Exists(tempFolder) Then
                Directory.CreateDirectory(tempFolder)
                track_list.Add(tempFolder)
            End If
            DownloadFromFileSource(Game, False,
                            Path.Combine(Path.Combine(currentServer.GameFilesPath, Game.Paths.FilesFolderName), step_id),
                            String.Format(AutomationProcesses.DatabaseKey_AutomationProcess_DownloadGameModFormat, AutomationProcesses.DatabaseKey_AutomationResource_DownloadInstallationFiles, Game.Paths.FilesFolderName, step_id),
                            filePath, tempFolder, Nothing, ExcludedFiles, track_list, True, True, CShort(progress + 1),
                            CShort(ProgressEnd - 1))
        ElseIf MapPack IsNot Nothing Then
            ' Map pack files go under CopyPath inside the temporary folder.
            Dim tempFolder As String = System.IO.Path.Combine(TempPath, SolneZa.SDK.Misc.FileSystem.FixRelativePath(MapPack.CopyPath, currentServer.OperatingSystem))
            If Not Directory.Exists(tempFolder) Then
                Directory.CreateDirectory(tempFolder)
                track_list.Add(tempFolder)
            End If
            ' Without a server file list, the pack's single File is fetched once, with the archive
            ' flag on and overwriting as requested.
            If GameServerFiles Is Nothing Then
                Dim step_id As String = String.Format(AutomationProcesses.DatabaseKey_AutomationBackupSteps_DownloadGameMapPackFormat, SolneZa.SDK.Utility.GetDatabaseValue(AutomationProcesses.DatabaseKey_AutomationField_InstallStep, "0"))
                DownloadFromFileSource(Game, False,
                                Path.Combine(Path.Combine(currentServer.GameFilesPath, Game.Paths.FilesFolderName), step_id),
                                String.Format(AutomationProcesses.DatabaseKey_AutomationProcess_DownloadGameMapPackFormat, AutomationProcesses.DatabaseKey_AutomationResource_DownloadInstallationFiles, Game.Paths.FilesFolderName, step_id),
                                MapPack.File, tempFolder, GameServerFiles, ExcludedFiles, track_list, True, OverwriteFiles, CShort(progress + 1),
                                CShort(ProgressEnd - 1))
            Else
                ' With a list, each named file is fetched on its own.
                Dim isDecompressible As Boolean
                Dim mapPath As String

                For Each mapPack_file As String In GameServerFiles
                    isDecompressible = False
                    ' A file counts as an archive only when the pack allows extraction and its
                    ' name ends with an extension from SupportedDecompression, compared with the
                    ' server's name comparison.
                    If MapPack.ExtractFiles Then
                        For Each comp_ext As String In SolneZa.SDK.Misc.CompressionTools.SupportedDecompression
                            If mapPack_file.EndsWith(comp_ext, currentServer.FileSystemComparison) Then
                                isDecompressible = True
                                Exit For
                            End If
                        Next
                    End If
                    Dim existsAlready As Boolean = False
                    ' The existence test looks at the final place in the service root, under
                    ' CopyPath when one is set, not at the temporary folder.
                    If String.IsNullOrEmpty(MapPack.CopyPath) Then
                        mapPath = Path.Combine(Service.RootDirectory, mapPack_file)
                    Else
                        mapPath = Path.Combine(Path.Combine(Service.RootDirectory, SolneZa.SDK.Misc.FileSystem.FixRelativePath(MapPack.CopyPath, currentServer.OperatingSystem)), mapPack_file)
                    End If
                    existsAlready = File.Exists(mapPath)
                    ' Archives are always fetched; other files only when overwriting is allowed or
                    ' the file is not installed yet. Example: with OverwriteFiles False and
                    ' ExtractFiles True, an existing maps/x.bsp is skipped while an existing
                    ' pack.zip is still fetched.
                    If isDecompressible Or OverwriteFiles Or Not existsAlready Then
                        Dim step_id As String = String.Format(AutomationProcesses.DatabaseKey_AutomationBackupSteps_DownloadGameMapPackFormat, SolneZa.SDK.Utility.GetDatabaseValue(AutomationProcesses.DatabaseKey_AutomationField_InstallStep, "0"))
                        DownloadFromFileSource(Game, False,
                                    Path.Combine(Path.Combine(currentServer.GameFilesPath, Game.Paths.FilesFolderName), step_id),
                                    String.Format(AutomationProcesses.DatabaseKey_AutomationProcess_DownloadGameMapPackFormat, AutomationProcesses.DatabaseKey_AutomationResource_DownloadInstallationFiles, Game.Paths.FilesFolderName, step_id),
                            mapPack_file, tempFolder, GameServerFiles, ExcludedFiles, track_list, isDecompressible, OverwriteFiles,
                            CShort(progress + 1), CShort(ProgressEnd - 1))
                    End If
                Next
            End If
        Else
            ' Steam or an external source is used only when the server does not already list the
            ' game among its available game and voice servers; the call after this block runs in
            ' either case.
            If currentServer.GetAvailableGameAndVoiceServers(False, True).FindByKey(Game.GameId) Is Nothing Then
                ' The Steam update tool is tried before steamcmd, and both need a non-empty
                ' dynamic Steam game type.
                If Game.Steam.EnableSteamUpdateTool And Not String.IsNullOrEmpty(Game.Steam.GetDynamicSteamGameType(Game, Service)) Then
                    DownloadSteamGame(Game, track_list, process_list, ProgressEnd, False)
                    ' Download via steamcmd.exe
                ElseIf Game.Steam.EnableSteamCmd And Not String.IsNullOrEmpty(Game.Steam.GetDynamicSteamGameType(Game, Service)) Then
                    Dim steamUsername As String = SolneZa.SDK.Utility.GetDatabaseValue(AutomationProcesses.DatabaseKey_SteamAccountUsername)
                    Dim steamPassword As String = SolneZa.SDK.Utility.GetDatabaseValue(AutomationProcesses.DatabaseKey_SteamAccountPassword)
                    ' The stored password is decrypted only when present; a missing username stops
                    ' the install, while an empty password is passed on as is.
                    If Not String.IsNullOrEmpty(steamPassword) Then steamPassword = SolneZa.SDK.Security.Encryption.DecryptString128Bit(steamPassword)

                    If String.IsNullOrEmpty(steamUsername) Then
                        Throw New Exception(Resources.AutomationProcesses.Message_SteamAccountRequired)
                    End If
                    DownloadSteamGameCmd(Game, track_list, process_list, ProgressEnd, False, steamUsername, steamPassword, String.Empty, Nothing, True)
                ElseIf Game.Paths.EnableExternalDownload Then
                    Dim zipPath As String = String.Empty
                    ' The lock lets only one thread at a time run the external download and script
                    ' through progressMutex; the shared progress value is also updated inside it.
                    SyncLock progressMutex
                        If Not String.IsNullOrEmpty(Game.Paths.ExternalDownloadUrl) Then
                            WriteLog(Resources.AutomationProcesses.Message_DownloadingFromUrl)

                            ' Reset WebClient
                            DisposeWebClient()

                            ' Determine location of Zip file
                            zipPath = IO.Path.Combine(currentServer.GameFilesPath, Game.Paths.ExternalDownloadSaveName)
                            If Not IO.Directory.Exists(IO.Path.GetDirectoryName(zipPath)) Then
                                IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(zipPath))
                            End If

                            ' The zip path is in ExcludedFiles while it is downloaded and
                            ' extracted, and is taken out again after the lock is released.
                            ExcludedFiles.Add(zipPath)

                            ' Download the Zip file
                            downloadClient = New SolneZa.SDK.Misc.WebClient()
                            ' The download fills half of the remaining progress range. Example:
                            ' progress 20 and ProgressEnd 60 give 40 * 0.5 / 100 = 0.2 per
                            ' percent, so 50 percent shows 30 and a finished download shows 40.
                            Dim increment As Double = CShort(ProgressEnd - progress) * 0.5 / 100.0
                            Dim start_progress As Short = progress
                            ' lastPct makes the log line be rewritten only when the whole
                            ' percentage rises, not on every poll.
                            Dim lastPct As Integer = 0
                            WriteDebugLog(String.Format(AutomationProcesses.DebugMessage_DownloadingUrlToFormat, zipPath))
                            downloadClient.DownloadFileAsync(Game.Paths.ExternalDownloadUrl, zipPath)
                            ' The asynchronous download is polled every 100 ms until IsBusy turns
                            ' false; ending at anything other than exactly 100 percent counts as
                            ' failure and throws.
                            Do
                                If downloadClient.DownloadProgress > lastPct Then

                                    ' Update the progress bar
                                    Dim curPct As Short = CShort(Fix(downloadClient.DownloadProgress))
                                    lastPct = curPct
                                    progress = Math.Round(start_progress + (curPct * increment), 0)
                                    RewriteLastLogEntry(Resources.AutomationProcesses.Message_DownloadingFromUrlPctFormat(curPct), progress, False)
                                End If

                                ' Sleep so we don't cause ridiculously high CPU usage
                                Thread.Sleep(100)
                            Loop While downloadClient.IsBusy

                            ' Throw exceptions for failed downloads
                            If downloadClient.DownloadProgress <> 100 Then _
                                Throw New Exception(Resources.AutomationProcesses.Message_DownloadFailedFormat(downloadClient.DownloadProgress))

                            downloadClient = Nothing

                            ' Extract if desired
                            Select Case Game.Paths.ExternalDownloadExtractOption
                                ' Only these two options decompress; with any other option the
                                ' downloaded file stays at zipPath.
                                Case ExternalDownloadExtractOptions.ExtractToGameInstalls, ExternalDownloadExtractOptions.ExtractToSubFolder
                                    Dim tool As New SolneZa.SDK.Misc.CompressionTools()
                                    tool.ThrowException = True

                                    Dim tool_extractTo As String = currentServer.GameFilesPath

                                    ' ExtractToGameInstalls unpacks into the root of the server's
                                    ' game files folder, ExtractToSubFolder into the game's
                                    ' FilesFolderName folder inside it.
                                    If Game.Paths.ExternalDownloadExtractOption = ExternalDownloadExtractOptions.ExtractToSubFolder Then _
                                        tool_extractTo = Path.Combine(currentServer.GameFilesPath, Game.Paths.FilesFolderName)

                                    If Not Directory.Exists(tool_extractTo) Then Directory.CreateDirectory(tool_extractTo)
                                    WriteLog(AutomationProcesses.Message_ExtractingFiles)
                                    tool.Decompress(zipPath, tool_extractTo)

                                    ' Delete the Zip once extracted
                                    File.Delete(zipPath)
                            End Select

                        End If
                        ' The script runs even when no URL is set. A true DisableExtScripts value
                        ' in SolneZa.Automation.xml in the current working directory turns scripts
                        ' off, and the install then fails with an exception instead of skipping
                        ' the script.
                        If Not String.IsNullOrEmpty(Game.Paths.ExternalDownloadScript.Trim()) Then
                            Dim Enable = True
                            If File.Exists("SolneZa.Automation.xml") Then
                                Dim t As New SolneZa.SDK.Database.XmlField()
                                t.LoadFromFile("SolneZa.Automation.xml")

                                If CBool(t.GetValue("DisableExtScripts", False)) = True Then
                                    Enable = False
                                End If
                            End If
                            If Enable Then
                                Dim fileFolder As String = IO.Path.Combine(currentServer.GameFilesPath,
                                                                           Game.Paths.FilesFolderName)
                                If Not Directory.Exists(fileFolder) Then Directory.CreateDirectory(fileFolder)
                                WriteLog(Resources.AutomationProcesses.Message_ExecutingDownloadScript)
                                ' The script gets a fresh empty object list and sees as variables
                                ' the game files path, the files folder name and path, and the
                                ' downloaded zip's path and base name.
                                Dim scriptUtil As New ScriptUtility(New SolneZa.SDK.Objects.ObjectList())
                                ' The engine is looked up by ExternalDownloadScriptEngineId and
                                ' named by its ShortName when the script is set.
                                Dim engine As New SolneZa.SDK.Objects.ScriptEngine(Game.Paths.ExternalDownloadScriptEngineId)
                                scriptUtil.ScriptEngineManager.AddVariable("CurrentGameAndVoiceFilesPath",
                                                                           currentServer.GameFilesPath)
                                scriptUtil.ScriptEngineManager.AddVariable("FilesFolderName",
                                                                           Game.Paths.FilesFolderName)
                                scriptUtil.ScriptEngineManager.AddVariable("FilesFolderPath", fileFolder)
                                scriptUtil.ScriptEngineManager.AddVariable("scriptUtility.EngineLocation",
                                                                           currentServer.GameFilesPath)
                                scriptUtil.ScriptEngineManager.AddVariable("DownloadZip", zipPath)
                                scriptUtil.ScriptEngineManager.AddVariable("DownloadZipFilename",
                                                                           Path.GetFileNameWithoutExtension(zipPath))
                                scriptUtil.ScriptEngineManager.SetScript(engine.ShortName,
                                                                         Game.Paths.ExternalDownloadScript, Nothing)
                                scriptUtil.ScriptEngineManager.Execute()
                            Else
                                Throw New Exception(Resources.AutomationProcesses.Message_DownloadScriptDisabled)
                            End If

                        End If



                    End SyncLock
                    ExcludedFiles.Remove(zipPath)
                Else
                    ' Throw an exception as the server owner will need to correct the file template
                    Throw New Exception(Resources.AutomationProcesses.Message_GameFilesNotAvailable)
                End If
            End If

            ' Whatever the source above, the game's folder name under the server's game files path
            ' is then handed to DownloadFromFileSource along with TempPath and a progress range
            ' short of ProgressEnd.
            DownloadFromFileSource(Game, True, currentServer.GameFilesPath, Nothing,
                            Game.Paths.FilesFolderName, TempPath, Nothing, ExcludedFiles,
                            track_list, True, True, CShort(progress + 1), CShort(ProgressEnd - 1))
        End If

        WriteDebugLog(Resources.AutomationProcesses.DebugMessage_MovingTempDirFormat(Service.RootDirectory))
        ' The service root is created if missing and added to track_list.
        If Not Directory.Exists(Service.RootDirectory) Then
            Directory.CreateDirectory(Service.RootDirectory)
            track_list.Add(Service.RootDirectory)
        End If

        Dim Directory_Info As New IO.DirectoryInfo(TempPath)

        ' For a base install with CreateSymlink, the root is replaced by the temporary folder and
        ' a symlink to the shared game files folder is made for the service; the non-recursive
        ' Directory.Delete needs the root to be empty, which holds when it was just created above.
        If Game.CreateSymlink = True And AddAndExtract = True Then
            If Directory.Exists(Service.RootDirectory) Then
                Directory.Delete(Service.RootDirectory)
                Directory.Move(TempPath, Service.RootDirectory)
                CreateSymlink(IO.Path.Combine(currentServer.GameFilesPath, Game.Paths.FilesFolderName), Service)
            End If
        Else
            WriteDebugLog(String.Format(AutomationProcesses.DebugMessage_MovingFolderToFormat, Directory_Info, Service.RootDirectory))
            ' In every other case the temporary folder is merged into the service root, with
            ' OverwriteFiles deciding whether existing files are replaced.
            MoveAndOverwriteDirectory(TempPath, Service.RootDirectory, OverwriteFiles)
        End If

        ' After the move TempPath no longer stands as a staging folder, so it is dropped from
        ' track_list.
        track_list.Remove(TempPath)
        ' On Linux, SecureFolder is applied to the service root once all files are in place.
        If currentServer.OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux Then SolneZa.SDK.Misc.Linux.SecureFolder(Service.RootDirectory, True)
        ' A ProgressEnd of -1 leaves progress where the steps above left it.
        If ProgressEnd <> -1 Then
            progress = ProgressEnd
            UpdateProgress(progress)
        End If
    End Sub


    Private Sub DownloadSteamGameCmd(Game As Game, track_list As List(Of String), process_list As List(Of Process), continue_step As Short, Optionals As Boolean, username As String, password As String, token As String, Service As Service, Validate As Boolean)
        ' Forwards to the longer overload, passing Nothing for the extra argument placed just
        ' before Service.
        DownloadSteamGameCmd(Game, track_list, process_list, continue_step, Optionals, username, password, token, Nothing, Service, Validate)
    End Sub

#End Region

End Class
