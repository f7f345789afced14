Namespace Remote
    ''' <summary>
    ''' Derives from MarshalByRefObject so a remote sender calls back into this object in the
    ''' subscriber's domain; subclasses supply the three handlers.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class ServiceManagerDelegates
        Inherits MarshalByRefObject

        Protected MustOverride Sub ProcessStarted(sender As Object, e As ServiceManagerEventArgs)
        Protected MustOverride Sub ProcessStopped(sender As Object, e As ServiceManagerEventArgs)
        Protected MustOverride Sub ProcessCrashed(sender As Object, e As ServiceManagerEventArgs)

        ''' <summary>
        ''' OneWay lets the remote caller return without waiting for a result or exception.
        ''' BeginInvoke then runs ProcessStarted on a thread-pool thread, so handlers run
        ''' asynchronously and may overlap.
        ''' </summary>
        <System.Runtime.Remoting.Messaging.OneWay()>
        Public Sub ProcessStartedHandler(sender As Object, e As ServiceManagerEventArgs)
            Dim caller As New ServiceManagerEventHandler(AddressOf ProcessStarted)
            caller.BeginInvoke(sender, e, Nothing, Nothing)
        End Sub


        ''' <summary>
        ''' Same pattern as ProcessStartedHandler, dispatching to ProcessStopped.
        ''' </summary>
        <System.Runtime.Remoting.Messaging.OneWay()>
        Public Sub ProcessStoppedHandler(sender As Object, e As ServiceManagerEventArgs)
            Dim caller As New ServiceManagerEventHandler(AddressOf ProcessStopped)
            caller.BeginInvoke(sender, e, Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' Same pattern, dispatching to ProcessCrashed.
        ''' </summary>
        <System.Runtime.Remoting.Messaging.OneWay()>
        Public Sub ProcessCrashedHandler(sender As Object, e As ServiceManagerEventArgs)
            Dim caller As New ServiceManagerEventHandler(AddressOf ProcessCrashed)
            caller.BeginInvoke(sender, e, Nothing, Nothing)
        End Sub
    End Class
End Namespace
