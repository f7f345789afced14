Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.Interfaces.Database

Namespace Objects.Extensions
    Public Module UserPackage

        <System.Runtime.CompilerServices.Extension>
        Public Function GetAvailableSharedSlots(userPackage As SolneZa.SDK.Objects.UserPackage) As Integer

            Dim pkg As New GamePackage()

            ' Each call opens its own connection, and the Finally closes it even on the early
            ' returns.
            Dim dbManager As IDatabaseProvider = DatabaseManager.CreateDatabaseManager(False)

            Try
                pkg.SetDatabaseManager(dbManager)
                pkg.PackageId = userPackage.PackageId
                If Not pkg.Find() Then
                    Return 0
                End If

                ' A SlotsType outside these three cases falls out of the Select, and the function
                ' returns 0, the Integer default.
                Select Case pkg.SlotsType
                    Case PackageSlotsType.Shared
                        ' The shared pool counts game slots, voice MaxClients and TeamSpeak
                        ' MaxClients together. For example, 100 shared minus 40 game, 20 voice and
                        ' 10 TeamSpeak gives 30. The result is not clamped, so it can be negative.
                        Return pkg.SharedSlots - GetTotalGameSlots(dbManager, userPackage.UserPackageId) - GetTotalVoiceSlots(dbManager, userPackage.UserPackageId) - GetTotalTeamspeakSlots(dbManager, userPackage.UserPackageId)
                    Case PackageSlotsType.SeparateGameVoice
                        Return 0
                    Case PackageSlotsType.AllSeparate
                        Return 0
                End Select

            Finally
                pkg.DestroyDbReference()
                dbManager.Disconnect()
            End Try
        End Function

        ''' <summary>
        ''' Gets the number of remaining game server slots available in the package associated with this user package.
        ''' </summary>
        ''' <param name="userPackage">The user package instance.</param>
        ''' <returns>The number of remaining game server slots available in the package associated with this user package.</returns>
        <System.Runtime.CompilerServices.Extension>
        Public Function GetAvailableGameSlots(userPackage As SolneZa.SDK.Objects.UserPackage) As Integer

            Dim pkg As New GamePackage()

            Dim dbManager As IDatabaseProvider = DatabaseManager.CreateDatabaseManager(False)

            Try
                pkg.SetDatabaseManager(dbManager)
                pkg.PackageId = userPackage.PackageId

                If Not pkg.Find() Then
                    Return 0
                End If

                ' A package with no games offers no game slots, whatever its slot counts.
                If pkg.GameIds.Length = 0 Then
                    Return 0
                End If

                Select Case pkg.SlotsType
                    Case PackageSlotsType.Shared
                        Return pkg.SharedSlots - GetTotalGameSlots(dbManager, userPackage.UserPackageId) - GetTotalVoiceSlots(dbManager, userPackage.UserPackageId) - GetTotalTeamspeakSlots(dbManager, userPackage.UserPackageId)
                    Case PackageSlotsType.SeparateGameVoice
                        ' In both separate modes, game slots have a pool of their own.
                        Return pkg.GameSlots - GetTotalGameSlots(dbManager, userPackage.UserPackageId)
                    Case PackageSlotsType.AllSeparate
                        Return pkg.GameSlots - GetTotalGameSlots(dbManager, userPackage.UserPackageId)
                End Select

            Finally
                pkg.DestroyDbReference()
                dbManager.Disconnect()
            End Try
        End Function

        ''' <summary>
        ''' Gets the number of remaining voice server slots available in the package associated with this user package.
        ''' </summary>
        ''' <param name="userPackage">The user package instance.</param>
        ''' <returns>The number of remaining voice server slots available in the package associated with this user package.</returns>
        <System.Runtime.CompilerServices.Extension>
        Public Function GetAvailableVoiceSlots(userPackage As SolneZa.SDK.Objects.UserPackage) As Integer

            Dim pkg As New GamePackage()

            Dim dbManager As IDatabaseProvider = DatabaseManager.CreateDatabaseManager(False)

            Try
                pkg.SetDatabaseManager(dbManager)
                pkg.PackageId = userPackage.PackageId

                If Not pkg.Find() Then
                    Return 0
                End If

                ' A package with no voice ids offers no voice slots.
                If pkg.VoiceIds.Length = 0 Then
                    Return 0
                End If

                Select Case pkg.SlotsType
                    Case PackageSlotsType.Shared
                        Return pkg.SharedSlots - GetTotalGameSlots(dbManager, userPackage.UserPackageId) - GetTotalVoiceSlots(dbManager, userPackage.UserPackageId) - GetTotalTeamspeakSlots(dbManager, userPackage.UserPackageId)
                    Case PackageSlotsType.SeparateGameVoice
                        ' Here voice and TeamSpeak share VoiceSlots. For example, 50 minus 20
                        ' voice and 10 TeamSpeak gives 20.
                        Return pkg.VoiceSlots - GetTotalVoiceSlots(dbManager, userPackage.UserPackageId) - GetTotalTeamspeakSlots(dbManager, userPackage.UserPackageId)
                    Case PackageSlotsType.AllSeparate
                        ' In AllSeparate, TeamSpeak has its own pool, so only voice clients count
                        ' against VoiceSlots.
                        Return pkg.VoiceSlots - GetTotalVoiceSlots(dbManager, userPackage.UserPackageId)
                End Select

            Finally
                pkg.DestroyDbReference()
                dbManager.Disconnect()
            End Try
        End Function

        ''' <summary>
        ''' Gets the number of remaining Teamspeak slots available in the package associated with this user package.
        ''' </summary>
        ''' <param name="userPackage">The user package instance.</param>
        ''' <returns>The number of remaining Teamspeak slots available in the package associated with this user package.</returns>
        <System.Runtime.CompilerServices.Extension>
        Public Function GetAvailableTeamspeakSlots(userPackage As SolneZa.SDK.Objects.UserPackage) As Integer

            Dim pkg As New GamePackage()

            Dim dbManager As IDatabaseProvider = DatabaseManager.CreateDatabaseManager(False)

            Try
                pkg.SetDatabaseManager(dbManager)
                pkg.PackageId = userPackage.PackageId

                If Not pkg.Find() Then
                    Return 0
                End If

                ' With TeamSpeak disabled or no TeamSpeak ids, the result is 0.
                If pkg.EnableTeamspeak Then
                    If pkg.TeamSpeakIds.Length = 0 Then
                        Return 0
                    End If

                    Select Case pkg.SlotsType
                        Case PackageSlotsType.Shared
                            Return pkg.SharedSlots - GetTotalGameSlots(dbManager, userPackage.UserPackageId) - GetTotalVoiceSlots(dbManager, userPackage.UserPackageId) - GetTotalTeamspeakSlots(dbManager, userPackage.UserPackageId)
                        Case PackageSlotsType.SeparateGameVoice
                            Return pkg.VoiceSlots - GetTotalVoiceSlots(dbManager, userPackage.UserPackageId) - GetTotalTeamspeakSlots(dbManager, userPackage.UserPackageId)
                        Case PackageSlotsType.AllSeparate
                            ' TeamSpeakSlots is used only in AllSeparate; in the other modes
                            ' TeamSpeak draws on the shared or voice pool.
                            Return pkg.TeamSpeakSlots - GetTotalTeamspeakSlots(dbManager, userPackage.UserPackageId)
                    End Select
                End If

                Return 0

            Finally
                pkg.DestroyDbReference()
                dbManager.Disconnect()
            End Try
        End Function

        ''' <summary>
        ''' Gets the number of remaining services available in the user package.
        ''' </summary>
        ''' <param name="userPackage">The user package instance.</param>
        ''' <returns>The number of remaining services available in the user package.</returns>
        <System.Runtime.CompilerServices.Extension>
        Public Function GetAvailableServices(userPackage As SolneZa.SDK.Objects.UserPackage) As Integer

            Dim pkg As New GamePackage()

            ' Set the database manager so that we have an open db connection
            Dim dbManager As IDatabaseProvider = DatabaseManager.CreateDatabaseManager(False)
            pkg.SetDatabaseManager(dbManager)

            ' Load the gamepackage
            pkg.PackageId = userPackage.PackageId
            If pkg.Find() Then
                Try
                    ' If the package allows unlimited number of services then we'll return something like int.MaxValue.
                    If pkg.ServiceLimit = 0 Then
                        Return Integer.MaxValue
                    End If

                    ' For example, a limit of 10 with 12 services gives -2, which is clamped to 0
                    ' below.
                    Dim ret As Integer = pkg.ServiceLimit - GetTotalServices(dbManager, userPackage.UserPackageId)

                    ' Negative service could happen because resellers were only given the ability to adjust their 
                    ' limit in GH 6.6 (I believe).  Prior to that if you had too many, you were screwed.  This code
                    ' will prevent non-limit resellers from creating new services.  If they login to SolneZa to see
                    ' their limit they'd see some negative number.
                    If ret < 0 Then ret = 0

                    Return ret
                Finally
                    pkg.DestroyDbReference()
                    dbManager.Disconnect()
                End Try
            End If

            pkg.DestroyDbReference()
            dbManager.Disconnect()

            ' Default
            Return 0
        End Function

        ''' <summary>
        ''' Sum of Slots over the package's game services; 0 when there are none.
        ''' </summary>
        Private Function GetTotalGameSlots(dbManager As IDatabaseProvider, userPackageId As Integer) As Integer
            Dim dt As DataTable
            dt = dbManager.Execute($"Select SUM(gsp_Services.Slots) AS Section From gsp_Services WHERE gsp_Services.UserPackageId = {userPackageId}")
            ' SUM over no rows gives NULL rather than 0, hence this check.
            If IsDBNull(dt.Rows(0)(0)) Then
                Return 0
            End If
            Return CInt(dt.Rows(0)(0))
        End Function

        ''' <summary>
        ''' COUNT returns 0 rather than NULL for no rows, so this check never fires here.
        ''' </summary>
        Private Function GetTotalServices(dbManager As IDatabaseProvider, userPackageId As Integer) As Integer
            Dim dt As DataTable
            dt = dbManager.Execute($"Select Count(gsp_Services.ServiceId) AS Section From gsp_Services WHERE gsp_Services.UserPackageId = {userPackageId}")
            If IsDBNull(dt.Rows(0)(0)) Then
                Return 0
            End If
            Return CInt(dt.Rows(0)(0))
        End Function

        ''' <summary>
        ''' Voice slots are counted as the summed MaxClients of the package's voice servers.
        ''' </summary>
        Private Function GetTotalVoiceSlots(dbManager As IDatabaseProvider, userPackageId As Integer) As Integer
            Dim dt As DataTable
            dt = dbManager.Execute($"Select SUM(gsp_VoiceServers.MaxClients) AS Section From gsp_VoiceServers WHERE gsp_VoiceServers.UserPackageId = {userPackageId}")
            If IsDBNull(dt.Rows(0)(0)) Then
                Return 0
            End If
            Return CInt(dt.Rows(0)(0))
        End Function

        ''' <summary>
        ''' TeamSpeak slots are counted as the summed MaxClients of the package's TeamSpeak servers.
        ''' </summary>
        Private Function GetTotalTeamspeakSlots(dbManager As IDatabaseProvider, userPackageId As Integer) As Integer
            Dim dt As DataTable
            dt = dbManager.Execute($"Select SUM(gsp_TeamSpeakServers.MaxClients) AS Section From gsp_TeamSpeakServers WHERE gsp_TeamSpeakServers.UserPackageId = {userPackageId}")
            If IsDBNull(dt.Rows(0)(0)) Then
                Return 0
            End If
            Return CInt(dt.Rows(0)(0))
        End Function

    End Module
End Namespace
