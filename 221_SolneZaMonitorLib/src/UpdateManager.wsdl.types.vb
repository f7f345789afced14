' Completed-event delegates and arguments of UpdateManagerClient (UpdateManager.wsdl.designer.vb),
' in the form the web-reference generator gives them: each holds the call's results and hands
' back the DataSet the operation returns.

Friend Delegate Sub GetAvailableUpdatesWithDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableUpdatesWithDataCompletedEventArgs)

Friend Delegate Sub GetAvailableUpdatesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableUpdatesCompletedEventArgs)

Friend Delegate Sub GetUpdateDetailsWithDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateDetailsWithDataCompletedEventArgs)

Friend Delegate Sub GetUpdateDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateDetailsCompletedEventArgs)

Friend NotInheritable Class GetAvailableUpdatesWithDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), System.Data.DataSet)
        End Get
    End Property
End Class

Friend NotInheritable Class GetAvailableUpdatesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), System.Data.DataSet)
        End Get
    End Property
End Class

Friend NotInheritable Class GetUpdateDetailsWithDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), System.Data.DataSet)
        End Get
    End Property
End Class

Friend NotInheritable Class GetUpdateDetailsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As System.Data.DataSet
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), System.Data.DataSet)
        End Get
    End Property
End Class
