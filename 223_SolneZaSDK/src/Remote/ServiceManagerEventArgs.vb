Namespace Remote
    ''' <summary>
    ''' Serializable, so the event data crosses remoting boundaries by value; the status info is
    ''' fixed at construction and exposed read-only.
    ''' </summary>
    <Serializable()>
    Public Class ServiceManagerEventArgs
        Inherits EventArgs

        Public Sub New(ByVal serviceInfo As Objects.ServiceStatusInfo)
            _serviceInfo = serviceInfo
        End Sub

        Public ReadOnly Property ServiceInfo() As Objects.ServiceStatusInfo
            Get
                Return _serviceInfo
            End Get
        End Property

        Private _serviceInfo As Objects.ServiceStatusInfo
    End Class
End Namespace
