' Decides whether a user satisfies a support-module permission by testing custom flag bits in a
' PermissionInfo against account and configuration state. The method first picks the account to
' judge from the standard flags: the selected user, the given user's owner, or the given user. It
' then applies the SupportEnabled, CanCreateTickets and SubUserCanViewTickets checks in that
' order, and the first failing check ends with False. ObjectBase.GlobalSkipSecurityCheck is forced
' to True during the checks and restored in a Finally block. GetFlagsType names
' SupportPermissionFlags as the type whose values these checks read.
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Security
Imports SolneZa.Support.SDK.Objects

Namespace Security
''' <summary>
''' This class allows a module to enforce Account Security Permissions
''' </summary>
Public Class SupportSecurity
    Implements IModuleSecurity
    
    ''' <summary>
    ''' The Key to check to see if a subuser can view tickets
    ''' </summary>
    Public Const SubUserViewTicketsKey As String = "SubUser.ViewSupportTickets"

    ''' <summary>
    ''' The key to check if a subuser can create tickets
    ''' </summary>
    Public Const SubUserCreateTicketsKey As String = "SubUser.CreateUpdateSupportTickets"

    ''' <summary>
    ''' This function tells the security manager what object contains the module's permissions
    ''' </summary>
    Public Function GetFlagsType() As Type Implements IModuleSecurity.GetFlagsType
        Return GetType(SupportPermissionFlags)
    End Function

    ''' <summary>
    ''' Returns True when none of the three custom flags it tests is set, or when every flagged
    ''' check passes.
    ''' </summary>
    Public Function UserHasRequiredPermission(ByVal user As User, ByVal requiredPermission As PermissionInfo) As Boolean Implements IModuleSecurity.UserHasRequiredPermission
        Dim returnValue As Boolean = True

        Const supportModuleKey As String = "support"

        ' The previous value is saved so that nested or outer callers get their own setting back,
        ' whatever path leaves the Try.
        Dim previousSecurityValue As Boolean = ObjectBase.GlobalSkipSecurityCheck
        ObjectBase.GlobalSkipSecurityCheck = True

        Try


            Dim currentUser As User = User.GetSelectedUser()
            Dim containingUser As User = Nothing

            ' With SelectedUser set, the user argument is ignored and the globally selected user
            ' is judged instead.
            If Flags.ContainsFlag(CInt(requiredPermission.Flags), PermissionFlags.SelectedUser) Then
                containingUser = currentUser
            ElseIf Flags.ContainsFlag(CInt(requiredPermission.Flags), PermissionFlags.ParentUser) Then
                ' An owner that is the system admin or system user leaves no containing user,
                ' which fails any later check that needs one.
                If user.OwnerId = SecurityManager.SystemAdminUserId Or user.OwnerId = SecurityManager.SystemUserId Then
                    containingUser = Nothing
                Else
                    containingUser = New User(user.OwnerId)
                End If
            Else
                containingUser = user
            End If

            If Flags.ContainsFlag(CInt(requiredPermission.CustomFlags), SupportPermissionFlags.SupportEnabled) Then
                If Not (New SupportConfig).Enabled Then
                    returnValue = False
                    ' Exit Function leaves with the default False result, and the Finally block
                    ' still restores the security flag.
                    Exit Function
                End If
            End If

            If Flags.ContainsFlag(CInt(requiredPermission.CustomFlags), SupportPermissionFlags.CanCreateTickets) Then

                If containingUser Is Nothing Then
                    returnValue = False
                    Exit Function
                End If

                Dim config As SupportConfig = Nothing
                
                ' A UserType not named in these cases leaves config as Nothing, which fails the
                ' check after the Select.
                Select Case containingUser.UserType


                    Case UserType.Admin

                        returnValue = False
                        Exit Function

                    Case UserType.SubAdmin


                        If containingUser.OwnerId = SecurityManager.SystemAdminUserId Then

                            returnValue = False
                            Exit Function

                        Else

                            Dim ticketOwner As New User(containingUser.OwnerId)

                            ' The config is read for the owner's own owner, one level above
                            ' ticketOwner, while the permission test below is on ticketOwner
                            ' itself.
                            config = New SupportConfig(ticketOwner.OwnerId)

                            ' The support module permission passed as 8 must be held by the
                            ' sub-admin's owning account.
                            If SecurityManager.UserHasPermission(ticketOwner.UserId, supportModuleKey, 8) = False Then

                                returnValue = False
                                Exit Function

                            End If

                        End If

                    Case UserType.User

                        If containingUser.IsSubUser Then

                            Dim mainAccount As New User(containingUser.SubUserOwnerId)


                            ' The config is taken from the main account's owner, and the
                            ' permission test is made on the main account.
                            config = New SupportConfig(mainAccount.OwnerId)

                            If SecurityManager.UserHasPermission(mainAccount.UserId, supportModuleKey, 8) = False Then

                                returnValue = False
                                Exit Function

                            End If

                            Dim moduleSettings = containingUser.GetModuleSettings(supportModuleKey)

                            ' A missing setting reads as False, so a sub-user can create tickets
                            ' only after this setting is explicitly turned on.
                            If CBool(moduleSettings.GetValue(SubUserCreateTicketsKey, False)) = False Then
                                returnValue = False
                                Exit Function

                            End If


                        Else

                            ' A regular account uses the config of its own owner and needs no
                            ' extra permission test.
                            config = New SupportConfig(containingUser.OwnerId)

                        End If

                End Select

                If config Is Nothing Then
                    returnValue = False
                    Exit Function
                End If

                If config.Enabled = False Then
                    returnValue = False
                    Exit Function
                End If

            End If

            If Flags.ContainsFlag(CInt(requiredPermission.CustomFlags), SupportPermissionFlags.SubUserCanViewTickets) Then
                If containingUser Is Nothing Then
                    returnValue = False
                    Exit Function
                End If

                ' Viewing is tested only for sub-users, so any other account fails whenever this
                ' flag is required.
                If Not containingUser.IsSubUser Then
                    returnValue = False
                    Exit Function
                End If

                Dim moduleSettings = containingUser.GetModuleSettings(supportModuleKey)


                If CBool(moduleSettings.GetValue(SubUserViewTicketsKey, False)) = False Then
                    returnValue = False
                End If

            End If


        Finally
            ' Runs on every exit path, including the early Exit Function branches and exceptions
            ' from loading users or configs.
            ObjectBase.GlobalSkipSecurityCheck = previousSecurityValue
        End Try


        ' Example: if CustomFlags has only SupportEnabled and the default SupportConfig is
        ' enabled, the method returns True without examining containingUser.
        Return returnValue
    End Function
End Class
End Namespace
