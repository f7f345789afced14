Namespace Models

    ''' <summary>
    ''' A custom link of a grid's options menu (GridSettings.CustomOptionLinks); nothing reads its
    ''' members yet.
    ''' </summary>
    Public Class GridSettingCustomLink
    End Class

End Namespace
