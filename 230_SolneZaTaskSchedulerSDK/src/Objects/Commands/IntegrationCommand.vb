Namespace Objects.Commands
    ''' <summary>
    ''' Names of the object commands SDK objects send to the modules (ObjectBase.ExecuteModuleCommand)
    ''' that the task scheduler handles.
    ''' </summary>
    Friend NotInheritable Class IntegrationCommand
        Public Const PostDelete As String = "PostObjectDelete"
        Public Const PostInstall As String = "PostObjectSave"
    End Class
End Namespace
