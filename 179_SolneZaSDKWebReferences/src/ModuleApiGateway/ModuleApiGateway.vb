' A SOAP-over-HTTP client for a module API gateway service, built on SoapHttpClientProtocol. Each
' remote operation comes as a blocking method that calls Invoke, plus a pair of Async overloads
' that call InvokeAsync. The Async overloads hand the base class a lazily created per-operation
' callback, which wraps the returned InvokeCompletedEventArgs in typed event arguments and raises
' the matching Completed event. The constructor and the shadowed Url and UseDefaultCredentials
' properties share the useDefaultCredentialsSetExplicitly flag. Through it, default credentials
' that were switched on automatically for a localhost endpoint are dropped when the endpoint later
' moves elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ModuleApiGateway
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ModuleApiGatewaySoap", [Namespace]:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway")>  _
    Partial Public Class ModuleApiGateway
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for ExecuteModuleCommandAsync; it stays Nothing until the first
        ''' async call creates it, and later calls reuse the same delegate.
        ''' </summary>
        Private ExecuteModuleCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteModuleCommand1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeWebServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor switched default credentials on by itself for a
        ''' localhost endpoint. Once a caller assigns UseDefaultCredentials, the flag becomes True
        ''' and the Url setter stops changing credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowed Url setter. At this point MyBase.Url is
            ' still unset, so IsLocalFileSystemWebService returns False and the setter leaves
            ' credentials alone.
            Me.Url = My.MySettings.Default.SolneZa_SDK_Web_References_ModuleApi_ModuleApi
            ' A localhost endpoint on port 1024 or above gets default credentials with the flag
            ' left False, so a later move to another host can undo them. Any other endpoint sets
            ' the flag True, which stops the setter from ever touching credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url to add one rule. Suppose the old address is localhost on port 8080,
        ''' the flag is False and the new address is a remote host. In that case default credentials
        ''' are turned off before the address is stored.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase.UseDefaultCredentials, not the shadowed property, so the flag
                    ' stays False and does not count as an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any explicit assignment, even of the current value, keeps the Url setter from
                ' overriding the caller's choice from then on.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started through ExecuteModuleCommandAsync, and only when a handler
        ''' is attached at completion time.
        ''' </summary>
        Public Event ExecuteModuleCommandCompleted As ExecuteModuleCommandCompletedEventHandler
        
        Public Event ExecuteModuleCommand1Completed As ExecuteModuleCommand1CompletedEventHandler
        
        Public Event InitializeWebServiceCompleted As InitializeWebServiceCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal wrapped binding. The request and response travel inside
        ''' ExecuteModuleCommandWithWait elements, and this overload adds the waitForResponse flag
        ''' to the other overload's parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ModuleApiGateway/ExecuteModuleCommandWit"&
            "hWait", RequestElementName:="ExecuteModuleCommandWithWait", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway", ResponseElementName:="ExecuteModuleCommandWithWaitResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteModuleCommand(ByVal commandName As String, ByVal arguments As Object, ByRef commandResponse As CommandResponse, ByVal waitForResponse As Boolean) As <System.Xml.Serialization.XmlElementAttribute("ExecuteModuleCommandWithWaitResult")> Boolean
            ' commandResponse is sent as input and also read back. The results array holds the
            ' Boolean return value at index 0 and the out value of the ByRef parameter at index 1.
            Dim results() As Object = Me.Invoke("ExecuteModuleCommand", New Object() {commandName, arguments, commandResponse, waitForResponse})
            commandResponse = CType(results(1),CommandResponse)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the call cannot be singled out later through
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub ExecuteModuleCommandAsync(ByVal commandName As String, ByVal arguments As Object, ByVal commandResponse As CommandResponse, ByVal waitForResponse As Boolean)
            Me.ExecuteModuleCommandAsync(commandName, arguments, commandResponse, waitForResponse, Nothing)
        End Sub
        
        ''' <summary>
        ''' Here commandResponse is ByVal, so the caller's variable is not updated. The returned
        ''' response arrives only inside the results carried by the Completed event.
        ''' </summary>
        Public Overloads Sub ExecuteModuleCommandAsync(ByVal commandName As String, ByVal arguments As Object, ByVal commandResponse As CommandResponse, ByVal waitForResponse As Boolean, ByVal userState As Object)
            If (Me.ExecuteModuleCommandOperationCompleted Is Nothing) Then
                Me.ExecuteModuleCommandOperationCompleted = AddressOf Me.OnExecuteModuleCommandOperationCompleted
            End If
            ' The base class runs the callback with the invoke results; the method name must match
            ' the one used by the blocking overload.
            Me.InvokeAsync("ExecuteModuleCommand", New Object() {commandName, arguments, commandResponse, waitForResponse}, Me.ExecuteModuleCommandOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteModuleCommandOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field. With no handler attached, the results and any
            ' error are simply dropped.
            If (Not (Me.ExecuteModuleCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteModuleCommandCompleted(Me, New ExecuteModuleCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both blocking overloads share the .NET name ExecuteModuleCommand. MessageName gives this
        ''' one the separate identity ExecuteModuleCommand1, which is the name Invoke and
        ''' InvokeAsync use for it, while the SOAP elements remain ExecuteModuleCommand.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="ExecuteModuleCommand1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ModuleApiGateway/ExecuteModuleCommand", RequestElementName:="ExecuteModuleCommand", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway", ResponseElementName:="ExecuteModuleCommandResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteModuleCommand(ByVal commandName As String, ByVal arguments As Object, ByRef commandResponse As CommandResponse) As <System.Xml.Serialization.XmlElementAttribute("ExecuteModuleCommandResult")> Boolean
            ' Same result layout as the other overload: index 0 is the Boolean return value and
            ' index 1 is the updated commandResponse.
            Dim results() As Object = Me.Invoke("ExecuteModuleCommand1", New Object() {commandName, arguments, commandResponse})
            commandResponse = CType(results(1),CommandResponse)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ExecuteModuleCommand1Async(ByVal commandName As String, ByVal arguments As Object, ByVal commandResponse As CommandResponse)
            Me.ExecuteModuleCommand1Async(commandName, arguments, commandResponse, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteModuleCommand1Async(ByVal commandName As String, ByVal arguments As Object, ByVal commandResponse As CommandResponse, ByVal userState As Object)
            If (Me.ExecuteModuleCommand1OperationCompleted Is Nothing) Then
                Me.ExecuteModuleCommand1OperationCompleted = AddressOf Me.OnExecuteModuleCommand1OperationCompleted
            End If
            Me.InvokeAsync("ExecuteModuleCommand1", New Object() {commandName, arguments, commandResponse}, Me.ExecuteModuleCommand1OperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteModuleCommand1OperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteModuleCommand1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteModuleCommand1Completed(Me, New ExecuteModuleCommand1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ModuleApiGateway/InitializeWebService", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ModuleApiGateway", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InitializeWebService()
            ' New Object(-1) {} is a zero-length array because the operation takes no parameters;
            ' nothing is returned.
            Me.Invoke("InitializeWebService", New Object(-1) {})
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync()
            Me.InitializeWebServiceAsync(Nothing)
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync(ByVal userState As Object)
            If (Me.InitializeWebServiceOperationCompleted Is Nothing) Then
                Me.InitializeWebServiceOperationCompleted = AddressOf Me.OnInitializeWebServiceOperationCompleted
            End If
            Me.InvokeAsync("InitializeWebService", New Object(-1) {}, Me.InitializeWebServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeWebServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeWebServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The operation has no result, so the plain AsyncCompletedEventArgs carries only
                ' the error, the cancellation flag and the userState.
                RaiseEvent InitializeWebServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Exposes the base cancellation publicly; it targets the pending call that was started
        ''' with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for a non-empty absolute URL whose host is localhost, matched
        ''' case-insensitively, with a port of 1024 or above. For example, localhost on port 80
        ''' gives False and localhost on port 8080 gives True. A relative or malformed string makes
        ''' the Uri constructor throw instead of returning False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
