Imports System.Runtime.InteropServices

''' <summary>Processor groups (Windows kernel32). Elsewhere there are no groups and the calls do nothing.</summary>
Public NotInheritable Class LogicalProcessorInformation

    <StructLayout(LayoutKind.Sequential)>
    Public Structure _GROUP_AFFINITY
        Public Mask As UIntPtr
        Public Group As UShort
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=3)>
        Public Reserved As UShort()
    End Structure

    Private Sub New()
    End Sub

    <DllImport("kernel32.dll", EntryPoint:="GetCurrentThread")>
    Private Shared Function NativeGetCurrentThread() As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="SetThreadGroupAffinity", SetLastError:=True)>
    Private Shared Function NativeSetThreadGroupAffinity(hThread As IntPtr, ByRef groupAffinity As _GROUP_AFFINITY, ByRef previousGroupAffinity As _GROUP_AFFINITY) As Boolean
    End Function

    ''' <summary>The pseudo handle of the calling thread (IntPtr.Zero off Windows).</summary>
    Public Shared Function GetCurrentThread() As IntPtr
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return IntPtr.Zero
        Return NativeGetCurrentThread()
    End Function

    ''' <summary>Moves the thread to a processor group; False off Windows or when Windows refuses.</summary>
    Public Shared Function SetThreadGroupAffinity(hThread As IntPtr, ByRef groupAffinity As _GROUP_AFFINITY, ByRef previousGroupAffinity As _GROUP_AFFINITY) As Boolean
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return False
        Return NativeSetThreadGroupAffinity(hThread, groupAffinity, previousGroupAffinity)
    End Function

End Class
