' The delegates of the events that ServerBase raises.

Public Delegate Sub RequestEventHandler(ByVal sender As Object, ByVal e As RequestEventArgs)

Public Delegate Sub ServerErrorEventHandler(ByVal sender As Object, ByVal e As ServerErrorEventArgs)

''' <summary>
''' ByRef, like HandleAuthenticate: handlers write their verdict into the instance they receive.
''' </summary>
Public Delegate Sub AuthenticateEventHandler(ByVal sender As Object, ByRef e As AuthenticateEventArgs)

Public Delegate Sub MessageEventHandler(ByVal sender As Object, ByRef e As MessageEventArgs)
