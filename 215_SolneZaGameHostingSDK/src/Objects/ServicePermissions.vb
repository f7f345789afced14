Namespace Objects

    ''' <summary>
    ''' Permissions of game hosting services: numbered permissions of the category
    ''' Service.ServicePermissionCategory ("game") and the key of the per-service control
    ''' permission. The numbers are those the user commands check directly.
    ''' </summary>
    Public NotInheritable Class ServicePermissions

        Public NotInheritable Class CategoryPermissions
            ''' <summary>Resellers get the reseller files folder of their package's services.</summary>
            Public Const Action_Reseller_Files As Integer = 3
            Public Const Control_Game As Integer = 5
            Public Const Control_Voice As Integer = 6
            ''' <summary>Game folders of the datacenter show in the virtual file system.</summary>
            Public Const Show_In_VFS As Integer = 28
            ''' <summary>Key of the service permission that allows controlling the service.</summary>
            Public Const Action_Control As String = "subadmin"
        End Class

    End Class

End Namespace
