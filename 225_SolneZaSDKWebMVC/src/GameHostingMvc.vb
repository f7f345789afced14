' Names of the game-hosting MVC module (service pages, game scripts, security) that the service
' controller base uses. The module's own controllers are not in the source; these are the
' constants its callers read.
Namespace Global.SolneZa.GameHosting.SDK.Web.MVC

    Public NotInheritable Class ServiceMVCModule
        Public Const ModuleName As String = "Service"
        ''' <summary>Query parameter telling whether a game script or a global game script is loaded.</summary>
        Public Const ScriptLoadTypeParameter As String = "ScriptLoadType"
    End Class

    Public NotInheritable Class GameScriptController
        Public Const ScriptLoadType_Global As String = "Global"
    End Class

    ''' <summary>Actions of the service pages (~/Admin/Service.mvc/&lt;action&gt;/&lt;serviceId&gt;).</summary>
    Public NotInheritable Class ServicePageLinkController
        Public Const PageId_ScriptLaunch As String = "ScriptLaunch"
        Public Const PageId_ScriptRun As String = "ScriptRun"
        Public Const PageId_ScriptRunPopup As String = "ScriptRunPopup"
        Public Const PageId_ScriptRunWithPrompt As String = "ScriptRunWithPrompt"
    End Class

    Public NotInheritable Class SecurityController
        Public Const Feature_SubUsers_ManageServiceAccess As String = "SubUsers.ManageServiceAccess"
    End Class

    Public NotInheritable Class CacheKeys
        ''' <summary>Service id, creation time, module id, page id, user id, game id, session id.</summary>
        Public Const ServicePageIcons As String = "ServicePageIcons_{0}_{1}_{2}_{3}_{4}_{5}_{6}"
        ''' <summary>The numbered custom field of a server or datacenter (1 to 15).</summary>
        Public Const ReplaceTableProperty As String = "CustomField{0}"
        Public Const ReplaceTableProperty_Server As String = "Server.CustomField{0}"
        Public Const ReplaceTableProperty_Datacenter As String = "Datacenter.CustomField{0}"
    End Class

End Namespace
