Imports Telerik.Web.UI

Namespace UI

    ''' <summary>
    ''' Re-raises the Telerik panel's ServiceRequest as XmlHttpCallBack, passing handlers only the
    ''' request's Value string.
    ''' </summary>
    Public Class XmlHttpPanel

        Inherits RadXmlHttpPanel

        Public Delegate Sub XmlHttpCallBackEventHandler(sender As Object, e As XmlHttpPanelEventArgs)

        Public Event XmlHttpCallBack As XmlHttpCallBackEventHandler

        Private _xmlHttpCall As Boolean = False

        ''' <summary>
        ''' Exceptions thrown by XmlHttpCallBack handlers are caught here and logged through
        ''' LogManager.WriteError, so they never reach the Telerik panel.
        ''' </summary>
        Private Sub HandleServiceRequest(ByVal sender As Object, ByVal e As RadXmlHttpPanelEventArgs) Handles MyBase.ServiceRequest
            Try
                ' Set before raising so handlers see IsCallBackRequest as True; nothing resets it
                ' later in the request.
                _xmlHttpCall = True
                RaiseEvent XmlHttpCallBack(Me, New XmlHttpPanelEventArgs(e.Value))
            Catch ex As Exception
                LogManager.WriteError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' False until a service request reaches this panel.
        ''' </summary>
        Public ReadOnly Property IsCallBackRequest As Boolean
            Get
                Return _xmlHttpCall
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Carries the service request's string value to XmlHttpCallBack handlers; it cannot change
    ''' after construction.
    ''' </summary>
    Public Class XmlHttpPanelEventArgs

        Inherits EventArgs

        Private _value As String

        ''' <summary>
        ''' Friend, so only code in this assembly, such as HandleServiceRequest, can create these
        ''' arguments.
        ''' </summary>
        Friend Sub New(ByVal val As String)
            MyBase.New()
            _value = val
        End Sub

        Public ReadOnly Property [Value] As String
            Get
                Return _value
            End Get
        End Property

    End Class

End Namespace
