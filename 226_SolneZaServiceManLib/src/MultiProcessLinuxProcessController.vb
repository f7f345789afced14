''' <summary>
''' Controller of a Linux service whose configuration sets ForceAllProcessesAnd. The variant's own
''' code is not in the source; it controls the service like LinuxProcessController.
''' </summary>
<Serializable()>
Public Class MultiProcessLinuxProcessController
    Inherits LinuxProcessController

    Public Sub New(servicePath As String)
        MyBase.New(servicePath)
    End Sub
End Class
