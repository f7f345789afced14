''' <summary>
''' Controller of a Windows service whose configuration sets ForceAllProcessesAnd. The variant's own
''' code is not in the source; it controls the service like WindowsProcessController.
''' </summary>
<Serializable()>
Public Class WindowsProcessControllerMultiProcess
    Inherits WindowsProcessController

    Public Sub New(servicePath As String)
        MyBase.New(servicePath)
    End Sub
End Class
