Imports System.Runtime.InteropServices

''' <summary>Starts a process as another Windows account (CreateProcessWithLogonW).</summary>
Public NotInheritable Class ImpersonationCreateProcess

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)>
    Private Structure STARTUPINFO
        Public cb As Integer
        Public lpReserved As String
        Public lpDesktop As String
        Public lpTitle As String
        Public dwX, dwY, dwXSize, dwYSize, dwXCountChars, dwYCountChars, dwFillAttribute, dwFlags As Integer
        Public wShowWindow, cbReserved2 As Short
        Public lpReserved2, hStdInput, hStdOutput, hStdError As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Private Structure PROCESS_INFORMATION
        Public hProcess, hThread As IntPtr
        Public dwProcessId, dwThreadId As Integer
    End Structure

    Private Const LOGON_WITH_PROFILE As Integer = 1
    Private Const CREATE_NO_WINDOW As Integer = &H8000000

    Private Sub New()
    End Sub

    <DllImport("advapi32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function CreateProcessWithLogonW(user As String, domain As String, password As String, logonFlags As Integer, applicationName As String, commandLine As String, creationFlags As Integer, environment As IntPtr, currentDirectory As String, ByRef startupInfo As STARTUPINFO, ByRef processInformation As PROCESS_INFORMATION) As Boolean
    End Function

    <DllImport("kernel32.dll")>
    Private Shared Function CloseHandle(handle As IntPtr) As Boolean
    End Function

    ''' <summary>Runs the command line as DOMAIN\user; the new process id, or -1 when it could not be started (always off Windows).</summary>
    Public Shared Function LaunchCommand(commandLine As String, domain As String, user As String, password As String) As Integer
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return -1

        Dim startupInfo As New STARTUPINFO()
        startupInfo.cb = Marshal.SizeOf(startupInfo)
        Dim processInformation As New PROCESS_INFORMATION()
        If Not CreateProcessWithLogonW(user, domain, password, LOGON_WITH_PROFILE, Nothing, commandLine, CREATE_NO_WINDOW, IntPtr.Zero, Directory.GetCurrentDirectory(), startupInfo, processInformation) Then
            Return -1
        End If
        CloseHandle(processInformation.hThread)
        CloseHandle(processInformation.hProcess)
        Return processInformation.dwProcessId
    End Function

End Class
