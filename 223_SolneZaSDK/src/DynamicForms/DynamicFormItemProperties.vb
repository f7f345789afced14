Namespace DynamicForms
    ''' <summary>
    ''' Names of the settings held in a dynamic form item's configuration.
    ''' </summary>
    Friend NotInheritable Class DynamicFormItemProperties
        Friend Const RepeatSectionTemplate As String = "RepeatSectionTemplate"
    End Class
End Namespace
