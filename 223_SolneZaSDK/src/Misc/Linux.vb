#Region " Imports "

Imports System.IO
Imports SolneZa.SDK.Security
Imports Mono.Unix
Imports Mono.Unix.Native
Imports SolneZa.SDK.Resources
Imports SolneZa.Interfaces.Logging
Imports System.Text.RegularExpressions

#End Region

Namespace Misc


    Public Class Linux

        Private Shared _supportsTaskSet As Object = Nothing
        Private Shared _taskHasBeenExecuted As Boolean = False

        ''' <summary>
        ''' Checks if the currently logged on user is root or not.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsRoot() As Boolean
            If Environment.GetEnvironmentVariable("SIMULATE_NORMAL_USER") Is Nothing = False AndAlso Environment.GetEnvironmentVariable("SIMULATE_NORMAL_USER").Equals("1", StringComparison.InvariantCultureIgnoreCase) = True Then Return False
            Return System.Security.Principal.WindowsIdentity.GetCurrent.Name = "root"
        End Function

        ''' <summary>
        ''' Checks if the given path is executable or not.
        ''' </summary>
        ''' <param name="path"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function IsExecutable(path As String) As Boolean
            Dim fileInfo = New UnixFileInfo(path)
            If fileInfo.Exists = False Then Return False
            Return fileInfo.CanAccess(AccessModes.X_OK)
        End Function

        ''' <summary>
        ''' Makes the given path executable if it isn't already.
        ''' </summary>
        ''' <param name="path"></param>
        ''' <remarks></remarks>
        Public Shared Sub MakeExecutable(path As String)
            Dim fileInfo = New UnixFileInfo(path)
            If fileInfo.Exists = False Then Return
            If fileInfo.CanAccess(AccessModes.X_OK) = False Then
                fileInfo.FileAccessPermissions = fileInfo.FileAccessPermissions Or FileAccessPermissions.UserExecute
            End If
        End Sub

        Public Shared Function GetUserHome(account As String) As String
            If String.IsNullOrEmpty(Environment.GetEnvironmentVariable($"VIRTUAL_SERVER_{account}")) = False Then Return Environment.GetEnvironmentVariable($"VIRTUAL_SERVER_{account}")
            If AccountExists(account) = False Then Return $"/home/{account}"
            Dim userInfo As UnixUserInfo
            Try
                userInfo = New UnixUserInfo(account)
            Catch ex As ArgumentException
                userInfo = GetUserByUserName(account)
            End Try
            Return userInfo.HomeDirectory
        End Function

        ''' <summary>
        ''' Checks if the user exists on the system.
        ''' </summary>
        ''' <param name="account"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function AccountExists(account As String) As Boolean
            Try
                If String.IsNullOrEmpty(account) Then Return False
                Dim userInfo As UnixUserInfo
                Try
                    userInfo = New UnixUserInfo(account)
                Catch ex As ArgumentException
                    userInfo = GetUserByUserName(account)
                End Try
                If userInfo Is Nothing Then Return False
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Creates a account on the system
        ''' </summary>
        ''' <param name="account">The name of the account</param>
        ''' <param name="password">The password of the account</param>
        ''' <returns></returns>
        ''' <remarks>Searches for a "Create Account" setting in the database. If it exists it will call that instead of "useradd".
        '''          We are using a database settings because of changes in the useradd command in different operating systems.
        '''          Parameters: {0} = Account Name, {1} = Account Password.</remarks>
        Public Shared Function CreateAccount(account As String, password As String) As Boolean

            If IsRoot() = False Then Return False

            Dim commandLine As String = Utility.GetDatabaseValue("Linux - Create Account", "/usr/sbin/useradd -M -N {0} -s /bin/bash")

            Using process As New Process
                process.StartInfo.FileName = "/bin/bash"
                process.StartInfo.Arguments = "-c """ & String.Format(commandLine, account, password).Replace("""", "\""") & """"

                process.Start()
                process.WaitForExit()

                If process.ExitCode = 0 Then
                    Dim homedir = GetUserHome(account)
                    If Directory.Exists(homedir) = False Then
                        Directory.CreateDirectory(homedir)
                    End If
                    SetDirectoryOwner(homedir, account, True)
                    SecureFolder(homedir, True)
                    Return True
                End If

                Return False
            End Using
        End Function

        ''' <summary>
        ''' Deletes an account on the system
        ''' </summary>
        ''' <param name="account">The name of the account</param>
        ''' <param name="reason"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function DeleteAccount(account As String, reason As String) As Boolean

            If IsRoot() = False Then Return False

            If AccountExists(account) = True Then
                ' Attempt to delete the account.
                Dim homedir As String = GetUserHome(account)

                Using process As New Process
                    process.StartInfo.FileName = "/usr/sbin/userdel"
                    process.StartInfo.Arguments = account

                    process.Start()
                    process.WaitForExit()

                    If process.ExitCode = 0 Then
                        LogManager.Write($"Success: Successfully deleted the system account ""{account}"". Reason: {reason}", LogType.SDK)
                        If Directory.Exists(homedir) = True Then Directory.Delete(homedir, True)
                        Return True
                    End If

                    Return False
                End Using
            End If

            Return False
        End Function

        ''' <summary>
        ''' Adds a symlink to the server.
        ''' </summary>
        ''' <param name="target">The target of the symlink.</param>
        ''' <param name="name">The name of the symlink.</param>
        ''' <remarks></remarks>
        Public Shared Sub CreateSymLink(target As String, name As String)
            If Directory.Exists(target) = True Then
                Dim ui As New UnixDirectoryInfo(target)
                ui.CreateSymbolicLink(name.TrimEnd("/".ToCharArray))
            Else
                If File.Exists(target) = True Then
                    Dim ui As New UnixFileInfo(target)
                    ui.CreateSymbolicLink(name.TrimEnd("/".ToCharArray))
                End If
            End If
        End Sub

        ''' <summary>
        ''' Sets the owner of the given file.
        ''' </summary>
        ''' <param name="file">The file to give ownership to.</param>
        ''' <param name="owner">The account of the new owner.</param>
        ''' <remarks>Requires root access.</remarks>
        Public Shared Sub SetFileOwner(file As String, owner As String)

            If IsRoot() = False Then Return

            Dim fileInfo As New UnixFileInfo(file)
            If fileInfo.Exists = False Then Return

            Dim userInfo As UnixUserInfo

            Try
                userInfo = New UnixUserInfo(owner)
            Catch ex As ArgumentException
                userInfo = GetUserByUserName(owner)
            Catch ex As Exception
                Throw New ArgumentException($"Unable to find the linux account ""{ex.Message}"" on {owner}. Seems the account got removed from the system or something else went wrong.", ex)
            End Try
            If fileInfo.OwnerUserId <> userInfo.UserId Then fileInfo.SetOwner(userInfo)

        End Sub

        ''' <summary>
        ''' Sets the owner of the given file after auto-detecting it.
        ''' </summary>
        ''' <param name="fileorDirectory">The fully qualified path to the file.</param>
        ''' <remarks>It is critial that this is called after the parent folder has already been given ownership.</remarks>
        Public Shared Sub SetFileOwnerAutoDetect(fileorDirectory As String)

            If IsRoot() = False Then Return

            If File.Exists(fileorDirectory) Then

                Dim fileInfo As New UnixFileInfo(fileorDirectory)

                Dim userInfo As UnixUserInfo

                If fileInfo.FullName.StartsWith("/home/") = False Then
                    Try
                        userInfo = fileInfo.Directory.OwnerUser
                    Catch ex As ArgumentException
                        userInfo = GetUserByUserId(fileInfo.Directory.OwnerUserId)
                    End Try
                Else

                    ' Find the owner of the home folder.
                    Dim dir As UnixDirectoryInfo = fileInfo.Directory
                    While dir.Parent.Name <> "home"
                        dir = dir.Parent
                    End While

                    ' Get the owner of the folder.
                    Dim ownerid As Long = 0
                    Try
                        ownerid = dir.OwnerUserId
                        userInfo = dir.OwnerUser
                    Catch ex As ArgumentException
                        Try
                            userInfo = GetUserByUserId(ownerid)
                        Catch exx As Exception
                            LogManager.WriteError(New Exception($"Unable to find the linux account ""{exx.Message}"" on {ownerid}. Seems the account got removed from the system or something else went wrong.", ex))
                            Return
                        End Try
                    End Try

                End If

                If fileInfo.OwnerUserId <> userInfo.UserId Then fileInfo.SetOwner(userInfo)

            ElseIf Directory.Exists(fileorDirectory) Then
                SetDirectoryOwnerAutoDetect(fileorDirectory, False)
            End If

        End Sub

        ''' <summary>
        ''' Sets the folder and all the files inside it to the owner specified.
        ''' </summary>
        ''' <param name="dir">The UnixDirectoryInfo of the directory.</param>
        ''' <param name="userInfo">The UnixUserInfo of the new owner.</param>
        ''' <param name="recursive">Recursively set ownermship. True = set ownership to all sub folders and their content.</param>
        ''' <remarks>Requires root access.</remarks>
        Private Shared Sub SetDirectoryOwner(dir As UnixDirectoryInfo, userInfo As UnixUserInfo, recursive As Boolean)

            If IsRoot() = False Then Return

            If dir.OwnerUserId <> userInfo.UserId Then dir.SetOwner(userInfo)

            If recursive = True Then
                Dim files As UnixFileSystemInfo() = dir.GetFileSystemEntries()
                For i As Integer = 0 To files.Length - 1
                    If files(i).IsDirectory Then
                        SetDirectoryOwner(New UnixDirectoryInfo(files(i).FullName), userInfo, recursive)
                    ElseIf files(i).IsRegularFile Then
                        If files(i).OwnerUserId <> userInfo.UserId Then files(i).SetOwner(userInfo)
                    End If
                Next
            End If

        End Sub

        ''' <summary>
        ''' Sets the folder and all the files inside it to the owner specified.
        ''' </summary>
        ''' <param name="directory">The directory.</param>
        ''' <param name="owner">The account of the owner</param>
        ''' <param name="recursive">Recursively set ownermship. True = set ownership to all sub folders and their content.</param>
        ''' <remarks>Requires root access.</remarks>
        Public Shared Sub SetDirectoryOwner(directory As String, owner As String, recursive As Boolean)

            If IsRoot() = False Then Return

            Dim dir As New UnixDirectoryInfo(directory)

            If dir.Exists = False Then Return

            Dim userInfo As UnixUserInfo

            Try
                userInfo = New UnixUserInfo(owner)
            Catch ex As ArgumentException
                Try
                    userInfo = GetUserByUserName(owner)
                Catch exx As Exception
                    Throw New ArgumentException($"Unable to find the linux account ""{exx.Message}"" on {owner}. Seems the account got removed from the system or something else went wrong.", ex)
                End Try
            Catch ex As Exception
                Throw New ArgumentException($"Unable to find the linux account ""{ex.Message}"" on {owner}. Seems the account got removed from the system or something else went wrong.", ex)
            End Try

            ' Set the owner
            If dir.OwnerUserId <> userInfo.UserId Then dir.SetOwner(userInfo)

            ' Have to make it recursive because Mono.Posix can't be trusted on subdirectories
            If recursive = True Then
                Dim files As UnixFileSystemInfo() = dir.GetFileSystemEntries()
                For i As Integer = 0 To files.Length - 1
                    If files(i).IsDirectory Then
                        SetDirectoryOwner(New UnixDirectoryInfo(files(i).FullName), userInfo, recursive)
                    ElseIf files(i).IsRegularFile Then
                        If files(i).OwnerUserId <> userInfo.UserId Then files(i).SetOwner(userInfo)
                    End If
                Next
            End If

        End Sub

        ''' <summary>
        ''' Automatically detects and sets the owner of the given directory.
        ''' </summary>
        ''' <param name="directory">The directory.</param>
        ''' <param name="recursive">Recursively set ownermship. True = set ownership to all sub folders and their content.</param>
        ''' <remarks>It is critial that this is called after the parent folder has already been given ownership.</remarks>
        Public Shared Sub SetDirectoryOwnerAutoDetect(directory As String, recursive As Boolean)

            If IsRoot() = False Then Return

            Dim dir As New UnixDirectoryInfo(directory)

            If dir.Exists = False Then Return

            Dim userInfo As UnixUserInfo
            If dir.FullName.StartsWith("/home/") = False Then
                Try
                    userInfo = dir.Parent.OwnerUser
                Catch ex As ArgumentException
                    userInfo = GetUserByUserId(dir.Parent.OwnerUserId)
                End Try

            Else

                ' Find the owner of the home folder.
                Dim d As UnixDirectoryInfo = dir
                While d.Parent.Name <> "home"
                    d = d.Parent
                End While

                ' Get the owner of the folder.
                Try
                    userInfo = d.OwnerUser
                Catch ex As ArgumentException
                    userInfo = GetUserByUserId(d.OwnerUserId)
                End Try

            End If

            ' Set the owner
            If dir.OwnerUserId <> userInfo.UserId Then dir.SetOwner(userInfo)

            ' Have to make it recursive because Mono.Posix can't be trusted on subdirectories
            If recursive = True Then
                Dim files As UnixFileSystemInfo() = dir.GetFileSystemEntries()
                For i As Integer = 0 To files.Length - 1
                    If files(i).IsDirectory Then
                        SetDirectoryOwner(New UnixDirectoryInfo(files(i).FullName), userInfo, recursive)
                    ElseIf files(i).IsRegularFile Then
                        If files(i).OwnerUserId <> userInfo.UserId Then files(i).SetOwner(userInfo)
                    End If
                Next
            End If

        End Sub

        ''' <summary>
        ''' Gets the name of the owner of the given file or directory.
        ''' </summary>
        ''' <param name="fileOrDirectory">The fully qualified name of the file or directory.</param>
        ''' <returns>The account name of the owner of the file or directory.</returns>
        ''' <remarks></remarks>
        Public Shared Function GetOwner(fileOrDirectory As String) As String
            Try
                If IsSymLink(fileOrDirectory) Then
                    Dim symboliclink As New UnixSymbolicLinkInfo(fileOrDirectory)
                    Try
                        Return symboliclink.OwnerUser.UserName
                    Catch ex As ArgumentException
                        Return GetUserByUserId(symboliclink.OwnerUserId).UserName
                    End Try
                ElseIf File.Exists(fileOrDirectory) Then
                    Dim fileInfo As New UnixFileInfo(fileOrDirectory)
                    Try
                        Return fileInfo.OwnerUser.UserName
                    Catch ex As ArgumentException
                        Return GetUserByUserId(fileInfo.OwnerUserId).UserName
                    End Try
                ElseIf Directory.Exists(fileOrDirectory) Then
                    Dim directoryInfo As New UnixDirectoryInfo(fileOrDirectory)
                    Try
                        Return directoryInfo.OwnerUser.UserName
                    Catch ex As ArgumentException
                        Return GetUserByUserId(directoryInfo.OwnerUserId).UserName
                    End Try
                Else
                    Throw New FileNotFoundException(String.Empty, fileOrDirectory)
                End If
            Catch ex As InvalidOperationException
                Return String.Empty
            Catch ex As ArgumentException
                Return String.Empty
            End Try
        End Function

        Public Shared Sub SecureFolder(path As String, recursive As Boolean)
            SecureFolder(path, recursive, True)
        End Sub

        Public Shared Sub SecureFolder(path As String, recursive As Boolean, writeDebugInfo As Boolean)

            If IsRoot() = False Then Return

            Dim dirInfo As New UnixDirectoryInfo(path)

            ' Remove world read.
            If ((dirInfo.FileAccessPermissions And FileAccessPermissions.OtherRead) = FileAccessPermissions.OtherRead) Then
                dirInfo.FileAccessPermissions = dirInfo.FileAccessPermissions Xor FileAccessPermissions.OtherRead
                dirInfo.Refresh()
            End If

            ' Remove world execute.
            If ((dirInfo.FileAccessPermissions And FileAccessPermissions.OtherExecute) = FileAccessPermissions.OtherExecute) Then
                dirInfo.FileAccessPermissions = dirInfo.FileAccessPermissions Xor FileAccessPermissions.OtherExecute
                dirInfo.Refresh()
            End If

            ' Remove world write.
            If ((dirInfo.FileAccessPermissions And FileAccessPermissions.OtherWrite) = FileAccessPermissions.OtherWrite) Then
                dirInfo.FileAccessPermissions = dirInfo.FileAccessPermissions Xor FileAccessPermissions.OtherWrite
                dirInfo.Refresh()
            End If

            ' Remove group read.
            If ((dirInfo.FileAccessPermissions And FileAccessPermissions.GroupRead) = FileAccessPermissions.GroupRead) Then
                dirInfo.FileAccessPermissions = dirInfo.FileAccessPermissions Xor FileAccessPermissions.GroupRead
                dirInfo.Refresh()
            End If

            ' Remove group execute.
            If ((dirInfo.FileAccessPermissions And FileAccessPermissions.GroupExecute) = FileAccessPermissions.GroupExecute) Then
                dirInfo.FileAccessPermissions = dirInfo.FileAccessPermissions Xor FileAccessPermissions.GroupExecute
                dirInfo.Refresh()
            End If

            ' Remove group write.
            If ((dirInfo.FileAccessPermissions And FileAccessPermissions.GroupWrite) = FileAccessPermissions.GroupWrite) Then
                dirInfo.FileAccessPermissions = dirInfo.FileAccessPermissions Xor FileAccessPermissions.GroupWrite
                dirInfo.Refresh()
            End If

            If recursive = True Then

                ' Exclude all subdirectories of symlinks from secure process.
                ' otherwise private folder (if the symlink points to it) will be secured with the same chmod
                Dim directory As New DirectoryInfo(path)
                For Each dir As DirectoryInfo In directory.GetDirectories()
                    If IsSymLink(dir.FullName) = True Then Continue For
                    SecureFolder(dir.FullName, recursive, False)
                Next

            End If

        End Sub

        ''' <summary>
        ''' Checks if it is a symbolic link or not.
        ''' </summary>
        ''' <param name="fileOrDir"></param>
        ''' <returns></returns>
        ''' <remarks>If the file does not exist, it will return true.</remarks>
        Public Shared Function IsSymLink(fileOrDir As String) As Boolean
            Try
                Return (New UnixSymbolicLinkInfo(fileOrDir)).IsSymbolicLink
            Catch ex As InvalidOperationException
                Return True
            End Try
        End Function

        ''' <summary>
        ''' Returns the target path of the link.
        ''' </summary>
        ''' <param name="fileOrDir"></param>
        ''' <returns>The fullname of the symlink if exists, otherwise emptystring or null.</returns>
        ''' <remarks></remarks>
        Public Shared Function GetSymLinkPath(fileOrDir As String) As String
            Try
                Dim symLink As New UnixSymbolicLinkInfo(fileOrDir)
                If symLink.IsSymbolicLink Then Return symLink.GetContents.FullName
                Return String.Empty
            Catch
                ' Doesn't exist.
                Return String.Empty
            End Try
        End Function

        ''' <summary>
        ''' Deletes the link of the given path.
        ''' </summary>
        ''' <param name="fileOrDir">The full path of the symbolic link.</param>
        ''' <remarks></remarks>
        Public Shared Sub DeleteSymLink(fileOrDir As String)
            Dim symLink As New UnixSymbolicLinkInfo(fileOrDir)
            If symLink.IsSymbolicLink Then
                symLink.Delete()
            End If
        End Sub

        ''' <summary>
        ''' Checks if the version of TaskSet can is valid.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Some older versions doesn't support all options, primarilly the -c option.</remarks>
        Public Shared Function TaskSetSupportsAllTasks() As Boolean
            Try

                If _supportsTaskSet Is Nothing Then

                    Dim tasksetLocation As String = "/usr/bin/taskset"
                    If File.Exists(tasksetLocation) = False Then tasksetLocation = "/bin/taskset"

                    If File.Exists(tasksetLocation) = True Then

                        Using processCheck As New Process

                            processCheck.StartInfo.FileName = tasksetLocation
                            processCheck.StartInfo.UseShellExecute = False
                            processCheck.StartInfo.RedirectStandardOutput = True
                            processCheck.StartInfo.RedirectStandardError = True
                            processCheck.Start()
                            processCheck.WaitForExit()

                            Dim result As String = processCheck.StandardOutput.ReadToEnd
                            Dim errorout As String = processCheck.StandardError.ReadToEnd

                            If result Is Nothing = True Then result = String.Empty
                            If errorout Is Nothing = True Then errorout = String.Empty

                            _supportsTaskSet = If(result.IndexOf(" -c ") = -1, False, True) Or If(errorout.IndexOf(" -c ") = -1, False, True)

                        End Using

                    Else
                        _supportsTaskSet = False
                    End If

                End If

                Return _supportsTaskSet

            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Gets the process id by executing ss or lsof.
        ''' </summary>
        ''' <param name="ip">The external ip to find.</param>
        ''' <param name="port">The port to find.</param>
        ''' <returns>The process id that is listening on the ip and port.</returns>
        ''' <remarks></remarks>
        Public Shared Function GetProcessIdByIpAndPort(ip As String, port As Integer) As Integer

            ' 8/22/2017: use ss utility (if exists) instead of lsof or netstat
            Dim lsofLocation As String = "/usr/bin/lsof"
            If File.Exists(lsofLocation) = False Then lsofLocation = "/bin/lsof"
            If File.Exists(lsofLocation) = False Then lsofLocation = "/usr/sbin/lsof"

            Dim ssLocation As String = "/bin/ss"
            If File.Exists(ssLocation) = False Then ssLocation = "/usr/sbin/ss"
            If File.Exists(ssLocation) = False Then ssLocation = "/usr/bin/ss"

            If File.Exists(ssLocation) Then
                Using process As New Process()
                    process.StartInfo.FileName = ssLocation
                    process.StartInfo.Arguments = "-tnlp"
                    process.StartInfo.UseShellExecute = False
                    process.StartInfo.RedirectStandardOutput = True
                    process.Start()
                    process.WaitForExit(1500)
                    If Not process.HasExited = True Then process.Kill()
                    Using reader As New IO.StringReader(process.StandardOutput.ReadToEnd)
                        Dim line As String = reader.ReadLine()
                        Do Until line Is Nothing
                            ' LISTEN        0             128                             127.0.0.1:25            *:*           users:(("exim4",pid=2465,fd=7))
                            If ip = "0.0.0.0" Then
                                If line.IndexOf($"{ip}:{port} ") = -1 Then
                                    line = reader.ReadLine()
                                    Continue Do
                                End If
                                Dim regex As New Regex("pid=(?<Pid>[0-9]+)")
                                If regex.IsMatch(line) = True Then Return regex.Match(line).Groups("Pid").Value
                            Else
                                If line.IndexOf($"{ip}:{port} ") <> -1 Then
                                    Dim regex As New Regex("pid=(?<Pid>[0-9]+)")
                                    If regex.IsMatch(line) = True Then
                                        Return regex.Match(line).Groups("Pid").Value
                                    End If
                                End If
                            End If
                            line = reader.ReadLine()
                        Loop
                    End Using
                End Using
            End If

            If File.Exists(lsofLocation) And Not ip = "0.0.0.0" And Not Utility.IsLSOFDisabled() Then
                Dim pid As String
                Using process As New Process()
                    process.StartInfo.FileName = lsofLocation
                    process.StartInfo.Arguments = $"-t -i @{ip}:{port}"
                    process.StartInfo.UseShellExecute = False
                    process.StartInfo.RedirectStandardOutput = True
                    process.Start()
                    process.WaitForExit()
                    pid = process.StandardOutput.ReadToEnd
                End Using
                If String.IsNullOrEmpty(pid) = False Then pid = pid.Trim
                If pid IsNot Nothing AndAlso IsNumeric(pid) Then Return CInt(pid)
            End If

            Return 0
        End Function

        ''' <summary>
        ''' Attempts to stop any process that is using the given folder using the fuser utility.
        ''' </summary>
        ''' <param name="folder"></param>
        ''' <param name="user">(optional) limit the killed processes to a specific user</param>
        ''' <remarks></remarks>
        Public Shared Sub KillProcessByFolder(folder As String, user As String)
            If String.IsNullOrEmpty(folder) = True OrElse Directory.Exists(folder) = False Then Return
            Dim fuserLocation As String = "/usr/bin/fuser"
            If File.Exists(fuserLocation) = False Then fuserLocation = "/bin/fuser"
            If File.Exists(fuserLocation) = False Then fuserLocation = "/usr/sbin/fuser"

            If File.Exists(fuserLocation) = True Then
                Using process As New Process
                    process.StartInfo.FileName = fuserLocation
                    If String.IsNullOrEmpty(user) Then
                        process.StartInfo.Arguments = $"-k ""{folder}"""
                    Else
                        process.StartInfo.Arguments = String.Format("-k -u {1} ""{0}""", folder, user)
                    End If
                    process.Start()
                    process.WaitForExit(1500)
                    If process.HasExited = False Then process.Kill()
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Attempts to stop any process that is using the given ip:port using the lsof utility.
        ''' </summary>
        ''' <param name="ip"></param>
        ''' <param name="port"></param>
        ''' <remarks></remarks>
        Public Shared Sub KillProcessByIpAndPort(ip As String, port As Integer)
            ' Wrong implementation, but it is the only way.
            Dim pid As Integer = GetProcessIdByIpAndPort(ip, port)
            If pid > 0 Then
                Using process As New Process
                    process.StartInfo.FileName = "/bin/kill"
                    process.StartInfo.Arguments = $"-9 {pid}"
                    process.Start()
                    process.WaitForExit()
                End Using
            End If
        End Sub

        ''' <summary>
        ''' Returns the process tree of the given process.
        ''' </summary>
        ''' <param name="pid">The process to get the process tree from.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetProcessTree(pid As Integer) As Integer()

            If pid <= 0 Then Return New Integer() {}

            Dim gettreeApp As String = "/opt/SolneZa/_lib/check-daemon/cgroup-gettree"

            If File.Exists(gettreeApp) = True Then

                ' Ensure that it is executable.
                If _taskHasBeenExecuted = False Then
                    If IsExecutable(gettreeApp) = False Then
                        MakeExecutable(gettreeApp)
                        _taskHasBeenExecuted = True
                    Else
                        _taskHasBeenExecuted = True
                    End If
                End If

                ' Get the process tree.
                Using gettreeprocess As New Process
                    gettreeprocess.StartInfo.FileName = gettreeApp
                    gettreeprocess.StartInfo.Arguments = pid
                    gettreeprocess.StartInfo.UseShellExecute = False
                    gettreeprocess.StartInfo.RedirectStandardOutput = True
                    gettreeprocess.Start()
                    gettreeprocess.WaitForExit()

                    Dim result As String = gettreeprocess.StandardOutput.ReadToEnd
                    Dim pidList As New List(Of Integer)
                    pidList.Add(pid)

                    For Each piditem As String In result.Split(","c)
                        If IsNumeric(piditem) Then pidList.Add(piditem)
                    Next

                    If pidList.Count > 0 Then Return pidList.ToArray

                End Using

            End If

            Return New Integer() {}

        End Function

        ''' <summary>
        ''' Kills the process tree of the given process
        ''' </summary>
        ''' <param name="pid">The process to kill the process tree from.</param>
        ''' <remarks></remarks>
        Public Shared Sub KillProcessTree(pid As Integer)

            If pid <= 0 Then Return

            ' Check each directory in cgroup.
            Dim cgroup As New IO.DirectoryInfo("/sys/fs/cgroup/cpu,cpuacct/system/")
            If cgroup.Exists Then
                For Each cgroupdirectory As IO.DirectoryInfo In cgroup.GetDirectories
                    Try
                        If IsNumeric(cgroupdirectory.Name) Then

                            ' Ignore parent cgroup.
                            If cgroupdirectory.Name = pid.ToString Then Continue For

                            ' 7/1/2020: ignore realpid groups (systemd-run -p = running as service)
                            ' realpid groups exist only under RHEL 7 + /system/ systemd cgroup currently
                            If Left(cgroupdirectory.Name, 1) = "(" Then Continue For

                            Dim pidcgroup As String = "/sys/fs/cgroup/cpu,cpuacct/system/" & cgroupdirectory.Name & "/cgroup.procs"
                            If File.Exists(pidcgroup) Then

                                Dim fileStream As New FileStream(pidcgroup, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                                Dim reader As New StreamReader(fileStream, System.Text.Encoding.Default)

                                Dim lines As String = String.Empty
                                Dim readline As String
                                Dim spidfound As Boolean = False
                                Try
                                    Do
                                        readline = reader.ReadLine()
                                        lines &= readline & Environment.NewLine

                                        ' Check if there are any lines with the spawningpid.
                                        If readline IsNot Nothing AndAlso Left(readline.ToLower(), 5).Equals("spid=") Then
                                            spidfound = True

                                            ' Check if the pid is the one we are looking for.
                                            Dim possibleid As String = readline.Substring(readline.IndexOf("=") + 1)
                                            If IsNumeric(possibleid) AndAlso possibleid = pid.ToString() Then

                                                ' Kill all processes.
                                                Try
                                                    KillProcessTree(CInt(cgroupdirectory.Name))
                                                    ' Terminate the process.
                                                    Using killpprocess As New Process
                                                    killpprocess.StartInfo.FileName = "/bin/kill"
                                                    killpprocess.StartInfo.Arguments = cgroupdirectory.Name
                                                    killpprocess.Start()
                                                    killpprocess.WaitForExit()

                                                    ' Nuke it from orbit.
                                                    cgroupdirectory.Refresh()
                                                    If cgroupdirectory.Exists Then
                                                        killpprocess.StartInfo.Arguments = "-9 " & cgroupdirectory.Name
                                                        killpprocess.Start()
                                                        killpprocess.WaitForExit()
                                                        Threading.Thread.Sleep(500)
                                                        cgroupdirectory.Refresh()
                                                    End If
                                                    End Using

                                                Catch
                                                    ' We didn't manage to kill it.
                                                End Try

                                            End If

                                            Exit Do ' Exit, no more actions can be done.

                                        End If

                                    Loop While readline IsNot Nothing

                                    ' Under RHEL7, the spid is not set.
                                    If spidfound = False Then
                                        Dim value As String = lines.Substring(lines.IndexOf(vbLf, lines.IndexOf(vbLf) + 1) + 1)
                                        value = value.Substring(0, value.IndexOf(vbLf)).Trim
                                        If IsNumeric(value) AndAlso value = pid.ToString Then
                                            Try
                                                KillProcessTree(CInt(cgroupdirectory.Name))
                                                Using processtoinfo As New Process()
                                                processtoinfo.StartInfo.FileName = "/bin/kill"
                                                processtoinfo.StartInfo.Arguments = cgroupdirectory.Name
                                                processtoinfo.Start()
                                                processtoinfo.WaitForExit()

                                                ' Nuke it from orbit.
                                                cgroupdirectory.Refresh()
                                                If cgroupdirectory.Exists Then
                                                    processtoinfo.StartInfo.Arguments = "-9 " & cgroupdirectory.Name
                                                    processtoinfo.Start()
                                                    processtoinfo.WaitForExit()
                                                End If
                                                End Using
                                            Catch
                                                ' We didn't manage to kill it.
                                            End Try
                                        End If

                                    End If
                                Catch ex As Exception
                                    LogManager.WriteError(ex)
                                End Try

                                ' Close resources.
                                fileStream.Close()
                                reader.Close()

                            End If

                        End If

                    Catch ex As Exception
                        LogManager.WriteError(ex)
                    End Try

                Next
            End If

        End Sub

        ''' <summary>
        ''' Gets the cpu tick count since system boot.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetCurrentTicks() As Long
            If File.Exists("/proc/stat") = True Then
                Dim stats() As String = File.ReadAllLines("/proc/stat")
                If stats.Length > 0 Then
                    Dim ticks As Long = 0
                    For Each part As String In stats(0).Split(CChar(" "))
                        part = part.Trim
                        If IsNumeric(part) Then ticks += part
                    Next
                    Return ticks
                End If
            End If
            Return 0
        End Function

        ''' <summary>
        ''' Reads the /proc/pid/stat file and calculates the result.
        ''' </summary>
        ''' <param name="pid">The pid to check.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetTotalProcessorTimeMilliSeconds(pid As Integer) As Double

            ' Use the /proc/pid/stat to get usage.
            Dim statFile = String.Format("/proc/{0}/stat", pid)
            If File.Exists(statFile) Then

                Dim data As String = FileIO.FileSystem.ReadAllText(statFile)

                'utime 
                '   Amount of time that this process has been scheduled in user mode, measured in clock ticks (divide by sysconf(_SC_CLK_TCK)). 
                '   This includes guest time, guest_time (time spent running a virtual CPU, see below), so that applications that are not 
                '   aware of the guest time field do not lose that time from their calculations. 
                'stime 
                '   Amount of time that this process has been scheduled in kernel mode, measured in clock ticks (divide by sysconf(_SC_CLK_TCK)).
                Dim statregex As Regex = New Regex("\)\s+\S+\s+(?:-?\d+\s+){10}(?'utime'\d+)\s+(?'stime'\d+)", RegexOptions.IgnoreCase Or RegexOptions.Compiled Or RegexOptions.Singleline)

                For Each match As Match In statregex.Matches(data)
                    Return CLng(match.Groups("utime").Value) + CLng(match.Groups("stime").Value)
                Next

            End If

            Return 0.0
        End Function

        Public Shared Sub SetProcessAffinity(pid As Integer, affinity As Long)
            Try
                If affinity = Nothing Then affinity = Server.GetAffinityOfAllProcessors(Server.GetProcessorCount())

                Dim tasksetLocation As String = "/usr/bin/taskset"
                If File.Exists(tasksetLocation) = False Then tasksetLocation = "/bin/taskset"

                If File.Exists(tasksetLocation) = True Then

                    ' 7/13/2016: set the last param to pid before the -p flag (backward compatibility)
                    Dim arguments As String = String.Format("{0}  -p {1}", affinity.ToString("x"), pid)
                    If TaskSetSupportsAllTasks() Then arguments = "-a " & arguments

                    Process.Start(tasksetLocation, arguments).WaitForExit()

                End If

            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Sets quick permissions to the given path.
        ''' </summary>
        ''' <param name="path">The fully qualified path to the file or directory.</param>
        ''' <param name="permission">The File Access Permission value to set the permissions to.</param>
        ''' <remarks></remarks>
        Public Shared Sub SetPermission(path As String, permission As Integer)
            If Directory.Exists(path) = True Then
                Dim ui As New UnixDirectoryInfo(path)
                ui.FileAccessPermissions = permission
            Else
                If File.Exists(path) = True Then
                    Dim ui As New UnixFileInfo(path)
                    ui.FileAccessPermissions = permission
                End If
            End If
        End Sub

        Public Shared Sub ThrowExceptionIfHasExecutePermissions(name As String, permission As Integer)
            Dim perm As FileAccessPermissions = CType(permission, FileAccessPermissions)
            If Flags.ContainsFlag(CInt(perm), FileAccessPermissions.OtherExecute) _
                Or Flags.ContainsFlag(CInt(perm), FileAccessPermissions.UserExecute) _
                Or Flags.ContainsFlag(CInt(perm), FileAccessPermissions.GroupExecute) Then
                Throw New Security.SecurityException($"{name} {GlobalMessages.Message_AccessDenied}")
            End If
        End Sub

        Public Shared Function GetLinuxFilePermissions([file] As String) As Integer
            Return CInt((New UnixFileInfo([file])).FileAccessPermissions)
        End Function


        ''' <summary>
        ''' Gets the <see cref="UnixUserInfo"/> by its user Id.
        ''' </summary>
        ''' <param name="userid">User Id to search for.</param>
        ''' <returns><see cref="UnixUserInfo"/></returns>
        ''' <remarks></remarks>
        Public Shared Function GetUserByUserId(userid As Long) As UnixUserInfo

            Dim userInfo = UnixUserInfo.GetLocalUsers().SingleOrDefault(Function(ui) ui.UserId = userid)
            If userInfo Is Nothing Then
                Throw New ArgumentException($"Unable to find current linux account on this server. Account might have been removed from the system. Expected: {userid}")
            Else
                Return userInfo
            End If

        End Function


        ''' <summary>
        ''' Gets the <see cref="UnixUserInfo"/> by its user name.
        ''' </summary>
        ''' <param name="userName">User name to search for.</param>
        ''' <returns><see cref="UnixUserInfo"/></returns>
        ''' <remarks></remarks>
        Public Shared Function GetUserByUserName(userName As String) As UnixUserInfo

            Dim userInfo = UnixUserInfo.GetLocalUsers().SingleOrDefault(Function(ui) ui.UserName = userName)
            If userInfo Is Nothing Then
                Throw New ArgumentException($"Unable to find current linux account on this server. Account might have been removed from the system. Expected: ""{userName}""")
            Else
                Return userInfo
            End If

        End Function
    End Class

End Namespace
