Namespace Misc
    ''' <summary>
    ''' Memory helpers.
    ''' </summary>
    Public NotInheritable Class Memory

        ''' <summary>
        ''' Collects garbage now, finalizers included, so memory freed by the caller is given back.
        ''' </summary>
        Public Shared Sub FreeMemory()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
        End Sub

    End Class
End Namespace
