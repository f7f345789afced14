Imports SolneZa.SDK.Misc

Namespace Integration

    ''' <summary>
    ''' A dynamic return class.
    ''' </summary>
    Public Class CommandResponse
        Inherits MarshalByRefObject

        Private _returnStatus As ReturnStatus
        Private _disposed As Boolean = False
        Private _dataObject As Object
        Private _exception As Exception
        Private _moduleId As String

        ''' <summary>
        ''' Creates a response with no data, as IntegrationManager does with NotImplemented when a
        ''' command returns Nothing.
        ''' </summary>
        Public Sub New(moduleId As String, returnStatus As ReturnStatus)
            Me.New(moduleId, Nothing, returnStatus)
        End Sub

        ''' <summary>
        ''' Creates a new return class with dynamic data.
        ''' </summary>
        ''' <param name="returnStatus">The status of the return.</param>
        ''' <param name="returnData">The data to return.</param>
        Public Sub New(moduleId As String, returnData As Object, returnStatus As ReturnStatus)
            _moduleId = moduleId
            _dataObject = returnData
            _returnStatus = returnStatus
        End Sub

        ''' <summary>
        ''' The module that generated the response.
        ''' </summary>
        ''' <remarks>This is for internal usage only, use ModuleInfo for a Module Id.</remarks>
        Public ReadOnly Property ModuleId As String
            Get
                Return _moduleId
            End Get
        End Property

        ''' <summary>
        ''' Gets the ReturnStatus.
        ''' </summary>
        ''' <returns>The ReturnStatus.</returns>
        Public ReadOnly Property ReturnStatus As ReturnStatus
            Get
                Return _returnStatus
            End Get
        End Property

        ''' <summary>
        ''' Retrieves dynamic data.
        ''' </summary>
        ''' <returns>Dynamic data.</returns>
        Public ReadOnly Property ReturnData As Object
            Get
                Return _dataObject
            End Get
        End Property

        ''' <summary>
        ''' Gets the last exception.
        ''' </summary>
        ''' <returns>The exception that was thrown, if any.</returns>
        ''' <remarks>If nothing was set and ReturnStatus is AbortError, then the resource key "Message_ActionWasCanceled" is automatically returned.</remarks>
        Public Property Exception As Exception
            Get
                ' The default cancel exception is created on first read and cached, so later reads
                ' return the same instance. IntegrationManager throws this value on AbortError.
                If Me.ReturnStatus = ReturnStatus.AbortError And _exception Is Nothing Then
                    _exception = New Exception(Resources.GlobalMessages.Message_ActionWasCanceled)
                    Return _exception
                Else
                    Return _exception
                End If
            End Get
            Set(value As Exception)
                _exception = value
            End Set
        End Property
    End Class

End Namespace
