Imports System.Runtime.InteropServices
Imports System.Security.Principal

''' <summary>Grants account rights through the Windows LSA policy (advapi32).</summary>
Public NotInheritable Class LsaUtility

    <StructLayout(LayoutKind.Sequential)>
    Private Structure LSA_UNICODE_STRING
        Public Length As UShort
        Public MaximumLength As UShort
        Public Buffer As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Private Structure LSA_OBJECT_ATTRIBUTES
        Public Length As Integer
        Public RootDirectory As IntPtr
        Public ObjectName As IntPtr
        Public Attributes As Integer
        Public SecurityDescriptor As IntPtr
        Public SecurityQualityOfService As IntPtr
    End Structure

    Private Const POLICY_ALL_ACCESS As Integer = &HF0FFF
    Private Const ERROR_NOT_SUPPORTED As Long = 50

    Private Sub New()
    End Sub

    <DllImport("advapi32.dll")>
    Private Shared Function LsaOpenPolicy(systemName As IntPtr, ByRef attributes As LSA_OBJECT_ATTRIBUTES, access As Integer, ByRef policy As IntPtr) As UInteger
    End Function

    <DllImport("advapi32.dll")>
    Private Shared Function LsaAddAccountRights(policy As IntPtr, sid As Byte(), rights As LSA_UNICODE_STRING(), count As Integer) As UInteger
    End Function

    <DllImport("advapi32.dll")>
    Private Shared Function LsaClose(policy As IntPtr) As UInteger
    End Function

    <DllImport("advapi32.dll")>
    Private Shared Function LsaNtStatusToWinError(status As UInteger) As Integer
    End Function

    ''' <summary>Grants the right (e.g. "SeServiceLogonRight") to the account; 0 on success, else a Windows error code (50 off Windows).</summary>
    Public Shared Function SetRight(accountName As String, rightName As String) As Long
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return ERROR_NOT_SUPPORTED

        Dim sid As SecurityIdentifier = CType(New NTAccount(accountName).Translate(GetType(SecurityIdentifier)), SecurityIdentifier)
        Dim sidBytes(sid.BinaryLength - 1) As Byte
        sid.GetBinaryForm(sidBytes, 0)

        Dim attributes As New LSA_OBJECT_ATTRIBUTES()
        Dim policy As IntPtr = IntPtr.Zero
        Dim status As UInteger = LsaOpenPolicy(IntPtr.Zero, attributes, POLICY_ALL_ACCESS, policy)
        If status <> 0 Then Return LsaNtStatusToWinError(status)

        Dim right As New LSA_UNICODE_STRING With {
            .Buffer = Marshal.StringToHGlobalUni(rightName),
            .Length = CUShort(rightName.Length * 2),
            .MaximumLength = CUShort((rightName.Length + 1) * 2)}
        Try
            status = LsaAddAccountRights(policy, sidBytes, New LSA_UNICODE_STRING() {right}, 1)
            Return LsaNtStatusToWinError(status)
        Finally
            Marshal.FreeHGlobal(right.Buffer)
            LsaClose(policy)
        End Try
    End Function

End Class

''' <summary>Turns the process token's SeRestorePrivilege on and off (Windows); elsewhere nothing to do.</summary>
Public NotInheritable Class LsaUtility2

    <StructLayout(LayoutKind.Sequential, Pack:=4)>
    Private Structure TOKEN_PRIVILEGES
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure

    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Private Const TOKEN_QUERY As Integer = &H8
    Private Const SE_PRIVILEGE_ENABLED As Integer = 2

    Private Sub New()
    End Sub

    <DllImport("advapi32.dll", SetLastError:=True)>
    Private Shared Function OpenProcessToken(process As IntPtr, access As Integer, ByRef token As IntPtr) As Boolean
    End Function

    <DllImport("advapi32.dll", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function LookupPrivilegeValue(systemName As String, name As String, ByRef luid As Long) As Boolean
    End Function

    <DllImport("advapi32.dll", SetLastError:=True)>
    Private Shared Function AdjustTokenPrivileges(token As IntPtr, disableAll As Boolean, ByRef newState As TOKEN_PRIVILEGES, length As Integer, previous As IntPtr, returnLength As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll")>
    Private Shared Function CloseHandle(handle As IntPtr) As Boolean
    End Function

    Public Shared Sub GiveRestorePrivilege()
        SetPrivilege("SeRestorePrivilege", True)
    End Sub

    Public Shared Sub RemoveRestorePrivilege()
        SetPrivilege("SeRestorePrivilege", False)
    End Sub

    Private Shared Sub SetPrivilege(privilege As String, enable As Boolean)
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return

        Dim token As IntPtr = IntPtr.Zero
        If Not OpenProcessToken(Diagnostics.Process.GetCurrentProcess().Handle, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, token) Then
            Throw New ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
        End If
        Try
            Dim state As New TOKEN_PRIVILEGES With {.PrivilegeCount = 1, .Attributes = If(enable, SE_PRIVILEGE_ENABLED, 0)}
            If Not LookupPrivilegeValue(Nothing, privilege, state.Luid) OrElse
               Not AdjustTokenPrivileges(token, False, state, 0, IntPtr.Zero, IntPtr.Zero) Then
                Throw New ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
            End If
        Finally
            CloseHandle(token)
        End Try
    End Sub

End Class
