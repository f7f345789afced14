Imports System.Diagnostics
Imports System.Globalization
Imports System.Management

Namespace Quotas

    ''' <summary>A user's disk quota: whether one is set and how many kilobytes are left.</summary>
    Public Structure QuotaInfo
        Public HasQuota As Boolean
        Public AvailableKB As Long
    End Structure

    ''' <summary>Linux disk quotas, read with the quota tool (quota-tools).</summary>
    Public NotInheritable Class LinuxCuota

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The user's quota on the file system mounted at <paramref name="mountPoint"/>, from
        ''' "quota -w -p -v -u user" (1 KB blocks). The soft limit counts, else the hard limit. No
        ''' quota tool, no limit or an unknown user gives HasQuota False.
        ''' </summary>
        Public Shared Function getQuota(mountPoint As String, user As String) As QuotaInfo
            If String.IsNullOrEmpty(user) OrElse String.IsNullOrEmpty(mountPoint) Then Return New QuotaInfo()
            Try
                Dim startInfo As New ProcessStartInfo("quota", String.Format("-w -p -v -u ""{0}""", user)) With {
                    .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True}
                Using quotaProcess As Process = Process.Start(startInfo)
                    Dim output As String = quotaProcess.StandardOutput.ReadToEnd()
                    quotaProcess.WaitForExit(10000)
                    Return ParseQuotaOutput(output, mountPoint, ReadMounts())
                End Using
            Catch ex As ComponentModel.Win32Exception
                ' The quota tool is not installed: no quota is known.
                Return New QuotaInfo()
            End Try
        End Function

        ''' <summary>
        ''' Reads the line of "quota -w -p -v" output whose file system is the mount point or the
        ''' device mounted there (found in the /proc/mounts text).
        ''' </summary>
        Friend Shared Function ParseQuotaOutput(output As String, mountPoint As String, mounts As String) As QuotaInfo
            Dim fileSystems As New List(Of String) From {mountPoint.TrimEnd("/"c)}
            For Each line As String In mounts.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Dim fields As String() = line.Split(" "c)
                If fields.Length >= 2 AndAlso UnescapeMountPath(fields(1)).TrimEnd("/"c) = mountPoint.TrimEnd("/"c) Then fileSystems.Add(fields(0))
            Next

            Dim result As New QuotaInfo()
            For Each line As String In If(output, String.Empty).Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Dim fields As String() = line.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Dim used, soft, hard As Long
                If fields.Length >= 4 AndAlso fileSystems.Contains(fields(0).TrimEnd("/"c)) AndAlso
                   Long.TryParse(fields(1).TrimEnd("*"c), NumberStyles.Integer, CultureInfo.InvariantCulture, used) AndAlso
                   Long.TryParse(fields(2), NumberStyles.Integer, CultureInfo.InvariantCulture, soft) AndAlso
                   Long.TryParse(fields(3), NumberStyles.Integer, CultureInfo.InvariantCulture, hard) Then
                    Dim limit As Long = If(soft > 0, soft, hard)
                    result.HasQuota = limit > 0
                    If result.HasQuota Then result.AvailableKB = limit - used
                    Return result
                End If
            Next
            Return result
        End Function

        ''' <summary>The mount point of the file system that holds the path (longest match in /proc/mounts).</summary>
        Public Shared Function getMountPoint(path As String) As String
            Return GetMountPoint(path, ReadMounts())
        End Function

        Friend Shared Function GetMountPoint(path As String, mounts As String) As String
            Dim fullPath As String = IO.Path.GetFullPath(path).TrimEnd("/"c) & "/"
            Dim best As String = "/"

            For Each line As String In mounts.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                Dim fields As String() = line.Split(" "c)
                If fields.Length < 2 Then Continue For
                Dim target As String = UnescapeMountPath(fields(1))
                Dim prefix As String = target.TrimEnd("/"c) & "/"
                If fullPath.StartsWith(prefix, StringComparison.Ordinal) AndAlso target.Length > best.Length Then best = target
            Next
            Return best
        End Function

        Private Shared Function ReadMounts() As String
            Return If(File.Exists("/proc/mounts"), File.ReadAllText("/proc/mounts"), String.Empty)
        End Function

        ''' <summary>/proc/mounts writes spaces, tabs and backslashes in paths as octal escapes.</summary>
        Private Shared Function UnescapeMountPath(path As String) As String
            Return path.Replace("\040", " ").Replace("\011", ControlChars.Tab).Replace("\134", "\")
        End Function

    End Class

    ''' <summary>Windows (NTFS) disk quotas through WMI Win32_DiskQuota.</summary>
    Public NotInheritable Class WindowsQuota

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The quota of DOMAIN\user on the volume that holds the path. Elsewhere than on Windows,
        ''' or without a quota entry, HasQuota is False.
        ''' </summary>
        Public Shared Function getQuota(path As String, domain As String, user As String) As QuotaInfo
            Dim result As New QuotaInfo()
            If Environment.OSVersion.Platform <> PlatformID.Win32NT OrElse String.IsNullOrEmpty(path) Then Return result

            Dim drive As String = IO.Path.GetPathRoot(IO.Path.GetFullPath(path)).TrimEnd("\"c).ToUpperInvariant()
            Using searcher As New ManagementObjectSearcher("SELECT * FROM Win32_DiskQuota")
                For Each quota As ManagementObject In searcher.Get()
                    Dim volume As String = CStr(quota("QuotaVolume"))
                    Dim account As String = CStr(quota("User"))
                    If volume Is Nothing OrElse account Is Nothing Then Continue For
                    If volume.IndexOf(String.Format("DeviceID=""{0}""", drive), StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
                    If account.IndexOf(String.Format("Domain=""{0}""", domain), StringComparison.OrdinalIgnoreCase) < 0 OrElse
                       account.IndexOf(String.Format("Name=""{0}""", user), StringComparison.OrdinalIgnoreCase) < 0 Then Continue For

                    Dim limit As ULong = CULng(quota("Limit"))
                    If limit = ULong.MaxValue Then Return result
                    result.HasQuota = True
                    result.AvailableKB = CLng((CDec(limit) - CDec(CULng(quota("DiskSpaceUsed")))) / 1024D)
                    Return result
                Next
            End Using
            Return result
        End Function

    End Class

End Namespace
