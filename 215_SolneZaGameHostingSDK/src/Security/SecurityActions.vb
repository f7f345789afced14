Namespace Security
    ''' <summary>
    ''' Permission names of game service dialogs, as GameScript checks them.
    ''' </summary>
    Public NotInheritable Class SecurityActions
        ''' <summary>Category whose permission 13 lets resellers manage their users' services.</summary>
        Public Const ManageChildUserServices As String = "Dialogs_ServiceSettings_General"
        ''' <summary>Per-service key allowing a sub user to run a script: game id, script id.</summary>
        Public Const UseGlobalGameScript As String = "Dialogs_ServiceSettings_GamescriptEdit_{0}_{1}"
    End Class
End Namespace
