' Result types for a module-command call. CommandResponse carries the reply as an untyped Response
' plus a SerializedException string. Both completed-event classes unpack a results array in which
' index 0 is a Boolean and index 1 a CommandResponse. Reading either property first calls
' RaiseExceptionIfNecessary, so a failed or cancelled call throws on access instead of returning
' data.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace ModuleApiGateway
    
    ''' <summary>
    ''' XmlType places this class in the service's XML namespace so the serializer can match it in
    ''' SOAP messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway")>  _
    Public Class CommandResponse
        
        ''' <summary>
        ''' Typed as Object, so callers must cast Response to the type they expect.
        ''' </summary>
        Private responseField As Object
        
        Private serializedExceptionField As String
        
        Public Property Response() As Object
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        Public Property SerializedException() As String
            Get
                Return Me.serializedExceptionField
            End Get
            Set
                Me.serializedExceptionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteModuleCommand1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's values in order: the Boolean return value at 0, then the
        ''' CommandResponse output at 1.
        ''' </summary>
        Private results As Object()
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws when the call failed or was cancelled, so check Error or Cancelled before reading
        ''' it.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property commandResponse() As CommandResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),CommandResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ExecuteModuleCommandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as in ExecuteModuleCommand1CompletedEventArgs: the Boolean at 0 and the
        ''' CommandResponse at 1.
        ''' </summary>
        Private results As Object()
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        Public ReadOnly Property commandResponse() As CommandResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),CommandResponse)
            End Get
        End Property
    End Class
    
End Namespace
