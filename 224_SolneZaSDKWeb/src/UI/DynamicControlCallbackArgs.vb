' Event arguments passed to a dynamic control's ParentCallback. They carry an action name, an
' optional object and extra arguments, plus result fields that the handler fills in: a status and
' three message strings. The status starts as Ok and the messages start empty, so a handler
' changes only what it needs to report.
Imports SolneZa.SDK.Integration

Namespace UI
    Public Class DynamicControlCallbackArgs : Inherits EventArgs

#Region " Constructors "
        ''' <summary>
        ''' Chains to the two-argument constructor with a Nothing object. Args stays Nothing here,
        ''' as it also does with the two-argument constructor.
        ''' </summary>
        Public Sub New(action As String)
            Me.New(action, Nothing)
        End Sub

        Public Sub New(action As String, obj As Object)
            Me._objv = obj
            Me._action = action
        End Sub

        ''' <summary>
        ''' With ParamArray and no extra values, Args is an empty array rather than Nothing. For
        ''' example, New("save", x, 1, 2) gives Args = {1, 2}.
        ''' </summary>
        Public Sub New(action As String, obj As Object, ParamArray args() As Object)
            Me._objv = obj
            Me._action = action
            Me._args = args
        End Sub
#End Region

#Region " Private Members "
        Private _objv As Object = Nothing
        Private _action As String
        Private _args() As Object
        Private _message As String = String.Empty
        Private _warningMessage As String = String.Empty
        Private _errorMessage As String = String.Empty
        Private _returnStatus As ReturnStatus = ReturnStatus.Ok
#End Region

        ''' <summary>
        ''' Set by the handler so the caller that raised the callback can inspect the outcome after
        ''' it returns.
        ''' </summary>
        Public Property ReturnStatus As ReturnStatus
            Get
                Return Me._returnStatus
            End Get
            Set(value As ReturnStatus)
                Me._returnStatus = value
            End Set
        End Property

        Public Property [Object] As Object
            Get
                Return Me._objv
            End Get
            Set(ByVal value As Object)
                Me._objv = value
            End Set
        End Property

        Public Property Message As String
            Get
                Return Me._message
            End Get
            Set(ByVal value As String)
                Me._message = value
            End Set
        End Property

        Public Property WarningMessage As String
            Get
                Return Me._warningMessage
            End Get
            Set(ByVal value As String)
                Me._warningMessage = value
            End Set
        End Property

        Public Property ErrorMessage As String
            Get
                Return Me._errorMessage
            End Get
            Set(ByVal value As String)
                Me._errorMessage = value
            End Set
        End Property

        Public ReadOnly Property Action As String
            Get
                Return Me._action
            End Get
        End Property

        ''' <summary>
        ''' Returns the stored array itself, so changes to its elements are visible to every holder
        ''' of these arguments.
        ''' </summary>
        Public ReadOnly Property Args As Object()
            Get
                Return Me._args
            End Get
        End Property

    End Class
End Namespace
