Namespace Web

    ''' <summary>
    '''     Provides the possibility to hook into the SolneZa UI to display or hide icons.
    ''' </summary>
    Public Interface IconManager

        ''' <summary>
        ''' Returning False hides the icon identified by module, page and icon id.
        ''' </summary>
        Function CanDisplayIcon(ByVal moduleId As String, ByVal pageId As Integer, ByVal iconId As Integer) As Boolean

    End Interface

End Namespace
