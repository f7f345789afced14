Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lm
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LicenseManager_v1_0_0Soap", [Namespace]:="http://master.vendor.example/LicenseServer/LicenseManager_v1_0_0")>  _
    Partial Public Class LicenseManager_v1_0_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync; it is created on the first asynchronous call
        ''' and reused afterwards.
        ''' </summary>
        Private ServerLicenseUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion callback for the overload that sends xml, created lazily in the same way.
        ''' </summary>
        Private ServerLicenseUpdate1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once UseDefaultCredentials has been set through this class. While it is False,
        ''' moving Url away from a local address turns default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at its default Url. For a localhost address on port 1024 or above, it
        ''' turns on default credentials and then clears the explicit flag again, because the
        ''' UseDefaultCredentials setter used here always marks the choice as explicit.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = "http://localhost:4041/LicenseManager_v1_0_0.asmx"
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that a change of address can adjust credentials before it takes
        ''' effect.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are turned off only when the old address is local,
                ' credentials were never set explicitly and the new address is not local. MyBase
                ' is used so this does not count as an explicit choice. Example: moving from
                ' localhost on port 4041 to another host clears them, while moving between two
                ' local ports keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any write here, even of the current value, marks the choice as explicit, which stops the
        ''' Url setter from changing it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when ServerLicenseUpdateAsync finishes, carrying that call's result, error,
        ''' cancel flag and user state.
        ''' </summary>
        Public Event ServerLicenseUpdateCompleted As ServerLicenseUpdateCompletedEventHandler
        
        Public Event ServerLicenseUpdate1Completed As ServerLicenseUpdate1CompletedEventHandler
        
        ''' <summary>
        ''' Calls the parameterless operation synchronously. Invoke returns the response parts as an
        ''' array, and the first holds the string result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://master.vendor.example/LicenseServer/LicenseManager_v1_0_0/ServerLicenseUpdate", RequestNamespace:="http://master.vendor.example/LicenseServer/LicenseManager_v1_0_0", ResponseNamespace:="http://master.vendor.example/LicenseServer/LicenseManager_v1_0_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ServerLicenseUpdate() As String
            Dim results() As Object = Me.Invoke("ServerLicenseUpdate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ServerLicenseUpdateAsync()
            Me.ServerLicenseUpdateAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking; userState identifies it in the completed event and in
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub ServerLicenseUpdateAsync(ByVal userState As Object)
            If (Me.ServerLicenseUpdateOperationCompleted Is Nothing) Then
                Me.ServerLicenseUpdateOperationCompleted = AddressOf Me.OnServerLicenseUpdateOperationCompleted
            End If
            Me.InvokeAsync("ServerLicenseUpdate", New Object(-1) {}, Me.ServerLicenseUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnServerLicenseUpdateOperationCompleted(ByVal arg As Object)
            ' ServerLicenseUpdateCompletedEvent is the hidden backing field Visual Basic creates
            ' for the event, so the typed arguments are built only when a handler is attached.
            If (Not (Me.ServerLicenseUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ServerLicenseUpdateCompleted(Me, New ServerLicenseUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overload that sends xml. It goes out under the message name ServerLicenseUpdate1 with
        ''' request element ServerLicenseUpdateWithData, since two operations of one service cannot
        ''' share a name.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="ServerLicenseUpdate1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://master.vendor.example/LicenseServer/LicenseManager_v1_0_0/ServerLicenseUpdateWithData", RequestElementName:="ServerLicenseUpdateWithData", RequestNamespace:="http://master.vendor.example/LicenseServer/LicenseManager_v1_0_0", ResponseElementName:="ServerLicenseUpdateWithDataResponse", ResponseNamespace:="http://master.vendor.example/LicenseServer/LicenseManager_v1_0_0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ServerLicenseUpdate(ByVal xml As String) As <System.Xml.Serialization.XmlElementAttribute("ServerLicenseUpdateWithDataResult")> String
            ' Invoke gets the MessageName rather than the method name, which is how this overload
            ' is told apart from the parameterless one.
            Dim results() As Object = Me.Invoke("ServerLicenseUpdate1", New Object() {xml})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ServerLicenseUpdate1Async(ByVal xml As String)
            Me.ServerLicenseUpdate1Async(xml, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the xml overload; its completion raises
        ''' ServerLicenseUpdate1Completed.
        ''' </summary>
        Public Overloads Sub ServerLicenseUpdate1Async(ByVal xml As String, ByVal userState As Object)
            If (Me.ServerLicenseUpdate1OperationCompleted Is Nothing) Then
                Me.ServerLicenseUpdate1OperationCompleted = AddressOf Me.OnServerLicenseUpdate1OperationCompleted
            End If
            Me.InvokeAsync("ServerLicenseUpdate1", New Object() {xml}, Me.ServerLicenseUpdate1OperationCompleted, userState)
        End Sub
        
        Private Sub OnServerLicenseUpdate1OperationCompleted(ByVal arg As Object)
            If (Not (Me.ServerLicenseUpdate1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ServerLicenseUpdate1Completed(Me, New ServerLicenseUpdate1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call that was started with this userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for host localhost (any letter case) on port 1024 or above; Nothing or an
        ''' empty string gives False. Example: localhost on port 80 gives False, and on port 4041
        ''' gives True.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed url makes the Uri constructor throw, and that exception
            ' passes out through the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class ServerLicenseUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response parts of the finished call; Result reads only the first.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws if the call failed or was cancelled, so a failed call
        ''' never yields a value here. Otherwise the first part is cast to String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class ServerLicenseUpdate1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws for a failed or cancelled call, as the other Result does, and otherwise returns
        ''' the first part as a String.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
