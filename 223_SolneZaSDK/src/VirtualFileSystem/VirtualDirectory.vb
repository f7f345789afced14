Imports System.IO
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports System.Text.RegularExpressions

Namespace VirtualFileSystem
    <Serializable()> Partial Public Class VirtualDirectory
        Public Sub New(ByVal operatingSystem As OperatingSystem, ByVal physicalPath As String, ByVal defaultPermissions As Permission, ByVal virtualDirectoryName As String)
            Me.New(operatingSystem)
            Me.PhysicalPath = physicalPath
            If virtualDirectoryName Is Nothing Then
                Me.VirtualDirectoryName = String.Empty
            Else
                Me.VirtualDirectoryName = virtualDirectoryName
            End If
            Me.DefaultPermissions = defaultPermissions
        End Sub

        ''' <summary>
        ''' Builds the directory from a security record and turns its AdditionalPermissions into
        ''' per-file and per-subdirectory rules. Rules are appended in the order they are listed,
        ''' and lookups return the first match, so earlier entries win over later ones.
        ''' </summary>
        Public Sub New(ByVal operatingSystem As OperatingSystem, ByVal virtualDirectorySecurity As VirtualDirectorySecurity)
            Me.New(operatingSystem)
            ' Both fields are set before the rule loop. GetPhysicalPathForSecurity reads
            ' RealPhysicalPath from the record and falls back to PhysicalPath, which is assigned
            ' next.
            Me._virtualDirectorySecurityAvailable = True
            Me._virtualDirectorySecurity = virtualDirectorySecurity
            Me.PhysicalPath = virtualDirectorySecurity.RootPhysicalPath
            Me.DefaultPermissions = virtualDirectorySecurity.Permissions
            If virtualDirectorySecurity.VirtualDirectoryName Is Nothing Then
                Me.VirtualDirectoryName = String.Empty
            Else
                Me.VirtualDirectoryName = virtualDirectorySecurity.VirtualDirectoryName
            End If
            If Not virtualDirectorySecurity.AdditionalPermissions Is Nothing Then
                For Each additionalPermission As VirtualDirectorySecurity In virtualDirectorySecurity.AdditionalPermissions
                    If Not additionalPermission.Filters Is Nothing Then
                        ' A Filters value that is empty or only whitespace yields no rules.
                        If Not additionalPermission.Filters.TrimEnd().Equals(String.Empty) Then
                            Dim filter As String
                            Select Case additionalPermission.PermissionType
                                Case PermissionType.File, PermissionType.FilePath
                                    ' Filters is a semicolon list. Each entry is trimmed and blank
                                    ' entries are dropped, so "logs; tmp ;" produces two rules,
                                    ' for "logs" and "tmp".
                                    For Each filter In additionalPermission.Filters.Split(";"c)
                                        filter = filter.Trim()
                                        If filter <> String.Empty Then
                                            ' File entries are stored exactly as written, so a
                                            ' bare pattern such as "*.bak" matches that name in
                                            ' any folder. FilePath entries are first joined onto
                                            ' the security root, which ties them to one directory.
                                            If additionalPermission.PermissionType = PermissionType.File Then
                                                Me.SetFilePermissions(filter, additionalPermission.Permissions)
                                            Else
                                                Me.SetFilePermissions(FileSystem.CombinePath(FileSystem.FixAbsolutePath(GetPhysicalPathForSecurity(), Me.OperatingSystem), filter, Me.OperatingSystem), additionalPermission.Permissions)
                                            End If
                                        End If
                                    Next
                                Case PermissionType.SubDirectoryPath
                                    For Each filter In additionalPermission.Filters.Split(";"c)
                                        filter = filter.Trim()
                                        If filter <> String.Empty Then
                                            ' Subdirectory rules are anchored under the security
                                            ' root (RealPhysicalPath when set), not under
                                            ' PhysicalPath.
                                            Me.SetSubDirectoryPermissions(FileSystem.CombinePath(FileSystem.FixAbsolutePath(GetPhysicalPathForSecurity(), Me.OperatingSystem), filter, Me.OperatingSystem), additionalPermission.Permissions)
                                        End If
                                    Next
                            End Select
                        End If
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Picks comparison and separator from the configured OperatingSystem: Linux compares paths
        ''' case-sensitively with '/', and every other value compares case-insensitively with '\'.
        ''' The symlink and owner checks instead branch on the OS the server actually runs.
        ''' </summary>
        Public Sub New(ByVal operatingSystem As OperatingSystem)
            Me._operatingSystem = operatingSystem
            If Me.OperatingSystem = OperatingSystem.Linux Then
                Me._stringComparison = StringComparison.Ordinal
                Me._dirSeparatorChar = "/"c
            Else
                Me._stringComparison = StringComparison.OrdinalIgnoreCase
                Me._dirSeparatorChar = "\"c
            End If
        End Sub

        ''' <summary>
        ''' Creates the attribute store on first use; a later call with the same key overwrites its
        ''' value. The Can* methods read "Secure_Read_Write_Checks" from this store.
        ''' </summary>
        Public Sub SetSecurityAttribute(ByVal key As String, ByVal value As Object)
            If Me._virtualDirectorySecurity.Attributes Is Nothing Then
                Me._virtualDirectorySecurity.Attributes = New XmlField
            End If

            Me._virtualDirectorySecurity.Attributes(key) = value
        End Sub

        ''' <summary>
        ''' Returns the path that rule resolution treats as the root: RealPhysicalPath of the
        ''' security record when it is non-empty, otherwise PhysicalPath. GetPermissions stops
        ''' walking upward when it reaches this path.
        ''' </summary>
        Public Function GetPhysicalPathForSecurity() As String
            If Not String.IsNullOrEmpty(Me._virtualDirectorySecurity.RealPhysicalPath) Then
                Return Me._virtualDirectorySecurity.RealPhysicalPath
            Else
                Return Me.PhysicalPath
            End If
        End Function

        ''' <summary>
        ''' When True, each Can* method returns True right after its trailing-dot check.
        ''' FolderHasPermission and FileHasPermission called directly still apply the rules.
        ''' </summary>
        Private _disableSecurity As Boolean = False


        Public Property DisableSecurity() As Boolean
            Get
                Return Me._disableSecurity
            End Get
            Set(ByVal value As Boolean)
                Me._disableSecurity = value
            End Set
        End Property

        ''' <summary>
        ''' RestrictLinuxExe makes CheckLinuxSymLink refuse any existing file that
        ''' Linux.IsExecutable reports. RestrictServiceExe makes GetFilePermissions grant nothing
        ''' for the record's RelativeExecutable joined onto PhysicalPath.
        ''' </summary>
        Private _restrictLinuxExe As Boolean
        Private _restrictServiceExe As Boolean

        Public Property RestrictLinuxExe() As Boolean
            Get
                Return Me._restrictLinuxExe
            End Get
            Set(ByVal value As Boolean)
                Me._restrictLinuxExe = value
            End Set
        End Property

        Public Property RestrictServiceExe() As Boolean
            Get
                Return Me._restrictServiceExe
            End Get
            Set(ByVal value As Boolean)
                Me._restrictServiceExe = value
            End Set
        End Property

        Private _virtualDirectoryName As String

        Public Property VirtualDirectoryName() As String
            Get
                Return Me._virtualDirectoryName
            End Get
            Set(ByVal value As String)
                ' Every leading and trailing slash is removed, so "/files/" and "//files//" are
                ' both stored as "files". The value must not be Nothing, which is why the
                ' constructors substitute an empty string.
                value = value.TrimEnd("/"c)
                value = value.TrimStart("/"c)
                Me._virtualDirectoryName = value
            End Set
        End Property

        Private _physicalPath As String

        Public Property PhysicalPath() As String
            Get
                Return Me._physicalPath
            End Get
            Set(ByVal value As String)
                ' The root is normalized with the same helper applied to incoming paths, so the
                ' Equals comparisons in GetPermissions and the rename checks see both sides in the
                ' same form.
                Me._physicalPath = FileSystem.FixAbsoluteFilePath(value, Me.OperatingSystem)
            End Set
        End Property

        Private _defaultPermissions As Permission

        Public Property DefaultPermissions() As Permission
            Get
                Return Me._defaultPermissions
            End Get
            Set(ByVal value As Permission)
                Me._defaultPermissions = value
            End Set
        End Property

        Private _operatingSystem As OperatingSystem

        Public ReadOnly Property OperatingSystem() As OperatingSystem
            Get
                Return Me._operatingSystem
            End Get
        End Property

        ''' <summary>
        ''' Holds boxed SpecificPermission values in insertion order. GetPermissions and
        ''' GetFilePermissions scan the list front to back and return the first match, so the order
        ''' of registration decides conflicts.
        ''' </summary>
        Private _specialPermissions As New ArrayList

        Private _stringComparison As StringComparison
        Private _dirSeparatorChar As Char
        ''' <summary>
        ''' Set to True only by the security-record constructor. _virtualDirectorySecurity is still
        ''' created eagerly, so GetPhysicalPathForSecurity, SetSecurityAttribute and the Combine
        ''' methods can read it when no record was supplied.
        ''' </summary>
        Friend _virtualDirectorySecurityAvailable As Boolean
        Friend _virtualDirectorySecurity As New VirtualDirectorySecurity

        Public ReadOnly Property HasDirectorySecurity() As Boolean
            Get
                Return Me._virtualDirectorySecurityAvailable
            End Get
        End Property

        Public ReadOnly Property DirectorySecurity() As VirtualDirectorySecurity
            Get
                ' Throws when no record was given, so callers test HasDirectorySecurity before
                ' reading this.
                If Not Me._virtualDirectorySecurityAvailable Then
                    Throw New Exception("VirtualFileSystem_VirtualDirectorySecurityNotAvailable")
                End If

                Return Me._virtualDirectorySecurity
            End Get
        End Property

        ''' <summary>
        ''' One rule: its kind (file pattern or subdirectory), the permission flags it grants, and
        ''' the path or pattern it applies to.
        ''' </summary>
        Private Structure SpecificPermission
            Dim _type As PermissionTypeInternal
            Dim _permissions As Permission
            Dim _physicalPath As String
        End Structure

        Public Sub SetSubDirectoryPermissions(ByVal physicalPath As String, ByVal permissions As Permission)
            ' Subdirectory paths are normalized on entry so they compare equal to the normalized
            ' paths GetPermissions walks through.
            physicalPath = FileSystem.FixAbsoluteFilePath(physicalPath, Me.OperatingSystem)
            Dim newPermission As SpecificPermission
            newPermission = New SpecificPermission
            newPermission._physicalPath = physicalPath
            newPermission._permissions = permissions
            newPermission._type = PermissionTypeInternal.SubDirectoryPath

            Me._specialPermissions.Add(newPermission)
        End Sub

        ''' <summary>
        ''' The path is stored without normalization. This keeps bare patterns such as "*.tmp", and
        ''' any " --" option suffix, intact for GetFilePermissions to parse.
        ''' </summary>
        Public Sub SetFilePermissions(ByVal physicalPath As String, ByVal permissions As Permission)
            Dim newPermission As SpecificPermission
            newPermission = New SpecificPermission
            newPermission._physicalPath = physicalPath
            newPermission._permissions = permissions
            newPermission._type = PermissionTypeInternal.File

            Me._specialPermissions.Add(newPermission)
        End Sub

        ''' <summary>
        ''' Read is refused early by the symlink and owner checks or by a folder config that forbids
        ''' reading. Otherwise it needs ReadFile in the file's effective permissions, which fall
        ''' back to its folder's permissions when no file rule matches.
        ''' </summary>
        Public Function CanReadFile(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            ' A path ending in '.' must also pass for the same path with the dots removed, so
            ' "report.txt." is first checked as "report.txt". Only a refusal there ends the call;
            ' otherwise the original path is checked as well.
            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanReadFile(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            ' These checks branch on the server's actual OS. GetFilePermissions repeats them, but
            ' running them here rejects the path before the folder config is read.
            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Linux Then
                If Not Me.CheckLinuxSymLink(physicalPath) Then
                    Return False
                End If
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                If Not Me.CheckWindowsFixSymLinks(physicalPath) Then
                    Return False
                End If
            End If

            If Me.HasDirectorySecurity Then
                If Not Me.DirectorySecurity.Attributes Is Nothing Then
                    ' Folder config checks run only when the record's "Secure_Read_Write_Checks"
                    ' attribute converts to True. The config is read from the file's containing
                    ' directory and blocks the action only when a config exists and denies it.
                    If CType(Me.DirectorySecurity.Attributes("Secure_Read_Write_Checks"), Boolean) Then
                        Dim folderConfig As FolderConfig
                        folderConfig = New FolderConfig(FileSystem.GetDirectoryName(physicalPath, Me.OperatingSystem))
                        If folderConfig.HasConfig And Not folderConfig.Read Then
                            Return False
                        End If
                    End If
                End If
            End If

            ' Passing useDefault as True lets a file with no matching rule inherit its folder's
            ' permissions.
            Return Me.FileHasPermission(physicalPath, Permission.ReadFile, True)
        End Function

        Public Function CanCreateFile(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanCreateFile(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Linux Then
                If Not Me.CheckLinuxSymLink(physicalPath) Then
                    Return False
                End If
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                If Not Me.CheckWindowsFixSymLinks(physicalPath) Then
                    Return False
                End If
            End If

            If Me.HasDirectorySecurity Then
                If Not Me.DirectorySecurity.Attributes Is Nothing Then
                    If CType(Me.DirectorySecurity.Attributes("Secure_Read_Write_Checks"), Boolean) Then
                        Dim folderConfig As FolderConfig
                        folderConfig = New FolderConfig(FileSystem.GetDirectoryName(physicalPath, Me.OperatingSystem))
                        If folderConfig.HasConfig And Not folderConfig.Write Then
                            Return False
                        End If

                        ' With the secure checks on, a file with this reserved name, compared
                        ' ignoring case, cannot be created in any folder, whatever the rules
                        ' grant.
                        If FileSystem.GetFileName(physicalPath, Me.OperatingSystem).Equals(".solneza_folderconfig", StringComparison.InvariantCultureIgnoreCase) Then Return False
                    End If
                End If
            End If

            Return Me.FileHasPermission(physicalPath, Permission.WriteFile, True)
        End Function

        ''' <summary>
        ''' No explicit symlink check runs here. The ones inside GetFilePermissions, reached through
        ''' FileHasPermission, still apply.
        ''' </summary>
        Public Function CanDeleteFile(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanDeleteFile(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            If Me.HasDirectorySecurity Then
                If Not Me.DirectorySecurity.Attributes Is Nothing Then
                    If CType(Me.DirectorySecurity.Attributes("Secure_Read_Write_Checks"), Boolean) Then
                        Dim folderConfig As FolderConfig
                        folderConfig = New FolderConfig(FileSystem.GetDirectoryName(physicalPath, Me.OperatingSystem))
                        If folderConfig.HasConfig And Not folderConfig.Delete Then
                            Return False
                        End If
                    End If
                End If
            End If

            Return Me.FileHasPermission(physicalPath, Permission.DeleteFile, True)
        End Function

        ''' <summary>
        ''' Both names are checked. A trailing dot on either one retries the pair with the dots
        ''' removed, and both source and destination must pass the symlink and owner checks.
        ''' </summary>
        Public Function CanRenameFile(ByVal physicalPath As String, ByVal physicalDestinationPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters
            physicalDestinationPath = Windows.RemoveSupportForLongPath(physicalDestinationPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Or physicalDestinationPath.Trim.EndsWith(".") Then
                If Not Me.CanRenameFile(physicalPath.Trim.TrimEnd("."c), physicalDestinationPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Linux Then
                If Not Me.CheckLinuxSymLink(physicalPath) Then
                    Return False
                End If
                If Not Me.CheckLinuxSymLink(physicalDestinationPath) Then
                    Return False
                End If
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                If Not Me.CheckWindowsFixSymLinks(physicalPath) Then
                    Return False
                End If
                If Not Me.CheckWindowsFixSymLinks(physicalDestinationPath) Then
                    Return False
                End If
            End If


            Dim sourceDirectory As String
            sourceDirectory = FileSystem.FixAbsoluteFilePath(FileSystem.GetDirectoryName(physicalPath, Me.OperatingSystem), Me.OperatingSystem)
            Dim destinationDirectory As String
            destinationDirectory = FileSystem.FixAbsoluteFilePath(FileSystem.GetDirectoryName(physicalDestinationPath, Me.OperatingSystem), Me.OperatingSystem)

            ' Directories are compared with the configured case rule. On Windows, "C:\Site\a.txt"
            ' to "c:\site\b.txt" is a rename in place, so both names need RenameFile. Moving it to
            ' "C:\Site\Out\b.txt" needs RenameFile on the source and WriteFile on the destination.
            If sourceDirectory.Equals(destinationDirectory, Me._stringComparison) Then
                Return Me.FileHasPermission(physicalPath, Permission.RenameFile, True) And Me.FileHasPermission(physicalDestinationPath, Permission.RenameFile, True)
            Else
                Return Me.FileHasPermission(physicalPath, Permission.RenameFile, True) And Me.FileHasPermission(physicalDestinationPath, Permission.WriteFile, True)
            End If
        End Function

        Public Function CanViewFile(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanViewFile(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            Return Not Me.FileHasPermission(physicalPath, Permission.None, True)
        End Function

        ''' <summary>
        ''' Listing is a folder check on the path itself, resolved by walking up through
        ''' subdirectory rules to the root.
        ''' </summary>
        Public Function CanListDirectory(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanListDirectory(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            Return Me.FolderHasPermission(physicalPath, Permission.ListDirectory)
        End Function

        Public Function CanCreateDirectory(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanCreateDirectory(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If


            ' Creation is judged on the parent folder, because the new folder does not exist yet.
            ' The symlink and owner checks, the folder config and the CreateDirectory flag all use
            ' the containing directory.
            Dim parentPath As String
            parentPath = FileSystem.FixAbsoluteFilePath(FileSystem.GetDirectoryName(physicalPath, Me.OperatingSystem), Me.OperatingSystem)
            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Linux Then
                If Not Me.CheckLinuxSymLink(parentPath) Then
                    Return False
                End If
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                If Not Me.CheckWindowsFixSymLinks(parentPath) Then
                    Return False
                End If
            End If

            If Me.HasDirectorySecurity Then
                If Not Me.DirectorySecurity.Attributes Is Nothing Then
                    If CType(Me.DirectorySecurity.Attributes("Secure_Read_Write_Checks"), Boolean) Then
                        Dim folderConfig As FolderConfig
                        folderConfig = New FolderConfig(parentPath)
                        If folderConfig.HasConfig And Not folderConfig.Write Then
                            Return False
                        End If
                    End If
                End If
            End If

            Return Me.FolderHasPermission(parentPath, Permission.CreateDirectory)
        End Function

        ''' <summary>
        ''' Deletion is judged on the folder itself, including the folder config read for that
        ''' folder.
        ''' </summary>
        Public Function CanDeleteDirectory(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanDeleteDirectory(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            If Me.HasDirectorySecurity Then
                If Not Me.DirectorySecurity.Attributes Is Nothing Then
                    If CType(Me.DirectorySecurity.Attributes("Secure_Read_Write_Checks"), Boolean) Then
                        Dim folderConfig As FolderConfig
                        folderConfig = New FolderConfig(physicalPath)
                        If folderConfig.HasConfig And Not folderConfig.Delete Then
                            Return False
                        End If
                    End If
                End If
            End If

            Return Me.FolderHasPermission(physicalPath, Permission.DeleteDirectory)
        End Function

        Public Function CanRenameDirectory(ByVal physicalPath As String, ByVal physicalDestinationPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters
            physicalDestinationPath = Windows.RemoveSupportForLongPath(physicalDestinationPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Or physicalDestinationPath.Trim.EndsWith(".") Then
                If Not Me.CanRenameDirectory(physicalPath.Trim.TrimEnd("."c), physicalDestinationPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            Dim sourceDirectory As String
            sourceDirectory = FileSystem.FixAbsoluteFilePath(FileSystem.GetDirectoryName(physicalPath, Me.OperatingSystem), Me.OperatingSystem)
            Dim destinationDirectory As String
            destinationDirectory = FileSystem.FixAbsoluteFilePath(FileSystem.GetDirectoryName(physicalDestinationPath, Me.OperatingSystem), Me.OperatingSystem)

            ' Renaming within the same parent needs only RenameDirectory on the source. Moving to
            ' another parent also needs CreateDirectory on the destination's parent, resolved
            ' through its own rule walk.
            If sourceDirectory.Equals(destinationDirectory, Me._stringComparison) Then
                Return Me.FolderHasPermission(physicalPath, Permission.RenameDirectory)
            Else
                Return Me.FolderHasPermission(physicalPath, Permission.RenameDirectory) And Me.FolderHasPermission(destinationDirectory, Permission.CreateDirectory)
            End If
        End Function

        Public Function CanViewDirectory(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If physicalPath.Trim.EndsWith(".") Then
                If Not Me.CanViewDirectory(physicalPath.Trim.TrimEnd("."c)) Then Return False
            End If

            If Me.DisableSecurity Then
                Return True
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Linux Then
                If Not Me.CheckLinuxSymLink(physicalPath) Then
                    Return False
                End If
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                If Not Me.CheckWindowsFixSymLinks(physicalPath) Then
                    Return False
                End If
            End If

            Return Not Me.FolderHasPermission(physicalPath, Permission.None)
        End Function

        ''' <summary>
        ''' Returns True only when every requested flag is present. For example, effective flags
        ''' ListDirectory plus ReadFile satisfy a request for ListDirectory but not a request for
        ''' ListDirectory plus CreateDirectory.
        ''' </summary>
        Public Function FolderHasPermission(ByVal physicalPath As String, ByVal permission As Permission) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Linux Then
                If Not Me.CheckLinuxSymLink(physicalPath) Then
                    Return False
                End If
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                If Not Me.CheckWindowsFixSymLinks(physicalPath) Then
                    Return False
                End If
            End If

            Return (Me.GetPermissions(physicalPath) And permission) = permission
        End Function

        ''' <summary>
        ''' Uses the same all-flags test as FolderHasPermission, but on the file's effective
        ''' permissions. With useDefault False, a file that no file rule matches has no permissions.
        ''' </summary>
        Public Function FileHasPermission(ByVal physicalPath As String, ByVal permission As Permission, ByVal useDefault As Boolean) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath) 'Required for ::ToString when called from CommandParameters
            Return (Me.GetFilePermissions(physicalPath, useDefault) And permission) = permission
        End Function

        ''' <summary>
        ''' Resolves a folder's permissions by walking upward. The security root yields
        ''' DefaultPermissions, a matching subdirectory rule yields its flags, and otherwise the
        ''' parent is tried recursively. With root "C:\site" and no rules, "C:\site\a\b" checks
        ''' itself, then "C:\site\a", then reaches "C:\site" and returns DefaultPermissions.
        ''' </summary>
        Private Function GetPermissions(ByVal physicalPath As String) As Permission
            ' Nothing or an empty path leaves no folder to resolve, so nothing is granted.
            If physicalPath Is Nothing Then
                Return Permission.None
            End If

            If physicalPath.Equals(String.Empty) Then
                Return Permission.None
            End If

            physicalPath = FileSystem.FixAbsoluteFilePath(physicalPath, Me.OperatingSystem)

            If physicalPath.Equals(Me.GetPhysicalPathForSecurity, Me._stringComparison) Then
                Return Me.DefaultPermissions
            Else
                Dim physicalPathCopy As String
                physicalPathCopy = physicalPath
                If physicalPathCopy.EndsWith(Me._dirSeparatorChar) Then
                    physicalPathCopy = physicalPathCopy.Substring(0, physicalPathCopy.Length - 1)

                    ' Fix for trimming this down to '/' leaving a '' below...
                    If physicalPathCopy.EndsWith(Char.MinValue) Then
                        Return Permission.None
                    End If
                End If

                Dim specialPermission As SpecificPermission

                ' Only subdirectory rules are considered. The first rule whose path equals this
                ' folder, or that FileSystem.IsFolderPathMatch accepts, decides. Because the walk
                ' climbs one level per call, a rule for "C:\site\a" also applies to "C:\site\a\b".
                For Each item As Object In Me._specialPermissions
                    specialPermission = CType(item, SpecificPermission)

                    If specialPermission._type = PermissionTypeInternal.SubDirectoryPath Then
                        If specialPermission._physicalPath.Equals(physicalPath, Me._stringComparison) OrElse FileSystem.IsFolderPathMatch(specialPermission._physicalPath, physicalPath, _operatingSystem, _dirSeparatorChar, True) Then 'New Wildcard support due to weird behavior...
                            Return specialPermission._permissions
                        End If
                    End If
                Next

                Dim directory As String

                ' When GetDirectoryName yields no parent, the walk has passed the top of the tree
                ' without reaching the root, so the path gets nothing.
                directory = FileSystem.GetDirectoryName(physicalPath, Me.OperatingSystem)
                If String.IsNullOrEmpty(directory) Then
                    If Environment.OSVersion.Platform = PlatformID.Unix AndAlso physicalPath.StartsWith("/") Then
                        If String.IsNullOrEmpty(Me.DirectorySecurity.RootPhysicalPath) = False Then
                            If Me.DirectorySecurity.RootPhysicalPath = "/" Then
                                'SolneZa Automatically translates "/" to "" when in this situation, so we need to translate back to make this work. 
                                Return Me.DefaultPermissions
                            End If
                        End If
                    End If

                    Return Permission.None
                Else

                    ' Recursion depth equals the number of levels between the path and either the
                    ' root or the top of the tree.
                    directory = FileSystem.FixAbsoluteFilePath(directory, Me.OperatingSystem)
                    Return Me.GetPermissions(directory)
                End If
            End If
        End Function

        ''' <summary>
        ''' Finds a file's permissions in three stages. First come file rules with an optional
        ''' option suffix, then file rules matched by bare name or exact folder, then, if useDefault
        ''' is set, the permissions of the containing folder.
        ''' </summary>
        Private Function GetFilePermissions(ByVal filePhysicalPath As String, ByVal useDefault As Boolean) As Permission
            Dim specialPermission As SpecificPermission
            Dim item As Object

            ' Normalized before the symlink checks and the comparisons so it lines up with the
            ' normalized root and folder paths.
            filePhysicalPath = FileSystem.FixAbsoluteFilePath(filePhysicalPath, Me.OperatingSystem)

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Linux Then
                If Not Me.CheckLinuxSymLink(filePhysicalPath) Then
                    Return Permission.None
                End If
            End If

            If Misc.Server.GetCurrentOperatingSystem = OperatingSystem.Windows Then
                If Not Me.CheckWindowsFixSymLinks(filePhysicalPath) Then
                    Return Permission.None
                End If
            End If


            ' While RestrictServiceExe is on, the service executable inside the directory gets no
            ' permissions, whatever the rules say.
            If Me.RestrictServiceExe AndAlso Not String.IsNullOrEmpty(Me._virtualDirectorySecurity.RelativeExecutable) Then
                If Me.CombineWithPhysicalPath(Me._virtualDirectorySecurity.RelativeExecutable).Equals(filePhysicalPath, Me._stringComparison) Then
                    Return Permission.None
                End If
            End If

            For Each item In Me._specialPermissions
                specialPermission = CType(item, SpecificPermission)

                If specialPermission._type = PermissionTypeInternal.File Then
                    Dim specialPermissionIsWildCard As Boolean
                    specialPermissionIsWildCard = False
                    Dim specialPermissionPath As String
                    specialPermissionPath = specialPermission._physicalPath

                    ' Option syntax: if the stored text contains " --" and its second
                    ' space-separated token starts with "-p", the first token is used as the path.
                    ' The rule then also covers subfolders when that token contains "-recursive"
                    ' in any case. Otherwise the whole text is the path.
                    If specialPermission._physicalPath.IndexOf(" --") <> -1 Then
                        Dim specialPermissionStartSplit() As String
                        specialPermissionStartSplit = specialPermission._physicalPath.Split(" "c)

                        Dim specialPermissionFilters As String
                        specialPermissionFilters = specialPermissionStartSplit(1)
                        If specialPermissionFilters.StartsWith("-p") Then

                            specialPermissionPath = specialPermissionStartSplit(0)

                            specialPermissionIsWildCard = specialPermissionFilters.IndexOf("-recursive", StringComparison.InvariantCultureIgnoreCase) <> -1
                        End If
                    End If

                    Dim permissionFileName As String
                    permissionFileName = FileSystem.GetFilename(specialPermissionPath, Me.OperatingSystem).Trim()
                    Dim permissionDirectory As String
                    permissionDirectory = FileSystem.GetDirectoryName(specialPermissionPath, Me.OperatingSystem).Trim()

                    ' Rules without a directory part, such as "*.bak", are skipped here and
                    ' handled by the second pass.
                    If Not String.IsNullOrEmpty(permissionDirectory) Then
                        Dim fileName As String
                        fileName = FileSystem.GetFilename(filePhysicalPath, Me.OperatingSystem).Trim()
                        Dim directoryName As String
                        directoryName = FileSystem.GetDirectoryName(filePhysicalPath, Me.OperatingSystem).Trim()

                        Dim rStr As String
                        ' Turns the stored file-name glob into an anchored pattern matched
                        ' case-insensitively. '.' is escaped before '*' becomes ".*", so "*.log"
                        ' becomes "^.*\.log$", which matches "App.LOG" but not "app.logx". '?'
                        ' matches a single character.
                        rStr = "^" + permissionFileName.Replace("\", "\\").Replace("^", "\^").Replace("$", "\$").Replace(".", "\.").Replace("*", ".*").Replace("?", ".").Replace("+", "\+").Replace("{", "\{").Replace("[", "\[") + "$"

                        Dim r As New Regex(rStr, RegexOptions.IgnoreCase)
                        ' A rule matches files directly in its folder, or, with the recursive
                        ' option, files in any folder whose path starts with the rule's folder.
                        ' The file name must also fit the glob.
                        If permissionDirectory.Equals(directoryName, Me._stringComparison) OrElse (specialPermissionIsWildCard And directoryName.StartsWith(permissionDirectory, Me._stringComparison)) Then
                            If r.IsMatch(fileName) Then
                                Return specialPermission._permissions
                            End If
                        End If
                    End If
                End If
            Next

            ' Second pass over the same file rules, using the stored text unchanged. A rule that
            ' is only a name applies in every folder, matched exactly or by the glob. A rule with
            ' a folder applies only to files directly in that folder.
            For Each item In Me._specialPermissions
                specialPermission = CType(item, SpecificPermission)
                If specialPermission._type = PermissionTypeInternal.File Then
                    Dim permissionFileName As String = FileSystem.GetFilename(specialPermission._physicalPath, Me.OperatingSystem).Trim()
                    Dim permissionDirectory As String = FileSystem.GetDirectoryName(specialPermission._physicalPath, Me.OperatingSystem).Trim()

                    Dim fileName As String = FileSystem.GetFilename(filePhysicalPath, Me.OperatingSystem).Trim()
                    Dim directoryName As String = FileSystem.GetDirectoryName(filePhysicalPath, Me.OperatingSystem).Trim()

                    Dim rStr As String = "^" + permissionFileName.Replace("\", "\\").Replace("^", "\^").Replace("$", "\$").Replace(".", "\.").Replace("*", ".*").Replace("?", ".").Replace("+", "\+").Replace("{", "\{").Replace("[", "\[") + "$"


                    Dim r As New Regex(rStr, RegexOptions.IgnoreCase)

                    ' This equality holds when GetFilename found no folder part in the stored
                    ' text, which marks a bare-name rule.
                    If permissionFileName.Equals(specialPermission._physicalPath, Me._stringComparison) Then
                        If fileName.Equals(specialPermission._physicalPath, Me._stringComparison) OrElse r.IsMatch(fileName) Then
                            Return specialPermission._permissions
                        End If
                    ElseIf permissionDirectory.Equals(directoryName, Me._stringComparison) Then
                        If r.IsMatch(fileName) Then
                            Return specialPermission._permissions
                        End If
                    End If
                End If
            Next

            ' With useDefault, a file without a rule inherits the permissions of its folder, which
            ' in turn walk up to the root.
            If useDefault Then
                Return Me.GetPermissions(FileSystem.FixAbsoluteFilePath(FileSystem.GetDirectoryName(filePhysicalPath, Me.OperatingSystem), Me.OperatingSystem))
            Else
                Return Permission.None
            End If
        End Function

        ''' <summary>
        ''' An empty relative path yields the root itself; otherwise the path is joined to
        ''' PhysicalPath, not RealPhysicalPath.
        ''' </summary>
        Public Function CombineWithPhysicalPath(ByVal path As String) As String
            If String.IsNullOrEmpty(path) Then Return Me.PhysicalPath
            Return FileSystem.CombinePath(Me.PhysicalPath, path, Me.OperatingSystem)
        End Function

        ''' <summary>
        ''' Prefers RealPhysicalPath from the security record when it is set, the same root
        ''' GetPhysicalPathForSecurity uses.
        ''' </summary>
        Public Function CombineWithRealPhysicalPath(ByVal path As String) As String
            If Not String.IsNullOrEmpty(Me._virtualDirectorySecurity.RealPhysicalPath) Then
                Return FileSystem.CombinePath(Me._virtualDirectorySecurity.RealPhysicalPath, path, Me.OperatingSystem)
            Else
                Return Me.CombineWithPhysicalPath(path)
            End If
        End Function

        ''' <summary>
        ''' Shared across all instances. It stays Nothing until the config file is found and read
        ''' once, then holds a cached Boolean. While the file is absent it stays Nothing, and the
        ''' file's existence is re-tested on every call.
        ''' </summary>
        Private Shared _enableSymLinks As Object = Nothing

        ''' <summary>
        ''' Paths that do not exist skip both owner tests, so files or folders about to be created
        ''' are judged by their rules alone.
        ''' </summary>
        Private Function CheckLinuxSymLink(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath)

            Dim isFile As Boolean = IO.File.Exists(physicalPath)
            Dim isDirectory As Boolean = IO.Directory.Exists(physicalPath)

            If Me.RestrictLinuxExe AndAlso isFile AndAlso Linux.IsExecutable(physicalPath) Then
                Return False
            End If

            Dim enableSymLinks As Boolean = False
            Dim config As XmlField

            If _enableSymLinks Is Nothing AndAlso IO.File.Exists("/usr/sbin/solneza-updaterd") Then
                config = New XmlField
                config.LoadFromFile("/usr/sbin/solneza-updaterd")
                ' EnableSymLinks defaults to False when missing. When True, the owner tests below
                ' are skipped for every directory.
                If CBool(config.GetValue("EnableSymLinks", False)) Then
                    _enableSymLinks = True
                Else
                    _enableSymLinks = False
                End If
            End If

            If Not _enableSymLinks Is Nothing Then
                enableSymLinks = CBool(_enableSymLinks)
            End If

            ' The owner tests need a security record whose DisableSymlinkCheck is False, and
            ' symlinks must not be enabled globally.
            If Me.HasDirectorySecurity AndAlso Me.DirectorySecurity.DisableSymlinkCheck = False AndAlso enableSymLinks = False Then
                If (isFile Or isDirectory) Then
                    Dim symlinkTargetPath As String
                    ' For a link, its owner must match the owner of its target. An empty target
                    ' result skips this test.
                    symlinkTargetPath = Linux.GetSymLinkPath(physicalPath)
                    If Not String.IsNullOrEmpty(symlinkTargetPath) Then
                        If Not Linux.GetOwner(physicalPath) = Linux.GetOwner(symlinkTargetPath) Then
                            Return False
                        End If
                    End If
                End If
                ' Every existing path must also share its owner with the virtual directory's root,
                ' whether or not it is a link.
                If (isFile Or isDirectory) AndAlso Not String.IsNullOrEmpty(Me.PhysicalPath) Then
                    If Not Linux.GetOwner(physicalPath) = Linux.GetOwner(Me.PhysicalPath) Then
                        Return False
                    End If
                End If
            End If

            Return True
        End Function


        ''' <summary>
        ''' Without a security record every path passes. Otherwise links are refused outright while
        ''' the symlink check is enabled, and an owner mismatch is refused only where a link is
        ''' involved.
        ''' </summary>
        Private Function CheckWindowsFixSymLinks(ByVal physicalPath As String) As Boolean
            physicalPath = Windows.RemoveSupportForLongPath(physicalPath)

            If Not Me.HasDirectorySecurity Then Return True

            Dim isFile As Boolean = IO.File.Exists(physicalPath)
            Dim isDirectory As Boolean = IO.Directory.Exists(physicalPath)

            If Not Me.DirectorySecurity.DisableSymlinkCheck Then
                ' The target is looked up only for the warning written below; any link at the path
                ' is refused regardless of where it points.
                If Windows.IsSymlink(physicalPath) Then
                    'Get file target for logging
                    Dim targetFolder As String
                    If isFile Then
                        targetFolder = Helper.WindowsSymlinks.GetFileTarget(physicalPath)
                    ElseIf isDirectory Then
                        targetFolder = Helper.WindowsSymlinks.GetDirectoryTarget(physicalPath)
                    Else
                        targetFolder = "ERROR" 'Should not get here
                    End If
                    LogManager.Write(String.Format("Symlink specified at path:  {0} with target: {1}. Symlinks are not allowed", physicalPath, targetFolder), Interfaces.Logging.LogType.Warning)
                    Return False
                End If
            End If

            'Security Owner Check
            Try
                If Not Me.DirectorySecurity.DisableOwnerCheck AndAlso (isFile Or isDirectory) Then
                    If Not String.IsNullOrEmpty(Me.PhysicalPath) Then
                        Dim virtdir_user As String
                        Dim user As String
                        'Trim Domain name off if necessary
                        virtdir_user = Windows.GetOwner(Me.PhysicalPath).ToString
                        user = Windows.GetOwner(physicalPath).ToString

                        If virtdir_user.IndexOf("\") <> -1 Then
                            virtdir_user = virtdir_user.Split("\"c)(1)
                        End If

                        If user.IndexOf("\") <> -1 Then
                            user = user.Split("\"c)(1)
                        End If

                        ' A differing owner alone is accepted. The path is refused only if it is
                        ' itself a link, as judged with the second argument False, or if any
                        ' ancestor folder up to the drive root is one.
                        If Not (user = virtdir_user) Then
                            If Not Windows.IsSymlink(physicalPath, False) Then
                                Dim parentFolder As System.IO.DirectoryInfo = Nothing
                                If isFile Then
                                    Dim file As New System.IO.FileInfo(physicalPath)
                                    parentFolder = file.Directory
                                ElseIf isDirectory Then
                                    Dim folder As New System.IO.DirectoryInfo(physicalPath)
                                    parentFolder = folder.Parent
                                End If
                                Dim has_symlink_parents As Boolean = False

                                Do While parentFolder IsNot Nothing
                                    If Windows.IsSymlink(parentFolder.FullName, False) Then
                                        has_symlink_parents = True
                                    End If
                                    parentFolder = parentFolder.Parent
                                Loop

                                If Not has_symlink_parents Then Return True
                            End If
                            ' Reached when the owners differ and a link was found at the path or
                            ' among its parents.
                            LogManager.Write(String.Format("File or Folder at path:  {0} has Owner: {1}. File or Folder owner must match Virtual Directory owner: {2}", physicalPath, user, virtdir_user), Interfaces.Logging.LogType.Warning)
                            Return False
                        End If
                    End If
                End If
            Catch
                'Capture Errors and continue in case Owner check is unsupported on this system. 
            End Try


            ' Also reached when the owner check is disabled, the path does not exist, PhysicalPath
            ' is empty, or the owners match.
            Return True
        End Function

    End Class

End Namespace
