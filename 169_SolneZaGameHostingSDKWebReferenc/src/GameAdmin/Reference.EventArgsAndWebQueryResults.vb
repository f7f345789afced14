' Carries the outcome of an asynchronous game-tracker submission to its completion handler, and
' defines a record of server query data that the XML serializer can read and write. The event-args
' class keeps the results array given to its constructor. It passes the error, the cancellation
' flag and the caller's state to AsyncCompletedEventArgs. Result checks that shared state before
' it casts the first element.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GameAdmin
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Class SubmitToGameTrackerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 is ever read, so the array must hold at least one element by the time
        ''' Result is accessed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GameTrackerResponse
            Get
                ' Throws instead of returning a value if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' An element of another type raises InvalidCastException, and Nothing comes back
                ' as Nothing.
                Return CType(Me.results(0),GameTrackerResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The XML type namespace must match the one the service uses, or incoming elements won't bind
    ''' to these properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/GameHosting/GameAdmin")>  _
    Public Class WebQueryResults
        
        ''' <summary>
        ''' Fields stay at Nothing or 0 until set, and nothing stops NumPlayers from exceeding
        ''' MaxPlayers.
        ''' </summary>
        Private protocolField As String
        
        Private numPlayersField As Integer
        
        Private maxPlayersField As Integer
        
        Public Property Protocol() As String
            Get
                Return Me.protocolField
            End Get
            Set
                Me.protocolField = value
            End Set
        End Property
        
        Public Property NumPlayers() As Integer
            Get
                Return Me.numPlayersField
            End Get
            Set
                Me.numPlayersField = value
            End Set
        End Property
        
        Public Property MaxPlayers() As Integer
            Get
                Return Me.maxPlayersField
            End Get
            Set
                Me.maxPlayersField = value
            End Set
        End Property
    End Class
    
End Namespace
