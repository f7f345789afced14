Imports System.Text.RegularExpressions
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Misc

Namespace Steam
    ''' <summary>
    ''' Turns a Steam store id or a game record into a SchemaForGame (name plus version or build
    ''' id). It gets the version either by running a console command and pulling a build number from
    ''' its standard output, or by calling the Steam Web API.
    ''' </summary>
    Public Class SteamApi

        ''' <summary>
        ''' Four hard-coded store ids take a local path: the name is fixed and the version is parsed
        ''' from the output of a command run in a shell. Every other id needs a "SteamApiKey"
        ''' database value and goes to the Web API. On the local path the version stays empty when
        ''' nothing matches.
        ''' </summary>
        Public Shared Function GetSchemaForGame(storeId As Integer) As SchemaForGame
            Dim mySchema As New SchemaForGame() With {
                    .GameName = String.Empty,
                    .GameVersion = String.Empty
                }

            Dim updaterEecutable As String = String.Empty

            If storeId = 730 Or storeId = 346110 Or storeId = 440900 Or storeId = 2399830 Then
                Select Case storeId
                    Case 730
                        mySchema.GameName = "Counter Strike: Global Offensive"
                        updaterEecutable = "-game csgo  +login anonymous +app_info_update 1 +app_info_print 730 +quit"
                        Exit Select
                    Case 346110
                        mySchema.GameName = "AntiMatter"
                        ' Unlike the other ids, 346110 asks for an app update with validate rather
                        ' than an info print, yet its output is searched for the same BuildID
                        ' pattern.
                        updaterEecutable = "-game antimatter +login anonymous +app_update 346110 validate +quit"
                        Exit Select
                    Case 440900
                        mySchema.GameName = "Conan Exiles"
                        updaterEecutable = "-game conanexiles +login anonymous +app_info_update 1 +app_info_print 440900 +quit"
                        Exit Select
                    Case 2399830
                        mySchema.GameName = "ARK Survival Evolved"
                        updaterEecutable = "-game arkse +login anonymous +app_info_update 1 +app_info_print 2399830 +quit"
                        Exit Select
                    Case Else
                        mySchema.GameName = "New Installerless Game"
                        Exit Select
                End Select

                Dim cmdPath As String = "C:\windows\" & IIf(Environment.OSVersion.Platform = PlatformID.Unix, "sh", "system32\\cmd.exe").ToString()        'Path to cmd.exe
                ' The build id is the digits after "BuildID" with at most one character between,
                ' matched case-insensitively. "BuildID 4711" and "buildid=4711" give "4711", while
                ' "BuildID: 4711" gives no match because two characters sit between.
                Dim regexPattern As String = "(BuildID.?(?<buildid>\d{1,}))"

                ' Any failure starting or reading the process is swallowed, leaving GameVersion
                ' empty and GameName as chosen above.
                Try
                    'Execute the command in the background
                    Using startedProcess As New Process()
                        'Process should start own process 
                        startedProcess.StartInfo.FileName = cmdPath
                        startedProcess.StartInfo.Arguments = updaterEecutable
                        startedProcess.StartInfo.WorkingDirectory = "c:\"

                        'Pipe the output stream into our own stream 
                        startedProcess.StartInfo.RedirectStandardOutput = True
                        startedProcess.StartInfo.UseShellExecute = False

                        'Start process and wait until it is complete. 
                        startedProcess.Start()
                        ' ReadToEnd blocks until the child closes its output, so the whole output
                        ' is searched once and only the first match is used.
                        Dim consoleOutput As Match = Regex.Match(startedProcess.StandardOutput.ReadToEnd(), regexPattern, RegexOptions.IgnoreCase)

                        If consoleOutput.Success Then
                            Dim buildid As String = consoleOutput.Groups("buildid").Value
                            mySchema.GameVersion = buildid
                        End If
                        ' The child has normally exited once its output is closed; Kill covers the
                        ' case where it is still running.
                        If Not startedProcess.HasExited Then
                            'Kill process
                            'This will cancel the running process
                            startedProcess.Kill()
                        End If
                    End Using
                Catch
                    'Do nothing
                End Try
            Else

                ' The key is read before any request; a missing or empty value stops here with the
                ' resource message.
                Dim apikey As String = SolneZa.SDK.Utility.GetDatabaseValue("SteamApiKey")

                If String.IsNullOrEmpty(apikey) Then
                    Throw New Exception(Resources.SteamApi.SteamApiKeyRequired)
                End If
                Dim getAppDetailUrl As String = String.Format("https://api.steampowered.com/ISteamApps/GetAppdetails/v2/?key={0}&appid={1}", apikey, storeId)
                Dim getAppListUrl As String = String.Format("https://api.steampowered.com/ISteamApps/GetAppList/v2/?key={0}&appid={1}", apikey, storeId)

                Dim wc As New WebClient()
                Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer()
                ' Raised to the maximum so large JSON responses do not exceed the serializer's
                ' default length limit.
                serializer.MaxJsonLength = Int32.MaxValue

                Dim appDic As Dictionary(Of String, Object)
                ' reset mySchema
                mySchema.GameName = String.Empty
                mySchema.GameVersion = String.Empty

                Try

                    ' The two requests go one after another through the same WebClient; this first
                    ' one supplies the name and a version.
                    Dim getAppDetail As String = wc.DownloadData(getAppDetailUrl)

                    '' Get GameName from AppDetails API
                    Dim getAppDetailDic As Dictionary(Of String, Object) = CType(serializer.DeserializeObject(getAppDetail), Dictionary(Of String, Object))
                    ' Only a top-level "SteamResponse" object is read. Without it both fields stay
                    ' empty, and missing "GameName" or "GameVersion" keys give empty strings.
                    If getAppDetailDic.ContainsKey("SteamResponse") Then

                        appDic = CType(getAppDetailDic("SteamResponse"), Dictionary(Of String, Object))

                        If appDic.ContainsKey("GameName") Then
                            mySchema.GameName = CStr(appDic("GameName"))
                        Else
                            mySchema.GameName = String.Empty
                        End If

                        If appDic.ContainsKey("GameVersion") Then
                            mySchema.GameVersion = CStr(appDic("GameVersion"))
                        Else
                            mySchema.GameVersion = String.Empty
                        End If

                    End If
                Catch ex As Net.WebException

                    ' Web errors whose message mentions 400 or 403 are ignored, so a rejected
                    ' request leaves the schema empty and the second request still runs. Any other
                    ' web error is rethrown wrapped with its message. Exceptions of other types,
                    ' such as a failed cast, are not caught here.
                    If ex.Message.IndexOf("400") = -1 And ex.Message.IndexOf("403") = -1 Then
                        Throw New Exception(
                            String.Format(
                                "Reading Steam Client [GetAppDetailUrl] resolved an unkown error: {0}",
                                ex.Message))
                    End If
                End Try
                ' apply some delay
                Try
                    System.Threading.Thread.Sleep(1000)

                    ' Everything in this block, including a failed request or unexpected JSON, is
                    ' swallowed by the empty Catch, so the version from the first request stands.
                    Dim getAppList As String = wc.DownloadData(getAppListUrl)
                    '' Get BuildId from AppList API 
                    Dim getAppListDic As Dictionary(Of String, Object) = CType(serializer.DeserializeObject(getAppList), Dictionary(Of String, Object))
                    If getAppListDic.ContainsKey("applist") Then
                        appDic = CType(getAppListDic("applist"), Dictionary(Of String, Object))
                        If appDic.ContainsKey("appid") AndAlso appDic.ContainsKey("appid") AndAlso appDic.ContainsKey("buildid") Then
                            ' The build id is appended in parentheses: version "1.0" and buildid
                            ' 42 give "1.0 (42)"; with an empty version the result is " (42)".
                            mySchema.GameVersion = mySchema.GameVersion & " (" & CStr(appDic("buildid")) & ")"
                        End If
                    End If

                Catch

                End Try
            End If

            ' Returned on every path that does not throw.
            Return mySchema
        End Function

        ''' <summary>
        ''' Reads the branch name from the "branchname" group matched in the dynamic game-type
        ''' string for this game and service, and returns "public" when the pattern does not match.
        ''' It uses the same pattern as the next overload.
        ''' </summary>
        Public Function GetBetaBranch(game As Game, service As Service) As String
            Dim regexPattern As String = "\\s\\+\\w{1,}\\s(?<branchname>\\w{1,})\\s"
            Dim scd As String = game.Steam.GetDynamicSteamGameType(game, service)
            Dim steamGameType As String = scd.Split(New Char() {" "c})(0)


            Dim consoleOutput As Match = Regex.Match(scd, regexPattern, RegexOptions.IgnoreCase)
            If consoleOutput.Success Then
                Return consoleOutput.Groups("branchname").Value
            Else
                Return "public"
            End If

        End Function

        ''' <summary>
        ''' Looks up the build id of the branch named in the dynamic game-type string. It caches the
        ''' result per branch in game.CustomFields, so after a successful run the stored build is
        ''' reused for about five minutes without starting a process.
        ''' </summary>
        Public Shared Function GetSchemaForGame(game As Game, service As Service) As SchemaForGame
            Dim regexPattern As String = "\\s\\+\\w{1,}\\s(?<branchname>\\w{1,})\\s"
            Dim scd As String = game.Steam.GetDynamicSteamGameType(game, service)
            Dim steamGameType As String = scd.Split(New Char() {" "c})(0)


            Dim consoleOutput As Match = Regex.Match(scd, regexPattern, RegexOptions.IgnoreCase)
            If consoleOutput.Success Then
                Dim branchname As String = consoleOutput.Groups("branchname").Value
                ' Branch BuildId
                Dim branchBuild As String = String.Format("Branch_{0}_Build", branchname)
                ' Run Every 5 Minutes
                Dim branchBuildCacheDate As String = String.Format("Branch_{0}_Cache_Date", branchname)

                ' The command runs when no timestamp is stored or DateDiff reports more than 5
                ' minutes since it; a difference of exactly 5 still uses the cache. OrElse keeps
                ' CDate from ever seeing Nothing.
                If game.CustomFields(branchBuildCacheDate) Is Nothing OrElse DateDiff(DateInterval.Minute, CDate(game.CustomFields(branchBuildCacheDate)), Now) > 5 Then
                    Dim srvAccount As String = game.Steam.SteamAcount
                    Dim srvPword As String = game.Steam.SteamPassword

                    ' Database credentials replace the game's own only when its account is empty;
                    ' a game account with an empty password is used as it is.
                    If String.IsNullOrEmpty(srvAccount) Then
                        srvAccount = SolneZa.SDK.Utility.GetDatabaseValue("SteamAccount")
                        srvPword = SolneZa.SDK.Utility.GetDatabaseValue("SteamClearTextPW")
                    End If

                    ' Builds "+login account password" followed by the quoted game type and
                    ' "update validate". The game type is the first space-separated token of the
                    ' dynamic string.
                    Dim tsAppRunCmd As String = String.Format("+login {0} {1}" & " ""{2} update validate", srvAccount, srvPword, steamGameType)
                    Dim cmdPath As String = "C:\windows\" & IIf(Environment.OSVersion.Platform = PlatformID.Unix, "sh", "system32\\cmd.exe").ToString()        'Path to cmd.exe
                    ' The branch name is placed into the pattern, which wants digits ending in "}"
                    ' right after it: for branch "public", the output "public 5120}" yields
                    ' "5120".
                    Dim regexPattern2 As String = "(" & branchname & ".?(?<buildid>\d{1,})\})"

                    Using startedProcess As New Process()
                        startedProcess.StartInfo.FileName = cmdPath
                        startedProcess.StartInfo.Arguments = tsAppRunCmd
                        startedProcess.StartInfo.WorkingDirectory = "c:\"
                        startedProcess.StartInfo.RedirectStandardOutput = True
                        startedProcess.StartInfo.UseShellExecute = False

                        startedProcess.Start()
                        Dim consoleOutput2 As Match = Regex.Match(startedProcess.StandardOutput.ReadToEnd(), regexPattern2, RegexOptions.IgnoreCase)

                        If consoleOutput2.Success Then
                            ' The build and the current time are stored and the game is saved, so
                            ' later calls within the window take the cached branch without
                            ' starting a process.
                            game.CustomFields(branchBuild) = consoleOutput2.Groups("buildid").Value
                            game.CustomFields(branchBuildCacheDate) = Date.Now
                            game.Save()

                            Return New SchemaForGame With {
                                .GameName = game.Name,
                                .GameVersion = consoleOutput2.Groups("buildid").Value
                            }
                        Else
                            ' A missing match only writes a console note and stores nothing, so
                            ' the next call runs the command again.
                            Console.WriteLine("Exit Due not valid return vale.")
                        End If

                        If Not startedProcess.HasExited Then
                            startedProcess.Kill()
                        End If
                    End Using
                Else
                    ' The cached path returns the stored build string without starting a process.
                    Return New SchemaForGame() With {
                            .GameName = game.Name,
                            .GameVersion = CStr(game.CustomFields(branchBuild))
                        }
                End If
            End If

            ' Reached when the branch pattern does not match or the command output had no build
            ' id. GameName and GameVersion are left at the SchemaForGame defaults, unlike the next
            ' overload.
            Return New SchemaForGame()
        End Function

        ''' <summary>
        ''' Runs the same command as the cached overload, but for a caller-given branch (default
        ''' "public") and the game's static SteamGameType, and with no caching. When nothing matches
        ''' it returns the game name with an empty version.
        ''' </summary>
        Public Shared Function GetSchemaForGame(game As Game, Optional branch As String = "public") As SchemaForGame
            ' Only the first space-separated token is used: "app -beta x" gives "app".
            Dim steamGameType As String = game.Steam.SteamGameType.Split(New Char() {" "c})(0)

            Dim srvAccount As String = game.Steam.SteamAcount
            Dim srvPword As String = game.Steam.SteamPassword

            If String.IsNullOrEmpty(srvAccount) Then
                srvAccount = SolneZa.SDK.Utility.GetDatabaseValue("SteamAccount")
                srvPword = SolneZa.SDK.Utility.GetDatabaseValue("SteamClearTextPW")
            End If

            Dim tsAppRunCmd As String = String.Format("+login {0} {1}" & " ""{2} update validate", srvAccount, srvPword, steamGameType)
            Dim cmdPath As String = "C:\windows\" & IIf(Environment.OSVersion.Platform = PlatformID.Unix, "sh", "system32\\cmd.exe").ToString()        'Path to cmd.exe 
            Dim regexPattern As String = "(" & branch & ".?(?<buildid>\d{1,})\})"

            Using startedProcess As New Process()
                startedProcess.StartInfo.FileName = cmdPath
                startedProcess.StartInfo.Arguments = tsAppRunCmd
                startedProcess.StartInfo.WorkingDirectory = "c:\"
                startedProcess.StartInfo.RedirectStandardOutput = True
                startedProcess.StartInfo.UseShellExecute = False

                startedProcess.Start()
                Dim consoleOutput As Match = Regex.Match(startedProcess.StandardOutput.ReadToEnd(), regexPattern, RegexOptions.IgnoreCase)

                If consoleOutput.Success Then
                    Return New SchemaForGame() With {
                        .GameName = game.Name,
                        .GameVersion = consoleOutput.Groups("buildid").Value
                    }
                Else
                    Console.WriteLine("Exit Due not valid return vale.")
                End If

                If Not startedProcess.HasExited Then
                    startedProcess.Kill()
                End If
            End Using

            Return New SchemaForGame() With {
                .GameName = game.Name,
                .GameVersion = String.Empty
            }

        End Function
    End Class
End Namespace
