Imports System.ComponentModel
Imports System.DirectoryServices
Imports System.IO
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Text.RegularExpressions
Imports SolneZa.Interfaces.Logging
Imports SolneZa.Helper
Namespace Misc
''' <summary>
''' Represents a collection of Windows related functions.
''' </summary>
''' <remarks></remarks>
Public Class Windows
    ''' <summary>
    ''' SetLastError lets Marshal.GetLastWin32Error report why creation failed.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="CreateSymbolicLink", SetLastError:=True)>
    Private Shared Function CreateSymbolicLink(ByVal lpSymlinkFileName As String, ByVal lpTargetFileName As String, ByVal dwFlags As Integer) As Boolean
    End Function

    ''' <summary>
    ''' All state below is Shared and cached for the process lifetime.
    ''' </summary>
    Private Shared _hasRestorePrivilege As Boolean = False
    Private Shared _directoryConnectionString As String = Nothing
    ''' <summary>
    ''' Held as Object so Nothing means not yet evaluated; once set it holds a boxed Boolean.
    ''' </summary>
    Private Shared _supportsLongPathsEvaluated As Object = Nothing
    Private Shared _domainSid As SecurityIdentifier = Nothing
    Private Shared _blockedPathList As String() = Nothing

    ''' <summary>
    ''' Adds support for paths longer than 256 characters to specified path, if supported.
    ''' </summary>
    ''' <param name="path">A rooted path.</param>
    ''' <returns>Same path if Windows does not support long paths, otherwise the path prepended with \\?\</returns>
    ''' <remarks></remarks>
    Public Shared Function AddSupportForLongPath(path As String) As String
        If path Is Nothing Then
            Return Nothing
        End If
        ' Do nothing
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            Return path
        End If

        ' Is path fully qualified and does it start with prefix already? If so, do nothing
        If Not System.IO.Path.IsPathRooted(path) OrElse path.StartsWith("\\?\") Then
            Return path
        End If

        ' Test if path is symbolic, safe to call fullpath with file or directory that doesn't exist if system supports long paths
        If path.IndexOf("*") <> -1 Then
            ' A path containing '*' is expanded only when it names an existing file or directory;
            ' otherwise it is returned without the prefix.
            If System.IO.File.Exists(path) Or System.IO.Directory.Exists(path) Then
                path = System.IO.Path.GetFullPath(path)
            Else
                Return path
            End If
        End If

        Try
            If _supportsLongPathsEvaluated Is Nothing Then
                Dim cInfo As New Microsoft.VisualBasic.Devices.ComputerInfo
                ' Only OS names containing one of these four strings get the prefix. Any other
                ' name returns the path unchanged. The result is computed once.
                _supportsLongPathsEvaluated = (cInfo.OSFullName.IndexOf("Windows 10") <> -1) Or (cInfo.OSFullName.IndexOf("Windows 7") <> -1) Or (cInfo.OSFullName.IndexOf("Windows Server 2008") <> -1) Or (cInfo.OSFullName.IndexOf("Windows Server 2012") <> -1)
            End If

            ' A web environment never gets the prefix, even on a listed OS.
            If CBool(_supportsLongPathsEvaluated) AndAlso Not Utility.IsWebEnvironment() Then
                ' Example: "C:\sites\a" becomes "\\?\C:\sites\a".
                Return String.Format("\\?\{0}", System.IO.Path.GetFullPath(path))
            End If
        Catch ex As ManagementException
            ' Does not support long paths.
        End Try

        Return path
    End Function

    ''' <summary>
    ''' Removes support for paths longer than 256 characters to specified path, if supported.
    ''' </summary>
    ''' <param name="path">A rooted path.</param>
    ''' <returns>The path without the \\?\ prefix</returns>
    ''' <remarks></remarks>
    Public Shared Function RemoveSupportForLongPath(path As String) As String
        If path Is Nothing Then
            Return Nothing
        End If
        ' Remove long path prefix if present
        If path.StartsWith("\\?\") Then
            ' Strips exactly four characters: "\\?\C:\x" becomes "C:\x". Paths without the prefix
            ' pass through.
            path = path.Substring(4)
        End If

        Return path
    End Function

    ''' <summary>
    ''' Gets the directory connection string (domain)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetDirectoryConnectionString() As String
        ' Cached on first call for the process lifetime, so a change of domain membership needs a
        ' restart.
        If Not _directoryConnectionString Is Nothing Then
            Return _directoryConnectionString
        End If

        ' A machine whose domain equals its own name is treated as standalone and uses the local
        ' WinNT provider.
        If Server.GetDomain().Equals(Environment.MachineName, StringComparison.InvariantCultureIgnoreCase) Then
            _directoryConnectionString = String.Format("WinNT://{0},computer", Environment.MachineName)
        End If

        If _directoryConnectionString Is Nothing Then
            Try
                ' Failures here are swallowed so the LOGONSERVER and local fallbacks below still
                ' run.
                Dim domain As String = System.DirectoryServices.ActiveDirectory.Domain.GetCurrentDomain().Name
                If Not String.IsNullOrEmpty(domain) Then
                    _directoryConnectionString = String.Format("LDAP://{0}/{1}", domain, Network.ResolveHostname(domain))
                End If
            Catch
            End Try

            If _directoryConnectionString Is Nothing Then
                If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("LOGONSERVER")) Then
                    _directoryConnectionString = String.Format("LDAP://{0}/{1}", Environment.GetEnvironmentVariable("LOGONSERVER"), Network.ResolveHostname(Environment.GetEnvironmentVariable("LOGONSERVER")))
                Else
                    ' Last resort is the local machine, the same as a standalone server.
                    _directoryConnectionString = String.Format("WinNT://{0},computer", Environment.MachineName)
                End If
            End If
        End If
        Return _directoryConnectionString
    End Function

    ''' <summary>
    ''' Returns a value indicating whether the account is a member of the group.
    ''' </summary>
    ''' <param name="account">The account</param>
    ''' <param name="group">The group</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AccountIsMemberOfGroup(account As String, group As String) As Boolean
        If String.IsNullOrEmpty(group) Then
            Return False
        End If

        Using masterEntry As New DirectoryEntry(GetDirectoryConnectionString)
            ' Any lookup or invoke error yields False. False therefore also covers a missing
            ' account, a missing group or an unreachable directory.
            Try
                Using groupDirectory = masterEntry.Children.Find(group, "group")
                    If groupDirectory IsNot Nothing Then
                        Using userDirectory = masterEntry.Children.Find(account, "user")
                            If userDirectory IsNot Nothing Then
                                Return CBool(groupDirectory.Invoke("IsMember", New Object() {userDirectory.Path}))
                            End If
                        End Using
                    End If
                End Using
            Catch
            End Try

            Return False
        End Using
    End Function

    ''' <summary>
    ''' Adds an account to a user group.
    ''' </summary>
    ''' <param name="account">The account</param>
    ''' <param name="group">The group</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AddAccountToGroup(account As String, group As String) As Boolean
        If String.IsNullOrEmpty(group) Then
            Return False
        End If

        Using masterEntry As New DirectoryEntry(GetDirectoryConnectionString)
            Try
                Using groupDirectory = masterEntry.Children.Find(group, "group")
                    If groupDirectory IsNot Nothing Then
                        Using userDirectory = masterEntry.Children.Find(account, "user")
                            If userDirectory IsNot Nothing Then
                                ' Checked first so an account that is already a member is not
                                ' added again.
                                If Not CBool(groupDirectory.Invoke("IsMember", New Object() {userDirectory.Path})) Then
                                    groupDirectory.Invoke("Add", New Object() {userDirectory.Path})
                                    Return True
                                End If
                            End If
                        End Using
                    End If
                End Using
            Catch
            End Try

            Return False
        End Using
    End Function

    ''' <summary>
    ''' Creates a user group.
    ''' </summary>
    ''' <param name="group">The group</param>
    ''' <param name="description">The description</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CreateGroup(group As String, description As String) As Boolean
        Try
            Dim type As String = "group"

            Dim masterEntry As New DirectoryEntry(GetDirectoryConnectionString)
            ' Delete existing group if it exists
            Try
                ' An existing group with this name is removed first, so the new group starts with
                ' no members and only the given description. Errors while removing are ignored.
                Dim existing = masterEntry.Children.Find(group, type)
                If existing IsNot Nothing Then
                    masterEntry.Children.Remove(existing)
                    existing.Close()
                End If
            Catch
            End Try

            Dim groupDirectory = masterEntry.Children.Add(group, type)
            groupDirectory.Properties("description").Add(description)
            groupDirectory.CommitChanges()
            groupDirectory.Close()
            masterEntry.Close()

            Return True
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Creates a user account.
    ''' </summary>
    ''' <param name="account">The account</param>
    ''' <param name="password">The password</param>
    ''' <param name="group">The group</param>
    ''' <param name="description">The description</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function CreateAccount(account As String, password As String, group As String, description As String) As Boolean
        Return CreateAccount(account, password, group, description, False)
    End Function

    ''' <summary>
    ''' Creates a user account.
    ''' </summary>
    ''' <param name="account">The account</param>
    ''' <param name="password">The password</param>
    ''' <param name="group">The group</param>
    ''' <param name="description">The description</param>
    ''' <param name="updateIfExists">Change the user's password if the user exists</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function CreateAccount(account As String, password As String, group As String, description As String, updateIfExists As Boolean) As Boolean
        Try
            ' With updateIfExists only the password changes. Description, flags and group
            ' membership of the existing account stay as they are. Without it, an existing account
            ' is deleted and recreated below.
            If AccountExists(account) Then
                If updateIfExists Then
                    Return ChangeAccountPassword(account, password)
                End If
            End If

            Dim userDirectory As DirectoryEntry = Nothing
            Dim groupDirectory As DirectoryEntry = Nothing
            Dim type As String = "user"

            Dim masterEntry As New DirectoryEntry(GetDirectoryConnectionString)
            Try
                Try
                    Dim existing = masterEntry.Children.Find(account, type)
                    If existing IsNot Nothing Then
                        masterEntry.Children.Remove(existing)
                        existing.Close()
                    End If
                Catch
                End Try

                userDirectory = masterEntry.Children.Add(account, type)
                userDirectory.Properties("description").Add(description)
                userDirectory.Properties("userFlags").Add(&H10000 Or &H40)
                userDirectory.Invoke("SetPassword", New Object() {password})
                userDirectory.CommitChanges()

                ' The account is already committed here. If the group lookup throws, the method logs,
                ' returns False and leaves the new account outside the group.
                groupDirectory = masterEntry.Children.Find(group, "group")
                If groupDirectory.Name IsNot Nothing Then
                    groupDirectory.Invoke("Add", New Object() {userDirectory.Path.ToString()})
                End If
            Finally
                If userDirectory IsNot Nothing Then userDirectory.Close()
                masterEntry.Close()
                If groupDirectory IsNot Nothing Then groupDirectory.Close()
            End Try

            Return True
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Changes the specified account's password.
    ''' </summary>
    ''' <param name="account">The account</param>
    ''' <param name="password">The new password</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ChangeAccountPassword(account As String, password As String) As Boolean
        ' False means the account was not found or setting the password failed; failures are
        ' logged.
        Try
            Dim type As String = "user"

            Using masterEntry As New DirectoryEntry(GetDirectoryConnectionString)
                Using userDirectory = masterEntry.Children.Find(account, type)
                    If userDirectory IsNot Nothing Then
                        userDirectory.Invoke("SetPassword", New Object() {password})
                        userDirectory.CommitChanges()
                        userDirectory.Close()
                        Return True
                    End If
                End Using
            End Using
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns the guest user group.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetGuestGroup() As String
        ' Looked up by well-known SID so localized names work. Path.GetFileName drops the domain
        ' part, e.g. "BUILTIN\Guests" becomes "Guests".
        Return Path.GetFileName(New SecurityIdentifier(WellKnownSidType.BuiltinGuestsSid, GetDomainSid()).Translate(GetType(NTAccount)).Value)
    End Function

    ''' <summary>
    ''' Returns the admin user group.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAdminGroup() As String
        Return Path.GetFileName(New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, GetDomainSid()).Translate(GetType(NTAccount)).Value)
    End Function

    ''' <summary>
    ''' Returns a value indicating if the specified group exists.
    ''' </summary>
    ''' <param name="group">The group</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GroupExists(group As String) As Boolean
        If String.IsNullOrEmpty(group) Then
            Return False
        End If
        Dim type As String = "group"

        Dim masterEntry As New DirectoryEntry(GetDirectoryConnectionString)
        ' Any lookup error counts as the group not existing.
        Try
            Dim groupDirectory = masterEntry.Children.Find(group, type)
            If groupDirectory IsNot Nothing Then
                groupDirectory.Close()
                masterEntry.Close()
                Return True
            End If
        Catch
        End Try

        masterEntry.Close()

        Return False
    End Function

    ''' <summary>
    ''' Returns a value indicating if the specified user account exists.
    ''' </summary>
    ''' <param name="account">The account</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function AccountExists(account As String) As Boolean
        If String.IsNullOrEmpty(account) Then
            Return False
        End If
        Dim type As String = "user"

        Dim masterEntry As New DirectoryEntry(GetDirectoryConnectionString)
        ' Any lookup error counts as the account not existing.
        Try
            Dim userDirectory = masterEntry.Children.Find(account, type)
            If userDirectory IsNot Nothing Then
                userDirectory.Close()
                masterEntry.Close()
                Return True
            End If
        Catch
        End Try

        masterEntry.Close()

        Return False
    End Function

    ''' <summary>
    ''' Deletes a user account.
    ''' </summary>
    ''' <param name="account"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function DeleteAccount(account As String, reason As String) As Boolean
        If String.IsNullOrEmpty(account) Then
            Return False
        End If
        ' The reason is used only in the log line, which is written only when the entry is
        ' removed.
        If AccountExists(account) Then
            Dim type As String = "user"

            Using entry = New DirectoryEntry(GetDirectoryConnectionString)
                Using userDirectory = entry.Children.Find(account, type)
                    If userDirectory IsNot Nothing Then
                        entry.Children.Remove(userDirectory)
                        LogManager.Write(String.Format("Deleted account '{0}' - {1}", account, reason), LogType.System)
                        Return True
                    End If
                End Using
            End Using
        End If

        Return False
    End Function

    ''' <summary>
    ''' Gets the profile directory path for an Active Directory user account.
    ''' </summary>
    ''' <param name="account">The account</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAccountProfileDirectory(account As String) As String
        ' Translate throws for an account that cannot be resolved in Server.GetDomain().
        Dim sid As String = New NTAccount(Server.GetDomain(), account).Translate(GetType(SecurityIdentifier)).ToString()
        Dim value As String = CStr(Microsoft.Win32.Registry.GetValue(String.Format("HKEY_LOCAL_MACHINE\Software\Microsoft\windows nt\currentversion\ProfileList\{0}", sid), "ProfileImagePath", String.Empty))
        ' A SID without a ProfileList entry throws instead of returning an empty path.
        If String.IsNullOrEmpty(value) Then
            Throw New Exception(String.Format("Unable to find profile directory for account {0}", account))
        End If
        Return value
    End Function

    ''' <summary>
    ''' Kills the current process and all child processes.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub KillProcessTree()
        ' Only the descendants are killed; the current process keeps running.
        KillProcessTree(System.Diagnostics.Process.GetCurrentProcess().Id)
    End Sub

    ''' <summary>
    ''' Kills the specified process and all child processes.
    ''' </summary>
    ''' <param name="pid">The process Id</param>
    ''' <remarks></remarks>
    Public Shared Sub KillProcessTree(pid As Integer)
        ' Kills only the descendants of pid, never pid itself. Children are found by asking wmic
        ' for processes whose ParentProcessId is pid. Any exception ends the whole walk silently
        ' and leaves the remaining children running.
        Try
            Using process = New Process()
                process.StartInfo.FileName = "wmic"
                process.StartInfo.Arguments = String.Format("process where (ParentProcessId={0}) get ProcessId", pid)
                process.StartInfo.RedirectStandardOutput = True
                process.StartInfo.RedirectStandardError = True
                process.StartInfo.UseShellExecute = False
                process.Start()
                ' Output is read to the end before WaitForExit so a full output pipe cannot block
                ' wmic.
                Dim output As String = process.StandardOutput.ReadToEnd()
                process.WaitForExit()

                ' Kill processes
                Dim searchProcessID As New Regex("(?<pid>[\d]+)")
                ' The header line has no digits and is skipped; every other line yields its first
                ' run of digits as a process id.
                For Each line In output.Split(New Char() {ControlChars.Lf})
                    Dim match As Match = searchProcessID.Match(line)
                    If match.Success Then
                        Dim processID As Integer = CInt(match.Groups("pid").Value)
                        ' Depth first: a child's own descendants are killed before the child
                        ' itself.
                        KillProcessTree(processID)

                        Try
                            Using childProcess As Process = System.Diagnostics.Process.GetProcessById(processID)
                                ' wmic.exe processes are spared so the query processes started by this
                                ' walk are not killed.
                                If Not childProcess Is Nothing AndAlso childProcess.MainModule.FileName.IndexOf("wmic.exe") = -1 Then
                                    LogManager.Write(String.Format("Found child process: {0}", childProcess.MainModule.FileName), LogType.Debug)
                                    childProcess.Kill()
                                End If
                            End Using
                        Catch
                        End Try
                    End If
                Next
            End Using
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Sets the owner of all files and directories within a specified directory.
    ''' </summary>
    ''' <param name="directory">The directory to set owner</param>
    ''' <param name="owner">The new owner</param>
    ''' <param name="recursive">Determines whether or not to set owner of child directories.</param>
    ''' <remarks></remarks>
    Public Shared Sub SetDirectoryOwner(directory As String, owner As String, recursive As Boolean)
        If String.IsNullOrEmpty(owner) Then
            Return
        End If
        ' True only if this call granted the privilege. Only then is it removed, so a caller that
        ' already holds it keeps it through nested calls.
        Dim gaveRestoreRights As Boolean = GiveRestorePrivilege()
        Try
            SetDirectoryOwner(directory, New NTAccount(owner), recursive, DateTime.MinValue)
        Finally
            If gaveRestoreRights Then
                RemoveRestorePrivilege()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Sets the owner of all files and directories within a specified directory.
    ''' </summary>
    ''' <param name="directory">The directory to set owner</param>
    ''' <param name="owner">The new owner</param>
    ''' <param name="recursive">Determines whether or not to set owner of child directories.</param>
    ''' <remarks></remarks>
    Public Shared Sub SetDirectoryOwner(directory As String, owner As String, recursive As Boolean, after As DateTime)
        If String.IsNullOrEmpty(owner) Then
            Return
        End If
        Dim gaveRestoreRights As Boolean = GiveRestorePrivilege()
        Try
            SetDirectoryOwner(directory, New NTAccount(owner), recursive, after)
        Finally
            If gaveRestoreRights Then
                RemoveRestorePrivilege()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets the file owner.
    ''' </summary>
    ''' <param name="filename">The file to change owner</param>
    ''' <param name="owner">The new owner</param>
    ''' <remarks></remarks>
    Public Shared Sub SetFileOwner(filename As String, owner As String)
        If String.IsNullOrEmpty(owner) Then
            Return
        End If
        Dim gaveRestoreRights As Boolean = GiveRestorePrivilege()
        Try
            ' Cache file info and change owner
            Dim fileInfo As New FileInfo(filename)
            ' Only the Owner section is read and written, so the access rules are not rewritten.
            Dim fileSecurity As FileSecurity = fileInfo.GetAccessControl(AccessControlSections.Owner)
            fileSecurity.SetOwner(New NTAccount(owner))
            fileInfo.SetAccessControl(fileSecurity)
        Finally
            If gaveRestoreRights Then
                RemoveRestorePrivilege()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets the owner of all files and directories within a specified directory.
    ''' </summary>
    ''' <param name="directory">The directory</param>
    ''' <param name="owner">The new owner</param>
    ''' <param name="recursive">Determines whether or not to set owner of child directories.</param>
    ''' <remarks></remarks>
    Private Shared Sub SetDirectoryOwner(directory As String, owner As NTAccount, recursive As Boolean)
        Dim path As String = System.IO.Path.Combine(directory, "%*")
        Using process = New Process
            process.StartInfo.UseShellExecute = False
            process.StartInfo.FileName = "cacls.exe"
            ' cacls /e /c /g grants the account full control, editing the existing list and
            ' continuing on errors; it does not change the owner.
            process.StartInfo.Arguments = String.Format("""{0}"" /e /c /g {1}:f", path, owner)
            process.Start()
            process.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' Sets the owner of all files and directories within a specified directory.
    ''' </summary>
    ''' <param name="directory">The directory</param>
    ''' <param name="owner">The new owner</param>
    ''' <param name="recursive">Determines whether or not to set owner of child directories.</param>
    ''' <remarks></remarks>
    Private Shared Sub SetDirectoryOwner(directory As String, owner As NTAccount, recursive As Boolean, after As DateTime)
        ' Symbolic links are never followed, so the owner change stays inside this tree.
        If Windows.IsSymlink(directory) Then
            Return
        End If

        ' The top directory always gets the new owner. Files are visited only when the directory
        ' or the file has a UTC creation or write time at or after 'after'. Subdirectories get the
        ' owner by the same test on their own times. Times are UTC, so 'after' must be UTC;
        ' DateTime.MinValue processes everything.
        Dim directoryInfo As New DirectoryInfo(directory)
        Dim directorySecurity As DirectorySecurity = Nothing
        Try
            ' Failing to read the ACL aborts the whole walk, while failing to write it is only
            ' logged below.
            directorySecurity = directoryInfo.GetAccessControl(AccessControlSections.Owner)
        Catch ex As Exception
            Throw New Exception(String.Format("Unable to get AccessControl for {0} ({1}).", directory, owner.ToString(), ex.ToString()))
        End Try

        ' Assume owner is set correctly on owner change
        Try
            directorySecurity.SetOwner(owner)
            directoryInfo.SetAccessControl(directorySecurity)
        Catch ex As System.Threading.ThreadAbortException
            ' Rethrown so the general handler below cannot swallow a thread abort.
            Throw
        Catch ex As Exception
            LogManager.Write(String.Format("Unable to set owner of {0} to {1}.", directoryInfo.FullName, owner.ToString()), LogType.Warning)
            LogManager.Write(ex.ToString(), LogType.Warning)
        End Try

        ' Only check file creationdate/lastmodified
        ' if dir lastmodified or creationdate is before 'value', most likely files within are already correctly set
        If directoryInfo.CreationTimeUtc >= after Or directoryInfo.LastWriteTimeUtc >= after Then
            ' Iterate through all files in directory
            For Each file As FileInfo In directoryInfo.GetFiles()
                ' Do not recurse on symlink
                If Windows.IsSymlink(file.FullName) Then
                    Continue For
                End If

                ' Only process files with creationdate/lastmodified after 'value'
                If file.CreationTimeUtc >= after Or file.LastWriteTimeUtc >= after Then
                    ' Cache file security and change owner
                    Dim fileSecurity As FileSecurity = Nothing
                    Try
                        fileSecurity = file.GetAccessControl(AccessControlSections.Owner)
                    Catch ex As Exception
                        Throw New Exception(String.Format("Unable to get AccessControl for {0} ({1}).", file.FullName, owner.ToString(), ex.ToString()))
                    End Try
                    Try
                        fileSecurity.SetOwner(owner)
                        file.SetAccessControl(fileSecurity)
                    Catch ex As System.Threading.ThreadAbortException
                        Throw
                    Catch ex As Exception
                        LogManager.Write(String.Format("Unable to set owner of {0} to {1}.", file.FullName, owner.ToString()), LogType.Warning)
                        LogManager.Write(ex.ToString(), LogType.Warning)
                    End Try
                End If
            Next
        End If

        ' Recursively set the owner on all sub directories
        For Each subDirectory As DirectoryInfo In directoryInfo.GetDirectories()
            If Windows.IsSymlink(subDirectory.FullName) Then
                Continue For
            End If

            ' Only process directories with creationdate/lastmodified after 'value'
            If subDirectory.CreationTimeUtc >= after Or subDirectory.LastWriteTimeUtc >= after Then
                Try
                    directorySecurity = directoryInfo.GetAccessControl(AccessControlSections.Owner)
                Catch ex As Exception
                    Throw New Exception(String.Format("Unable to get AccessControl for {0} ({1}).", directoryInfo.FullName, owner.ToString(), ex.ToString()))
                End Try
                Try
                    directorySecurity.SetOwner(owner)
                    subDirectory.SetAccessControl(directorySecurity)
                Catch ex As System.Threading.ThreadAbortException
                    Throw
                Catch ex As Exception
                    LogManager.Write(String.Format("Unable to set owner of {0} to {1}.", subDirectory.FullName, owner.ToString()), LogType.Warning)
                    LogManager.Write(ex.ToString(), LogType.Warning)
                End Try
            End If

            ' Recursive (call again)
            If recursive Then
                ' Recursion is not gated by the time test, so old directories are still walked
                ' when recursive is set.
                SetDirectoryOwner(subDirectory.FullName, owner, recursive, after)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Enables permission inheritance from the parent for a file or directory.
    ''' </summary>
    ''' <param name="fileorDirectory">The file or directory.</param>
    ''' <remarks></remarks>
    Public Shared Sub InheritPermissionsFromParent(fileorDirectory As String)
        InheritPermissionsFromParent(fileorDirectory, True)
    End Sub
    Public Shared Sub InheritPermissionsFromParent(fileorDirectory As String, setOwner As Boolean)
        ' Every error, including a failed owner change, is swallowed. A path that is neither a
        ' file nor a directory is left as it is.
        Try
            If File.Exists(fileorDirectory) Then
                ' Retrieve the access control list for the file
                Dim fileInfo As New FileInfo(fileorDirectory)
                ' Passing False as the first argument turns inheritance on; explicit rules already
                ' on the item are kept.
                Dim acl As FileSecurity = fileInfo.GetAccessControl()

                ' Enable inheritance on the file
                acl.SetAccessRuleProtection(False, True)

                ' Re-inherit the file permissions
                fileInfo.SetAccessControl(acl)
            ElseIf Directory.Exists(fileorDirectory) Then
                ' Retrieve the access control list for the directory
                Dim directoryInfo As New DirectoryInfo(fileorDirectory)
                Dim acl As DirectorySecurity = directoryInfo.GetAccessControl()

                ' Enable inheritance on the directory
                acl.SetAccessRuleProtection(False, True)

                ' Re-inherit the directory permissions
                directoryInfo.SetAccessControl(acl)
            End If

            If setOwner Then
                ' The item's owner becomes the owner of its parent directory.
                SetItemOwner(fileorDirectory)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when this call granted the privilege. False means it was already held and
    ''' the caller must not remove it. The flag is set only after the grant succeeds.
    ''' </summary>
    Public Shared Function GiveRestorePrivilege() As Boolean
        If _hasRestorePrivilege Then
            Return False
        End If

        LsaUtility2.GiveRestorePrivilege()
        _hasRestorePrivilege = True

        Return True
    End Function
    ''' <summary>
    ''' Clears the flag unconditionally; every caller shown pairs this with a True result from
    ''' GiveRestorePrivilege.
    ''' </summary>
    Public Shared Sub RemoveRestorePrivilege()
        LsaUtility2.RemoveRestorePrivilege()
        _hasRestorePrivilege = False
    End Sub
    Public Shared ReadOnly Property HasRestorePrivilege As Boolean
        Get
            Return _hasRestorePrivilege
        End Get
    End Property

    ''' <summary>
    ''' Sets the owner of a file or directory to the owner of its parent directory.
    ''' </summary>
    ''' <param name="fileorDirectory">The file or directory</param>
    ''' <remarks></remarks>
    Private Shared Sub SetItemOwner(fileorDirectory As String)
        Dim gaveRestoreRights As Boolean = False
        Try
            gaveRestoreRights = GiveRestorePrivilege()
            If File.Exists(fileorDirectory) Then
                Dim fileInfo As New FileInfo(fileorDirectory)

                ' Get the owner of parent directory
                Dim owner As IdentityReference = fileInfo.Directory.GetAccessControl().GetOwner(GetType(NTAccount))

                ' Cache file security and change owner
                Dim fileSecurity As FileSecurity = fileInfo.GetAccessControl(AccessControlSections.Owner)
                Try
                    fileSecurity.SetOwner(owner)
                    fileInfo.SetAccessControl(fileSecurity)
                Catch ex As InvalidOperationException
                    ' When the owner change is refused with a 'group membership' message, the file
                    ' is deleted and a Win32Exception is thrown instead of leaving the file in
                    ' place.
                    If ex.Message.IndexOf("group membership") <> -1 Then
                        fileInfo.Delete()

                        Throw New System.ComponentModel.Win32Exception(112)
                    Else
                        Throw ex
                    End If
                Catch ex As System.Threading.ThreadAbortException
                    Throw
                Catch ex As Exception
                    LogManager.Write(String.Format("Unable to set owner of {0} to {1}.", fileInfo.FullName, owner.ToString()), LogType.Warning)
                    LogManager.Write(ex.ToString(), LogType.Warning)
                End Try
            ElseIf Directory.Exists(fileorDirectory) Then
                ' The owner is read from Parent, so the directory must not be a root.
                Dim directoryInfo As New DirectoryInfo(fileorDirectory)

                ' Get the owner of parent directory
                Dim owner As IdentityReference = directoryInfo.Parent.GetAccessControl().GetOwner(GetType(NTAccount))

                ' Cache directory security and change owner
                Dim directorySecurity As DirectorySecurity = directoryInfo.GetAccessControl(AccessControlSections.Owner)
                Try
                    directorySecurity.SetOwner(owner)
                    directoryInfo.SetAccessControl(directorySecurity)
                Catch ex As System.Threading.ThreadAbortException
                    Throw
                Catch ex As Exception
                    LogManager.Write(String.Format("Unable to set owner of {0} to {1}.", directoryInfo.FullName, owner.ToString()), LogType.Warning)
                    LogManager.Write(ex.ToString(), LogType.Warning)
                End Try
            End If
        Finally
            If gaveRestoreRights Then
                RemoveRestorePrivilege()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the action domain SID.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetDomainSid() As SecurityIdentifier
        If _domainSid Is Nothing Then
            ' Taken from the account this process runs as and cached for the process lifetime.
            _domainSid = WindowsIdentity.GetCurrent().User.AccountDomainSid
        End If

        Return _domainSid
    End Function

    ''' <summary>
    ''' Gets the owner of a specified file or directory.
    ''' </summary>
    ''' <param name="fileorDirectory">The file or directory</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetOwner(fileorDirectory As String) As NTAccount
        If File.Exists(fileorDirectory) Then
            Dim fileInfo As New FileInfo(fileorDirectory)
            Return DirectCast(fileInfo.GetAccessControl().GetOwner(GetType(NTAccount)), NTAccount)
        ElseIf Directory.Exists(fileorDirectory) Then
            Dim directoryInfo As New DirectoryInfo(fileorDirectory)
            Return DirectCast(directoryInfo.GetAccessControl().GetOwner(GetType(NTAccount)), NTAccount)
        End If
        ' A path that is neither a file nor a directory throws instead of returning Nothing.
        Throw New FileNotFoundException(String.Empty, fileorDirectory)
    End Function

    ''' <summary>
    ''' Creates a symbolic link to the specified target.
    ''' </summary>
    ''' <param name="target">The target</param>
    ''' <param name="name">The symlink name</param>
    ''' <remarks></remarks>
    Public Shared Sub CreateSymLink(target As String, name As String)
        ' A target that is neither a file nor a directory creates nothing and raises no error.
        If File.Exists(target) Then
            If Not CreateSymbolicLink(name, target, 0) Then
                Throw New Win32Exception(Marshal.GetLastWin32Error())
            End If
        ElseIf Directory.Exists(target) Then
            ' Flag 1 is passed for a directory target; file targets use 0.
            If Not CreateSymbolicLink(name, target, 1) Then
                Throw New Win32Exception(Marshal.GetLastWin32Error())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns a value indicating whether the specified file or directory is a symbolic link.
    ''' </summary>
    ''' <param name="fileorDirectory">The file or directory</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsSymlink(fileorDirectory As String) As Boolean
        Return IsSymlink(fileorDirectory, True)
    End Function
    Public Shared Function IsSymlink(fileorDirectory As String, checkAllowed As Boolean) As Boolean
        If fileorDirectory Is Nothing Then
            Return False
        End If
        ' Volume GUID paths are never treated as links and are not probed.
        If fileorDirectory.StartsWith("\\?\Volume{") Then
            Return False
        End If
        If String.IsNullOrEmpty(fileorDirectory) Then Return False

        Dim isFile As Boolean = File.Exists(fileorDirectory)
        ' A path below a linked parent counts as a link. The recursion ends at the root, where
        ' GetDirectoryName returns Nothing.
        Dim isDirectory As Boolean = Directory.Exists(fileorDirectory)

        ' Check if parent folder is a symlink
        If IsSymlink(Path.GetDirectoryName(fileorDirectory), checkAllowed) Then
            Return True
        ElseIf Not isFile And Not isDirectory Then
            Return False
        End If

        Dim actualPath = "hopefully_not_a_real_path"
        If isFile Then
            actualPath = SolneZa.Helper.WindowsSymlinks.GetFileTarget(fileorDirectory).ToLower
        End If
        If isDirectory Then
            actualPath = SolneZa.Helper.WindowsSymlinks.GetDirectoryTarget(fileorDirectory).ToLower.TrimEnd("\"c)
            fileorDirectory = fileorDirectory.TrimEnd("\"c)
        End If

        ' A path that resolves to itself is not a link. The comparison ignores case, and for
        ' directories a trailing backslash: "C:\Sites\A\" resolving to "c:\sites\a" returns False.
        If actualPath = fileorDirectory.ToLower Then Return False

        ' Check if path is in allowed paths list
        If checkAllowed Then
            ' The list is loaded once per process, so edits to the config file need a restart. A
            ' missing file or a missing 'allow' value caches an empty list.
            If _blockedPathList Is Nothing AndAlso File.Exists(SDK.Area.WebRoot & "config\blockSymlinksAt.xml") Then
                Dim settings As New SolneZa.SDK.Database.XmlField
                settings.LoadFromFile(SDK.Area.WebRoot & "config\blockSymlinksAt.xml")
                If settings.HasValue("allow") Then
                    _blockedPathList = CStr(settings.GetValue("allow", String.Empty)).Split(";"c)
                    For i As Integer = 0 To _blockedPathList.Length - 1
                        ' Entries are trimmed and lowercased, and lose a trailing backslash, to
                        ' match the form of actualPath.
                        _blockedPathList(i) = _blockedPathList(i).Trim.TrimEnd("\"c).ToLower
                    Next
                Else
                    _blockedPathList = New String() {}
                End If
            ElseIf _blockedPathList Is Nothing Then
                _blockedPathList = New String() {}
            End If
            For Each item In _blockedPathList
                ' A link whose target matches an entry is reported as not a link.
                If FileSystem.IsFolderPathMatch(item, actualPath, SolneZa.SDK.Objects.OperatingSystem.Windows, "\"c, True) Then Return False
            Next
        End If

        ' The final test is the ReparsePoint attribute on the item itself.
        If isFile AndAlso Flags.ContainsFlag(New FileInfo(fileorDirectory).Attributes, FileAttributes.ReparsePoint) Then
            Return True
        ElseIf isDirectory AndAlso Flags.ContainsFlag(New DirectoryInfo(fileorDirectory).Attributes, FileAttributes.ReparsePoint) AndAlso Not IsSymlink Then
            Return True
        End If

        Return False
    End Function
End Class
End Namespace
