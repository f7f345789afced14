Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles

''' <summary>
''' The final target of a path after all links are followed: GetFinalPathNameByHandle on
''' Windows, realpath(3) elsewhere. A path without links gives itself back (full form).
''' </summary>
Public NotInheritable Class WindowsSymlinks

    Private Const FILE_SHARE_ALL As Integer = 7
    Private Const OPEN_EXISTING As Integer = 3
    Private Const FILE_FLAG_BACKUP_SEMANTICS As Integer = &H2000000

    Private Sub New()
    End Sub

    <DllImport("kernel32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function CreateFile(fileName As String, access As Integer, share As Integer, security As IntPtr, creation As Integer, flags As Integer, template As IntPtr) As SafeFileHandle
    End Function

    <DllImport("kernel32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function GetFinalPathNameByHandle(handle As SafeFileHandle, buffer As StringBuilder, bufferLength As Integer, flags As Integer) As Integer
    End Function

    <DllImport("libc", EntryPoint:="realpath", SetLastError:=True)>
    Private Shared Function RealPath(path As String, resolved As IntPtr) As IntPtr
    End Function

    <DllImport("libc", EntryPoint:="free")>
    Private Shared Sub Free(pointer As IntPtr)
    End Sub

    Public Shared Function GetFileTarget(path As String) As String
        Return GetTarget(path)
    End Function

    Public Shared Function GetDirectoryTarget(path As String) As String
        Return GetTarget(path)
    End Function

    Private Shared Function GetTarget(path As String) As String
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            Dim resolved As IntPtr = RealPath(path, IntPtr.Zero)
            If resolved = IntPtr.Zero Then Throw New IOException(String.Format("Cannot resolve the path {0} (error {1}).", path, Marshal.GetLastWin32Error()))
            Try
                Return Marshal.PtrToStringAnsi(resolved)
            Finally
                Free(resolved)
            End Try
        End If

        Using handle As SafeFileHandle = CreateFile(path, 0, FILE_SHARE_ALL, IntPtr.Zero, OPEN_EXISTING, FILE_FLAG_BACKUP_SEMANTICS, IntPtr.Zero)
            If handle.IsInvalid Then Throw New Win32Exception(Marshal.GetLastWin32Error())
            Dim buffer As New StringBuilder(1024)
            Dim length As Integer = GetFinalPathNameByHandle(handle, buffer, buffer.Capacity, 0)
            If length > buffer.Capacity Then
                buffer = New StringBuilder(length)
                length = GetFinalPathNameByHandle(handle, buffer, buffer.Capacity, 0)
            End If
            If length = 0 Then Throw New Win32Exception(Marshal.GetLastWin32Error())

            Dim target As String = buffer.ToString()
            If target.StartsWith("\\?\UNC\") Then Return "\\" & target.Substring(8)
            If target.StartsWith("\\?\") Then Return target.Substring(4)
            Return target
        End Using
    End Function

End Class
