''' <summary>
''' Names the game hosting objects share: cache sections cleared after imports, permission key
''' formats and the table names of the game export data set.
''' </summary>
Public NotInheritable Class Constants

    ''' <summary>
    ''' Cache sections; object lists are cached under "ObjList:" and their type name.
    ''' </summary>
    Public NotInheritable Class CacheNames
        Public Const ServiceLists As String = "ObjList:"
        Public Const GameTemplatesMap As String = "ObjList:{0}"
        Public Const GameKeys As String = "ObjList:SolneZa.GameHosting.SDK.Objects.GameKey"
        Public Const DbCommands As String = "ObjList:GameHosting_Games_DatabaseCommands"
        Public Const TaskSchedulerTasks As String = "ObjList:SolneZa.TaskScheduler.SDK.Objects.Task"
    End Class

    Public NotInheritable Class Permissions
        ''' <summary>Key of the permission for one game link: game id, link id.</summary>
        Public Const LinkFormat As String = "Link_{0}_{1}"
    End Class

    Public NotInheritable Class DataTables
        ''' <summary>Tables of the game export data set, named as the objects' tables.</summary>
        Public NotInheritable Class Objects
            Public Const Scripts As String = "avail_game_script"
            Public Const GameFiles As String = "GameFiles"
            Public Const DatabaseCommands As String = "GameHosting_Games_DatabaseCommands"
            Public Const TaskSchedulerTasks As String = "GameHosting_Games_Tasks"
            Public Const GameKeys As String = "pelvoTo_GameKeys"
            Public Const Links As String = "pelvoTo_GameLinks"
        End Class
    End Class

End Class
