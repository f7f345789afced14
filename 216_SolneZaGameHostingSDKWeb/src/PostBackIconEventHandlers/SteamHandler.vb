' Turns a click on a Steam update icon into two script files on a game server and a browser
' console window that follows the update. ClickHandler and GetUrl(backgroundColor, textColor) run
' the same sequence. They check the "CreateFiles" permission and the service status, then look up
' the service's server. They then take one of two routes, chosen by game.Steam.EnableSteamCmd:
' write a SteamCmd script, or build arguments for the update tool. Last, they fill a wrapper
' script from a resource template, write it in code page 1252 and pass its name to
' RemoteSteamUpdate to get a console URL. The class keeps no fields; each call reads the current
' selected service and game afresh.
Imports System.IO
Imports System.Text
Imports System.Web
Imports Telerik.Web.UI
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web.UI
Imports DBUtility = SolneZa.SDK.Utility
Imports Encryption = SolneZa.SDK.Security.Encryption
Imports FileSystem = SolneZa.SDK.Misc.FileSystem
Imports WebUtility = SolneZa.SDK.Web.Utility

Namespace PostBackIconEventHandlers
    ''' <summary>
    ''' Carries no state of its own, so every handler call starts from the request's selected
    ''' service and game and creates new script files with fresh random and GUID names.
    ''' </summary>
    Public Class SteamHandler
        Implements IPostBackMenuIconEventHandler

        ''' <summary>
        ''' Runs the whole update on a postback. It writes the SteamCmd script (when enabled) and
        ''' then the wrapper script, builds a RemoteSteamUpdate from the wrapper name and the
        ''' clicked control's caption, and sends client script that opens the console in a rad
        ''' window. It returns nothing; the window opening is the only visible result.
        ''' </summary>
        Public Sub ClickHandler(sender As Object, e As EventArgs) Implements IPostBackMenuIconEventHandler.ClickHandler
            ' Every failure below, from a permission refusal to a bad cast of sender, ends in the
            ' Catch. The error is logged there and no client script is sent.
            Try
                ' Both lookups come from the current request's selection, so this handler always
                ' acts on whatever service and game the page has selected, not on values passed
                ' in.
                Dim service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
                Dim game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
                ' The right checked is the "CreateFiles" permission of this service, whatever the
                ' variable name suggests; a user without it gets a SecurityException with the
                ' shared access-denied message.
                Dim changeSettingsPermission = service.GetPermission("CreateFiles")

                If Not changeSettingsPermission.CurrentUserHasPermission() Then
                    Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                End If

                ' A service whose stored status is Unknown is refused before any file is touched
                ' on the server.
                If service.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then
                    Throw New Exception(Resources.PostBackIconEventHandlers.SteamHandler.Message_NotAvailable)
                End If

                ' The server object comes from the cache by the service's ServerId. All file
                ' writes, directory checks and path helpers below go through this object's
                ' services.
                Dim server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(service.ServerId)
                Dim monitorDirectory As String = server.ServerUtilitiesService.GetMonitorDirectory()
                Dim tempDirectory As String = server.ServerUtilitiesService.GetTemporaryDirectory()
                Dim scriptFilePath = String.Empty
                Dim sdkCredentials = service.GetServiceCredentials()
                ' True only when the game asks for it and the service's credentials name a user.
                ' An empty user falls back to the shared steamcmd folder even if the game flag is
                ' set.
                Dim runAsServiceUser As Boolean = ((game.Steam.RunAsServiceUser) AndAlso Not String.IsNullOrEmpty(sdkCredentials.User))
                ' These paths start empty because only some branches set them, while the format
                ' calls further down read all of them. On the update-tool route
                ' autoUpdateDirectory and steamCmdLocation stay empty.
                Dim autoUpdateDirectory = String.Empty
                Dim userHome = String.Empty
                Dim steamCmdLocation = String.Empty
                Dim steamAccount As String
                Dim steamPassword As String
                Dim logonType As String
                Dim steamDownloadFileName As String
                Dim steamDownloadScript As String
                Dim rawUpdateArg As String

                If (game.Steam.EnableSteamCmd) Then
                    ' The 8-character random suffix gives each click its own script name, e.g.
                    ' steamcmdupdate-ab12cd34.txt, so two updates started close together do not
                    ' overwrite each other's script.
                    steamDownloadFileName = String.Format("steamcmdupdate-{0}.txt", SolneZa.SDK.Misc.Random.RandomString(8))
                    ' SteamCmd is prepared on the server before any steamcmd path is computed or
                    ' any script is written into that folder.
                    server.GameHostingUtilitiesService.PrepareSteamCmd()

                    Select Case server.OperatingSystem
                        Case OperatingSystem.Windows
                            If (runAsServiceUser) Then
                                ' With a service user the script path is absolute and quoted, so
                                ' +runscript gets the full location inside the user's own steamcmd
                                ' folder, e.g. +runscript
                                ' "<UserFilesPath>\steamcmd\steamcmdupdate-ab12cd34.txt".
                                steamCmdLocation = FileSystem.CombinePath(server.UserFilesPath, "steamcmd", server.OperatingSystem)
                                autoUpdateDirectory = steamCmdLocation
                                scriptFilePath = String.Format("+runscript ""{0}""",
                                                               FileSystem.CombinePath(steamCmdLocation,
                                                                                      steamDownloadFileName,
                                                                                      server.OperatingSystem))
                            Else
                                ' Without a service user both the SteamCmd folder and the folder
                                ' later passed to the wrapper template are the server's shared
                                ' "steamcmd" path, and +runscript gets only the bare file name.
                                autoUpdateDirectory = server.FileSystemService.GetFullPath("steamcmd")
                                steamCmdLocation = server.FileSystemService.GetFullPath("steamcmd")
                                scriptFilePath = "+runscript " & steamDownloadFileName
                            End If
                        Case OperatingSystem.Linux
                            ' The per-service settings file is optional. Its bytes are decoded as
                            ' UTF-16 (Encoding.Unicode), and only the "start_launch_exe" entry is
                            ' read from it.
                            Dim settingsFilePath As String = $"META-INF/scconfigs/{service.ServiceId}.xml"
                            ' Nothing marks the launch command when the settings file or its entry
                            ' is missing, and then no extra arguments are added at the end of this
                            ' branch.
                            Dim launchCommand As String = Nothing

                            If (server.FileSystemService.FileExists(settingsFilePath)) Then
                                Dim settingsXml As New XmlField()
                                settingsXml.LoadXml(Encoding.Unicode.GetString(server.FileSystemService.ReadFile(settingsFilePath)))
                                launchCommand = CType(settingsXml("start_launch_exe"), String)
                            End If

                            If (runAsServiceUser) Then
                                ' On Linux the service user's own SteamCmd folder is placed under
                                ' that user's home directory. userHome is set only here, and it is
                                ' read again further down when the temporary directory is moved
                                ' for the same user.
                                userHome = server.FileSystemService.GetUserHome(sdkCredentials.User)
                                steamCmdLocation = FileSystem.CombinePath(userHome, "steamcmd", server.OperatingSystem)
                                autoUpdateDirectory = steamCmdLocation
                                scriptFilePath = String.Format("+runscript ""{0}""",
                                                               FileSystem.CombinePath(steamCmdLocation,
                                                                                      steamDownloadFileName,
                                                                                      server.OperatingSystem))
                            Else
                                steamCmdLocation = server.FileSystemService.GetFullPath("steamcmd")
                                autoUpdateDirectory = steamCmdLocation
                                scriptFilePath = "+runscript " & steamDownloadFileName
                            End If

                            ' When a launch command is known, two quoted arguments are appended
                            ' after +runscript: the fixed steamcmd binary path and the launch
                            ' command made relative. For example, RootDirectory "/srv/gs/7/" and
                            ' launchCommand "/srv/gs/7/start.sh" give "start.sh".
                            If (Not String.IsNullOrEmpty(launchCommand)) Then
                                scriptFilePath &= String.Format(" ""{0}"" ""{1}""",
                                                                FileSystem.FixAbsolutePath(
                                                                    "steamcmd/linux32/steamcmd",
                                                                    service.OperatingSystem),
                                                                launchCommand.Replace(service.RootDirectory, String.Empty))
                            End If
                        Case Else
                            ' Only Windows and Linux servers are handled; any other operating
                            ' system stops the click here and is logged.
                            Throw New NotImplementedException(server.OperatingSystem.ToString())
                    End Select

                    ' Global Steam credentials come from the database. The stored password is
                    ' decrypted only when present, so an empty password stays empty.
                    steamAccount = DBUtility.GetDatabaseValue("SteamAccount")
                    steamPassword = DBUtility.GetDatabaseValue("SteamPassword")
                    logonType = String.Empty

                    If (Not String.IsNullOrEmpty(steamPassword)) Then
                        steamPassword = Encryption.DecryptString128Bit(steamPassword)
                    End If

                    ' logonType always reaches the template as "login" here, since it was just set
                    ' empty.
                    If (String.IsNullOrEmpty(logonType)) Then
                        logonType = "login"
                    End If

                    ' A Steam account set on the service replaces both global values. The
                    ' service's password is then taken as service.Steam provides it, without the
                    ' decryption step.
                    If (Not String.IsNullOrEmpty(service.Steam.SteamAcount)) Then
                        steamAccount = service.Steam.SteamAcount
                        steamPassword = service.Steam.SteamPassword
                    End If

                    ' check if valid steam result
                    If String.IsNullOrEmpty(steamAccount) Then
                        Throw New Exception(Resources.PostBackIconEventHandlers.SteamHandler.Message_SteamAccountRequired)
                    End If

                    ' An account named "anonymous", in any letter case, selects the anonymous
                    ' template, which receives no password or logon type. Any other name uses the
                    ' full login template.
                    If (steamAccount.Equals("anonymous", StringComparison.InvariantCultureIgnoreCase)) Then
                        steamDownloadScript =
                            SolneZa.GameHosting.SDK.Resources.SteamCmd.Command_SteamCmdDownloadScriptAnonymousFormat(steamAccount,
                                                                                             service.RootDirectory,
                                                                                             service.Steam.GetDynamicSteamGameType(
                                                                                                 game, service),
                                                                                             IIf(
                                                                                                 service.Steam.Validate,
                                                                                                 "validate",
                                                                                                 String.Empty),
                                                                                             game.Steam.ExtraCommandLineOptions _
                                                                                                 .Replace(
                                                                                                     "+"c, ControlChars.Lf))
                    Else
                        steamDownloadScript =
                            SolneZa.GameHosting.SDK.Resources.SteamCmd.Command_SteamCmdDownloadScriptFormat(steamAccount, steamPassword,
                                                                                    logonType,
                                                                                    service.RootDirectory,
                                                                                    service.Steam.GetDynamicSteamGameType(
                                                                                        game, service),
                                                                                    IIf(
                                                                                        service.Steam.Validate,
                                                                                        "validate",
                                                                                        String.Empty),
                                                                                    game.Steam.ExtraCommandLineOptions _
                                                                                        .Replace("+"c, ControlChars.Lf))
                    End If

                    ' The folder is created when absent, so the first update for a new service
                    ' user can still write its script.
                    If Not server.FileSystemService.DirectoryExists(steamCmdLocation) Then
                        server.FileSystemService.CreateDirectory(steamCmdLocation)
                    End If

                    ' Windows servers get the script in UTF-8, others in the web server's default
                    ' encoding. The chosen code page is passed with the bytes so the server side
                    ' can match it.
                    Dim enc = DirectCast(
                        IIf(server.OperatingSystem = OperatingSystem.Windows, Encoding.UTF8,
                            Encoding.Default), Encoding)
                    ' The script is written into steamCmdLocation with the server's own separator,
                    ' so its name matches the one used in scriptFilePath and rawUpdateArg.
                    server.FileSystemService.CreateTextFile(
                        $"{steamCmdLocation}{server.FileSystemDirectorySeparator}{steamDownloadFileName}",
                        enc.GetBytes(steamDownloadScript),
                        enc.CodePage)

                    ' The wrapper passes the script by bare name, e.g. "+exec
                    ' steamcmdupdate-ab12cd34.txt".
                    rawUpdateArg = String.Format("+exec {0}", steamDownloadFileName)
                Else
                    ' Without SteamCmd no script file is written; the update tool's arguments come
                    ' from a resource format. Trailing slashes are removed from the root, so
                    ' "C:\games\7\" becomes "C:\games\7", and "-validate" is added only when the
                    ' service asks for validation.
                    rawUpdateArg =
                        SolneZa.GameHosting.SDK.Resources.SteamCmd.Command_HldsUpdateToolArgsFormat(
                            service.Steam.GetDynamicSteamGameType(game, service),
                            service.RootDirectory.TrimEnd("\"c, "/"c),
                            IIf(service.Steam.Validate, "-validate", String.Empty))

                    ' This test uses the game's operating system, not the server's. When a launch
                    ' command is known, scriptFilePath becomes that command with the root
                    ' directory appended directly, e.g. "start.sh" + "/srv/gs/7/".
                    If (game.OperatingSystem = OperatingSystem.Linux) Then
                        Dim settingsFilePath As String = $"META-INF/scconfigs/{service.ServiceId}.xml"
                        If (server.FileSystemService.FileExists(settingsFilePath)) Then
                            Dim settingsXml As New XmlField()
                            settingsXml.LoadXml(Encoding.Unicode.GetString(server.FileSystemService.ReadFile(settingsFilePath)))
                            Dim launchCommand As String = CType(settingsXml("start_launch_exe"), String)
                            If (Not String.IsNullOrEmpty(launchCommand)) Then
                                scriptFilePath = String.Format("{0}{1}", launchCommand, service.RootDirectory)
                            End If
                        End If
                    End If

                End If

                Dim scriptCommand As String
                Dim commandFormat As String
                Dim copyCommand As String

                ' Second stage: the wrapper script, whose text comes from a resource template
                ' picked by server operating system, by route and by whether debug is enabled in
                ' the database.
                Select Case server.OperatingSystem
                    Case OperatingSystem.Windows
                        If (game.Steam.EnableSteamCmd) Then
                            ' On the update-tool route the wrapper refers to the game root with a
                            ' trailing backslash instead of its own folder.
                            scriptCommand = "%~dp0"
                        Else
                            scriptCommand = service.RootDirectory & "\"
                        End If

                        If (game.Steam.EnableSteamCmd) Then

                            ' Each route has a debug and a normal template. Both are filled with
                            ' the same arguments, so they must agree on their placeholders.
                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStoppedSteamCmd_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStoppedSteamCmd
                            End If

                            ' The script is written as app-<guid>.bat into the steamcmd directory
                            ' (the service user's own one under the service user), next to
                            ' steamcmd.exe, which the script finds through %~dp0.
                            copyCommand = FileSystem.CombinePath(autoUpdateDirectory,
                                                                 String.Format("app-{0}.bat",
                                                                               Guid.NewGuid()),
                                                                 server.OperatingSystem)
                        Else
                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStopped_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStopped
                            End If

                            ' On the update-tool route copyCommand holds an xcopy line from the
                            ' temporary directory to a new GUID name, and this whole string is the
                            ' name later handed to CreateTextFile and RemoteSteamUpdate.
                            copyCommand = String.Format("xcopy /s /q ""{0}"" ""{1}""",
                                                         tempDirectory,
                                                         Guid.NewGuid())
                        End If

                        ' Placeholders for Windows: {0} monitor folder, {1} service id, {2} drive,
                        ' {3} root, {4} script folder, {5} update arguments, {6} scriptFilePath,
                        ' {7} auto-update folder. The drive is the first two characters, e.g. "D:"
                        ' from "D:\games\7"; a root shorter than two characters throws and is
                        ' logged.
                        commandFormat = String.Format(commandFormat,
                                                      monitorDirectory,
                                                      service.ServiceId,
                                                      service.RootDirectory.Substring(0, 2),
                                                      service.RootDirectory,
                                                      scriptCommand, rawUpdateArg, scriptFilePath, autoUpdateDirectory)

                        ' fix colorm.bat using / values
                        If File.Exists(HttpContext.Current.Server.MapPath("monitor/scripts/colorm.bat")) Then
                            ' The check looks for the file relative to the current request's path.
                            ' When it exists, every "windows/colorm.bat" in the filled text is
                            ' shortened to "colorm.bat".
                            commandFormat = commandFormat.Replace("windows/colorm.bat", "colorm.bat")
                        End If

                    Case OperatingSystem.Linux
                        If (game.Steam.EnableSteamCmd) Then
                            ' The wrapper finds its own folder in the shell with dirname of $0.
                            ' The quotes are backslash-escaped inside the template text.
                            scriptCommand = "$(dirname \""$0\"")/"

                            If (runAsServiceUser) Then
                                ' For a service user the temporary directory is replaced by an
                                ' "app" folder in that user's home, made absolute. userHome was
                                ' set in the first stage under the same conditions, so it is not
                                ' empty here.
                                tempDirectory = FileSystem.CombinePath(userHome, "app", server.OperatingSystem)
                                tempDirectory = FileSystem.FixAbsolutePath(tempDirectory,
                                                                           server.OperatingSystem)
                            End If
                        Else
                            scriptCommand = service.RootDirectory & "/"
                        End If

                        ' On Linux copyCommand is built the same way for both routes, from the
                        ' temporary directory and a new GUID, and it is again the name used for
                        ' the file write and for RemoteSteamUpdate.
                        copyCommand = String.Format("timestamp=$$ && rsync -a \""{0}/\"" \""{1}\""",
                                                    tempDirectory,
                                                    Guid.NewGuid())
                        If (game.Steam.EnableSteamCmd) Then
                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStoppedSteamCmd_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStoppedSteamCmd
                            End If
                        Else
                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStopped_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStopped
                            End If
                        End If

                        ' regular linux
                        commandFormat = String.Format(commandFormat,
                                                      monitorDirectory,
                                                      service.ServiceId,
                                                      service.RootDirectory,
                                                      scriptCommand, rawUpdateArg, tempDirectory, scriptFilePath,
                                                      autoUpdateDirectory).Replace("sudo ", String.Empty)
                    Case Else
                        ' Same refusal as in the first stage for any operating system other than
                        ' Windows or Linux.
                        Throw New NotImplementedException(server.OperatingSystem)
                End Select

                ' The wrapper is always written in code page 1252, on both Windows and Linux,
                ' unlike the SteamCmd script. The code page is passed with the bytes.
                Dim enc1252 = Encoding.GetEncoding(1252)
                ' The wrapper goes to the copyCommand name, so that exact string must also reach
                ' RemoteSteamUpdate below for the console to run the file just written.
                server.FileSystemService.CreateTextFile(copyCommand, enc1252.GetBytes(commandFormat), enc1252.CodePage)

                Dim ajaxUpdate As RemoteSteamUpdate
                Dim onclickScript As String
                Dim steamDownloadUrl As String

                ' The title shown for the update is the control's tooltip when set, otherwise its
                ' text, after WebUtility.ReplaceValues. Any sender that is not a toolbar button is
                ' cast to RadMenuItem, and a different type throws and is logged.
                If TypeOf sender Is RadToolBarButton Then
                    Dim castedSender = DirectCast(sender, RadToolBarButton)
                    ajaxUpdate = New RemoteSteamUpdate(server, copyCommand, String.Empty,
                                                       WebUtility.ReplaceValues(IIf(
                                                           Not String.IsNullOrEmpty(castedSender.ToolTip),
                                                           castedSender.ToolTip, castedSender.Text)),
                                                       True, service.ServiceId)
                Else
                    Dim castedSender = DirectCast(sender, RadMenuItem)
                    ajaxUpdate = New RemoteSteamUpdate(server, copyCommand, String.Empty,
                                                       WebUtility.ReplaceValues(IIf(
                                                           Not String.IsNullOrEmpty(castedSender.ToolTip),
                                                           castedSender.ToolTip, castedSender.Text)),
                                                       True, service.ServiceId)
                End If

                ' The URL comes from the update object and is what the client window will load.
                steamDownloadUrl = ajaxUpdate.GetUrl()

                ' The current HTTP handler is cast to the SDK page type, so this handler only
                ' works on pages of that type; any other page throws and is logged.
                Dim page = DirectCast(HttpContext.Current.Handler, SolneZa.SDK.Web.UI.Page)
                ' Without a "parent" query value the window opens on this page. With one, it opens
                ' in the parent frame and the current window closes itself.
                If (WebUtility.Page.Request.QueryString("parent") Is Nothing) Then
                    ' The radopen arguments are the console URL, null, the escaped title and the
                    ' ViewService URL for this service.
                    onclickScript = "radopen('{0}', null, '{1}', '{2}');"
                Else
                    onclickScript = "parent.radopen('{0}', null, '{1}', '{2}');parent.closeWindow();"
                End If

                ' PageTitle has "<pre>" removed, CRLF turned into "<br/>" and "'" escaped so it can
                ' sit inside the client script.
                Dim scriptBlock As String = String.Format(onclickScript, steamDownloadUrl, ajaxUpdate.PageTitle.Replace("<pre>", String.Empty).Replace(ControlChars.CrLf, "<br/>").Replace("'", "\'"), WebUtility.Page.ResolveUrl($"~/Services/ViewService.aspx?ServiceId={service.ServiceId}"))
                ' On an AJAX postback the script goes out with the AJAX response. On a full
                ' postback it runs as a startup script after 1000 ms. That startup script is
                ' registered under the key "CreateFiles", so only one registration per
                ' key takes effect on a page.
                If WebUtility.IsAjaxPostBack() Then
                    page.DefaultAjaxManager.ResponseScripts.Add(scriptBlock)
                Else
                    page.ClientScript.RegisterStartupScript(page.[GetType](), "CreateFiles",
                                                       String.Format("setTimeout(function () {{ {0} }}, 1000);",
                                                                     scriptBlock), True)
                End If

            Catch ex As Exception
                ' The exception is only written to the log; the user gets no message and the page
                ' just does not open the console.
                SolneZa.SDK.LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Uses the default console colours, black background ("#000") with white text ("#fff").
        ''' </summary>
        Public Function GetUrl() As String
            Return GetUrl("#000", "#fff")
        End Function

        ''' <summary>
        ''' Builds the same update scripts as ClickHandler, again writing new files on each call.
        ''' The difference: the game's output filters are applied. It returns the console URL, or
        ''' on failure "dialog-error:Error;" followed by the message with CRLF as "&lt;br/&gt;".
        ''' Callers must check for that prefix.
        ''' </summary>
        Public Function GetUrl(backgroundColor As String, textColor As String) As String
            ' Both outcomes, the URL and the error text, end up in msg, so the function always
            ' returns a string and never throws to its caller.
            Dim msg As String
            Try
                Dim service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService()
                Dim game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
                Dim changeSettingsPermission = service.GetPermission("CreateFiles")

                ' Same "CreateFiles" right and Unknown-status refusal as ClickHandler; here the
                ' message becomes the error text the caller receives.
                If Not changeSettingsPermission.CurrentUserHasPermission() Then
                    Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                End If

                If service.StatusFromDb.ServiceStatus = SolneZa.Interfaces.Server.ServiceStatus.Unknown Then
                    Throw New Exception(Resources.PostBackIconEventHandlers.SteamHandler.Message_NotAvailable)
                End If

                Dim server = SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(service.ServerId)
                Dim monitorDirectory As String = server.ServerUtilitiesService.GetMonitorDirectory()
                Dim tempDirectory As String = server.ServerUtilitiesService.GetTemporaryDirectory()
                Dim scriptFilePath = String.Empty
                Dim sdkCredentials = service.GetServiceCredentials()
                ' Same rule as in ClickHandler: service-user folders only when the game asks for
                ' them and a credential user exists.
                Dim runAsServiceUser As Boolean = ((game.Steam.RunAsServiceUser) AndAlso Not String.IsNullOrEmpty(sdkCredentials.User))
                Dim autoUpdateDirectory = String.Empty
                Dim userHome = String.Empty
                Dim steamCmdLocation = String.Empty

                Dim steamDownloadFileName As String
                Dim steamDownloadScript As String
                Dim steamAccount As String
                Dim steamPassword As String
                Dim logonType As String
                Dim rawUpdateArg As String
                If (game.Steam.EnableSteamCmd) Then
                    ' A new random script name is made on each call, so each URL request leaves
                    ' its own script file on the server.
                    steamDownloadFileName = String.Format("steamcmdupdate-{0}.txt", SolneZa.SDK.Misc.Random.RandomString(8))
                    server.GameHostingUtilitiesService.PrepareSteamCmd()

                    Select Case server.OperatingSystem
                        Case OperatingSystem.Windows

                            If (runAsServiceUser) Then
                                steamCmdLocation = FileSystem.CombinePath(server.UserFilesPath, "steamcmd", server.OperatingSystem)
                                autoUpdateDirectory = steamCmdLocation
                                scriptFilePath = String.Format("+runscript ""{0}""",
                                                               FileSystem.CombinePath(steamCmdLocation,
                                                                                      steamDownloadFileName,
                                                                                      server.OperatingSystem))
                            Else
                                autoUpdateDirectory = server.FileSystemService.GetFullPath("steamcmd")
                                steamCmdLocation = server.FileSystemService.GetFullPath("steamcmd")
                                scriptFilePath = "+runscript " & steamDownloadFileName
                            End If
                        Case OperatingSystem.Linux
                            ' The optional per-service settings file is read the same way as in
                            ' ClickHandler, UTF-16 bytes and the "start_launch_exe" entry.
                            Dim settingsFilePath As String = $"META-INF/scconfigs/{service.ServiceId}.xml"
                            Dim launchCommand As String = Nothing

                            If (server.FileSystemService.FileExists(settingsFilePath)) Then
                                Dim settingsXml As New XmlField()
                                settingsXml.LoadXml(Encoding.Unicode.GetString(server.FileSystemService.ReadFile(settingsFilePath)))
                                launchCommand = CType(settingsXml("start_launch_exe"), String)
                            End If

                            If (runAsServiceUser) Then
                                userHome = server.FileSystemService.GetUserHome(sdkCredentials.User)
                                steamCmdLocation = FileSystem.CombinePath(userHome, "steamcmd", server.OperatingSystem)
                                autoUpdateDirectory = steamCmdLocation
                                scriptFilePath = String.Format("+runscript ""{0}""",
                                                               FileSystem.CombinePath(steamCmdLocation,
                                                                                      steamDownloadFileName,
                                                                                      server.OperatingSystem))
                            Else
                                steamCmdLocation = server.FileSystemService.GetFullPath("steamcmd")
                                autoUpdateDirectory = steamCmdLocation
                                scriptFilePath = "+runscript " & steamDownloadFileName
                            End If

                            ' The two extra quoted arguments, steamcmd binary and launch command
                            ' relative to the root, are added only when a launch command was
                            ' found.
                            If (Not String.IsNullOrEmpty(launchCommand)) Then
                                scriptFilePath &= String.Format(" ""{0}"" ""{1}""",
                                                                FileSystem.FixAbsolutePath(
                                                                    "steamcmd/linux32/steamcmd",
                                                                    service.OperatingSystem),
                                                                launchCommand.Replace(service.RootDirectory, String.Empty))
                            End If
                        Case Else
                            Throw New NotImplementedException(server.OperatingSystem.ToString())
                    End Select

                    steamAccount = DBUtility.GetDatabaseValue("SteamAccount")
                    steamPassword = DBUtility.GetDatabaseValue("SteamPassword")
                    logonType = String.Empty

                    If (Not String.IsNullOrEmpty(steamPassword)) Then
                        steamPassword = Encryption.DecryptString128Bit(steamPassword)
                    End If

                    If (String.IsNullOrEmpty(logonType)) Then
                        logonType = "login"
                    End If

                    ' A service-level account again overrides the global account and password, and
                    ' an empty result is refused below.
                    If (Not String.IsNullOrEmpty(service.Steam.SteamAcount)) Then
                        steamAccount = service.Steam.SteamAcount
                        steamPassword = service.Steam.SteamPassword
                    End If

                    ' check if valid steam result
                    If String.IsNullOrEmpty(steamAccount) Then
                        Throw New Exception(Resources.PostBackIconEventHandlers.SteamHandler.Message_SteamAccountRequired)
                    End If

                    ' "anonymous", in any letter case, again selects the template without password
                    ' and logon type.
                    If (steamAccount.Equals("anonymous", StringComparison.InvariantCultureIgnoreCase)) Then
                        steamDownloadScript =
                            SolneZa.GameHosting.SDK.Resources.SteamCmd.Command_SteamCmdDownloadScriptAnonymousFormat(steamAccount,
                                                                                             service.RootDirectory,
                                                                                             service.Steam.GetDynamicSteamGameType(
                                                                                                 game, service),
                                                                                             IIf(
                                                                                                 service.Steam.Validate,
                                                                                                 "validate",
                                                                                                 String.Empty),
                                                                                             game.Steam.ExtraCommandLineOptions _
                                                                                                 .Replace(
                                                                                                     "+"c, ControlChars.Lf))
                    Else
                        steamDownloadScript =
                            SolneZa.GameHosting.SDK.Resources.SteamCmd.Command_SteamCmdDownloadScriptFormat(steamAccount, steamPassword,
                                                                                    logonType,
                                                                                    service.RootDirectory,
                                                                                    service.Steam.GetDynamicSteamGameType(
                                                                                        game, service),
                                                                                    IIf(
                                                                                        service.Steam.Validate,
                                                                                        "validate",
                                                                                        String.Empty),
                                                                                    game.Steam.ExtraCommandLineOptions _
                                                                                        .Replace("+"c, ControlChars.Lf))
                    End If

                    ' The script folder is created on demand before the script is written into it.
                    If Not server.FileSystemService.DirectoryExists(steamCmdLocation) Then
                        server.FileSystemService.CreateDirectory(steamCmdLocation)
                    End If

                    Dim enc = DirectCast(
                        IIf(server.OperatingSystem = OperatingSystem.Windows, Encoding.UTF8,
                            Encoding.Default), Encoding)
                    server.FileSystemService.CreateTextFile(
                        $"{steamCmdLocation}{server.FileSystemDirectorySeparator}{steamDownloadFileName}",
                        enc.GetBytes(steamDownloadScript),
                        enc.CodePage)

                    ' The wrapper refers to the script by its bare name, as in ClickHandler.
                    rawUpdateArg = String.Format("+exec {0}", steamDownloadFileName)
                Else
                    ' The update-tool route writes no SteamCmd script; it only builds its
                    ' arguments, with trailing slashes removed from the root.
                    rawUpdateArg =
                        SolneZa.GameHosting.SDK.Resources.SteamCmd.Command_HldsUpdateToolArgsFormat(
                            service.Steam.GetDynamicSteamGameType(game, service),
                            service.RootDirectory.TrimEnd("\"c, "/"c),
                            IIf(service.Steam.Validate, "-validate", String.Empty))

                    ' As in ClickHandler, this checks the game's operating system and appends the
                    ' root directly to the launch command.
                    If (game.OperatingSystem = OperatingSystem.Linux) Then
                        Dim settingsFilePath As String = $"META-INF/scconfigs/{service.ServiceId}.xml"
                        If (server.FileSystemService.FileExists(settingsFilePath)) Then
                            Dim settingsXml As New XmlField()
                            settingsXml.LoadXml(Encoding.Unicode.GetString(server.FileSystemService.ReadFile(settingsFilePath)))
                            Dim launchCommand As String = CType(settingsXml("start_launch_exe"), String)
                            If (Not String.IsNullOrEmpty(launchCommand)) Then
                                scriptFilePath = String.Format("{0}{1}", launchCommand, service.RootDirectory)
                            End If
                        End If
                    End If
                End If

                Dim scriptCommand As String
                Dim commandFormat As String
                Dim copyCommand As String

                ' The wrapper stage matches ClickHandler step for step; the two methods must be
                ' changed together or their scripts will differ.
                Select Case server.OperatingSystem
                    Case OperatingSystem.Windows
                        If (game.Steam.EnableSteamCmd) Then
                            scriptCommand = "%~dp0"
                        Else
                            scriptCommand = service.RootDirectory & "\"
                        End If

                        If (game.Steam.EnableSteamCmd) Then

                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStoppedSteamCmd_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStoppedSteamCmd
                            End If

                            ' As in ClickHandler, this value is the script path: app-<guid>.bat
                            ' in the steamcmd directory.
                            copyCommand = FileSystem.CombinePath(autoUpdateDirectory,
                                                                 String.Format("app-{0}.bat",
                                                                               Guid.NewGuid()),
                                                                 server.OperatingSystem)
                        Else
                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStopped_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_WindowsServiceStopped
                            End If

                            copyCommand = String.Format("xcopy /s /q ""{0}"" ""{1}""",
                                                        tempDirectory,
                                                        Guid.NewGuid())
                        End If

                        ' Same Windows placeholders as in ClickHandler; a root shorter than two
                        ' characters throws here and comes back as the error text.
                        commandFormat = String.Format(commandFormat,
                                                      monitorDirectory,
                                                      service.ServiceId,
                                                      service.RootDirectory.Substring(0, 2),
                                                      service.RootDirectory,
                                                      scriptCommand, rawUpdateArg, scriptFilePath, autoUpdateDirectory)

                        ' fix colorm.bat using / values
                        If File.Exists(HttpContext.Current.Server.MapPath("monitor/scripts/colorm.bat")) Then
                            ' The same colorm.bat replacement as in ClickHandler, applied only
                            ' when the file exists under the current request's path.
                            commandFormat = commandFormat.Replace("windows/colorm.bat", "colorm.bat")
                        End If

                    Case OperatingSystem.Linux
                        If (game.Steam.EnableSteamCmd) Then
                            scriptCommand = "$(dirname \""$0\"")/"

                            If (runAsServiceUser) Then
                                tempDirectory = FileSystem.CombinePath(userHome, "app", server.OperatingSystem)
                                tempDirectory = FileSystem.FixAbsolutePath(tempDirectory,
                                                                           server.OperatingSystem)
                            End If
                        Else
                            scriptCommand = service.RootDirectory & "/"
                        End If

                        ' The Linux name is built from the temporary directory and a new GUID, as
                        ' in ClickHandler.
                        copyCommand = String.Format("timestamp=$$ && rsync -a \""{0}/\"" \""{1}\""",
                                                    tempDirectory,
                                                    Guid.NewGuid())
                        If (game.Steam.EnableSteamCmd) Then
                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStoppedSteamCmd_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStoppedSteamCmd
                            End If
                        Else
                            If (DBUtility.IsDebugEnabled()) Then
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStopped_Debug
                            Else
                                commandFormat = Resources.PostBackIconEventHandlers.SteamHandler.Command_LinuxServiceStopped
                            End If
                        End If

                        ' regular linux
                        commandFormat = String.Format(commandFormat,
                                                      monitorDirectory,
                                                      service.ServiceId,
                                                      service.RootDirectory,
                                                      scriptCommand, rawUpdateArg, tempDirectory, scriptFilePath,
                                                      autoUpdateDirectory).Replace("sudo ", String.Empty)
                    ' Another operating system becomes an error text returned to the caller
                    ' instead of a URL.
                    Case Else
                        Throw New NotImplementedException(server.OperatingSystem)
                End Select

                ' Written in code page 1252 to the same name that is passed to RemoteSteamUpdate
                ' below.
                Dim enc1252 = Encoding.GetEncoding(1252)
                server.FileSystemService.CreateTextFile(copyCommand, enc1252.GetBytes(commandFormat), enc1252.CodePage)

                ' Unlike ClickHandler, the title is left empty, the caller's colours are passed
                ' through, and the game's web console output filters are set on the update object
                ' before its URL is read.
                msg = (New RemoteSteamUpdate(server, copyCommand, String.Empty, String.Empty, True, service.ServiceId, backgroundColor, textColor) With {
                    .OutputFilters = game.WebConsole.OutputFilters
                }).GetUrl()
            Catch ex As Exception
                ' The exception is logged and also turned into the returned error text, so the
                ' caller learns of the failure from the prefix.
                SolneZa.SDK.LogManager.WriteError(ex)
                msg =
                    $"dialog-error:Error;{ex.Message.Replace(ControlChars.CrLf, "<br/>")}"
            End Try

            ' Returns either the console URL or the "dialog-error:" text; nothing else is
            ' possible.
            Return msg
        End Function

        ''' <summary>
        ''' Runs when the icon is set up and only sets the "rel" attribute to the confirmation
        ''' message from resources; no script is built here. A toolbar button is set directly; any
        ''' other sender is converted to PageIconInfo, and a different type throws here, since
        ''' nothing catches in this method.
        ''' </summary>
        Public Sub InitializeHandler(ByVal sender As Object, ByVal e As EventArgs) Implements IPostBackMenuIconEventHandler.InitializeHandler
            If TypeOf sender Is RadToolBarButton Then
                Dim castedSender = DirectCast(sender, RadToolBarButton)
                castedSender.Attributes("rel") = Resources.PostBackIconEventHandlers.SteamHandler.Message_Confirm
            Else
                Dim iconInfo = CType(sender, SolneZa.SDK.Web.UI.Page.PageIconInfo)
                iconInfo.Attributes("rel") = Resources.PostBackIconEventHandlers.SteamHandler.Message_Confirm
            End If
        End Sub

    End Class

End Namespace
