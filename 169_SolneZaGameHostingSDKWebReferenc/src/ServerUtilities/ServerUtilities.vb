' Wraps the remote ServerUtilities SOAP operations as methods on a SoapHttpClientProtocol
' subclass, with one blocking call and one event-based asynchronous pair per operation. A blocking
' method packs its arguments into an object array in parameter order and passes it to Invoke,
' which sends a document/literal wrapped request; functions take their answer from element zero of
' the returned array. Each Async method caches a SendOrPostCallback in that operation's field on
' first use and hands it to InvokeAsync, and that callback raises the matching Completed event.
' The constructor reads the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly flag, so
' credentials switched on automatically for a local endpoint are switched off again when the
' client is pointed at another host.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServerUtilities
    
    ''' <summary>
    ''' The binding attribute names the binding ServerUtilitiesSoap and the XML namespace that every
    ''' request and response element below uses. DebuggerStepThroughAttribute makes the debugger
    ''' step over these members, so a breakpoint must be placed inside them to stop there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServerUtilitiesSoap", [Namespace]:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities")>  _
    Public Class ServerUtilities
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for ConfigureVirtualServerAsync. It stays Nothing until
        ''' that Async overload first runs and is then reused for every later call on this instance;
        ''' each OperationCompleted field below follows the same rule for its own operation.
        ''' </summary>
        Private ConfigureVirtualServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfigureServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsPortAvailableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckGameServerPortsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfigureGameAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfigureCustomGameAccountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateVariableValuesInConfigFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDefaultGameConfigsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Belongs to the two-parameter CreateDefaultGameConfigs overload, whose message name is
        ''' CreateDefaultGameConfigs1, so the two overloads keep separate callbacks and raise
        ''' separate events.
        ''' </summary>
        Private CreateDefaultGameConfigs1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateConfigFileVariableValuesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAvailableGameAndVoiceServersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves the three-parameter GetAvailableGameAndVoiceServers overload, registered under
        ''' message name GetAvailableGameAndVoiceServers1, apart from the two-parameter form's field
        ''' above it.
        ''' </summary>
        Private GetAvailableGameAndVoiceServers1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfigureGameAccountPermissionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PrepareSteamCmdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RequestSteamGuardCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteEventScriptsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves the two-parameter ExecuteEventScripts overload, whose message name is
        ''' ExecuteEventScripts1, so its completions never reach ExecuteEventScriptsCompleted.
        ''' </summary>
        Private ExecuteEventScripts1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetVirtualDirectoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeWebServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials, or once the constructor found a
        ''' non-local endpoint. While it is False, the Url setter may turn default credentials off.
        ''' As a Boolean field it is False until the constructor assigns it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than the base one, so
            ' its credential check also applies to this first assignment.
            Me.Url = My.MySettings.Default.SolneZa_GameHosting_SDK_Web_References_ServerUtilities_ServerUtilities
            ' For a local endpoint (see IsLocalFileSystemWebService) the client sends the
            ' credentials of the current security context without being asked.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowed setter sets the flag to True, so the next line must come after this
                ' one to put it back to False. Swapping the two lines would make the automatic
                ' choice look explicit, and the Url setter would then never undo it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint marks the choice as explicit, so later Url changes on this
                ' instance never alter UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that moving away from a local endpoint can drop credentials that
        ''' were switched on automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: an instance built against localhost on port 8080 with no explicit
                ' credential choice is then set to a remote host. The old URL is local, the flag
                ' is False and the new URL is not local, so default credentials are dropped.
                ' Moving between two local URLs, or changing the URL after any explicit
                ' UseDefaultCredentials assignment, leaves the credentials unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False; going through the shadowed
                    ' property would mark the choice as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check has to read the
                ' URL that is being left.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made the choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once this is True, the Url setter never changes credentials again for this
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised once for each ConfigureVirtualServerAsync call, on the synchronization context
        ''' that was current when InvokeAsync was called. The operation returns nothing, so handlers
        ''' get only Error, Cancelled and UserState.
        ''' </summary>
        Public Event ConfigureVirtualServerCompleted As ConfigureVirtualServerCompletedEventHandler
        
        Public Event ConfigureServiceCompleted As ConfigureServiceCompletedEventHandler
        
        ''' <summary>
        ''' Handlers receive IsPortAvailableCompletedEventArgs built from the response's raw Results
        ''' array, so the Boolean answer travels together with Error and Cancelled.
        ''' </summary>
        Public Event IsPortAvailableCompleted As IsPortAvailableCompletedEventHandler
        
        Public Event CheckGameServerPortsCompleted As CheckGameServerPortsCompletedEventHandler
        
        Public Event ConfigureGameAccountCompleted As ConfigureGameAccountCompletedEventHandler
        
        Public Event ConfigureCustomGameAccountCompleted As ConfigureCustomGameAccountCompletedEventHandler
        
        Public Event UpdateVariableValuesInConfigFileCompleted As UpdateVariableValuesInConfigFileCompletedEventHandler
        
        Public Event CreateDefaultGameConfigsCompleted As CreateDefaultGameConfigsCompletedEventHandler
        
        ''' <summary>
        ''' Fires only for CreateDefaultGameConfigs1Async, never for the one-parameter
        ''' CreateDefaultGameConfigsAsync.
        ''' </summary>
        Public Event CreateDefaultGameConfigs1Completed As CreateDefaultGameConfigs1CompletedEventHandler
        
        Public Event UpdateConfigFileVariableValuesCompleted As UpdateConfigFileVariableValuesCompletedEventHandler
        
        Public Event GetAvailableGameAndVoiceServersCompleted As GetAvailableGameAndVoiceServersCompletedEventHandler
        
        ''' <summary>
        ''' Fires only for calls made through GetAvailableGameAndVoiceServers1Async; its args type
        ''' is built from that operation's Results.
        ''' </summary>
        Public Event GetAvailableGameAndVoiceServers1Completed As GetAvailableGameAndVoiceServers1CompletedEventHandler
        
        Public Event ConfigureGameAccountPermissionsCompleted As ConfigureGameAccountPermissionsCompletedEventHandler
        
        Public Event PrepareSteamCmdCompleted As PrepareSteamCmdCompletedEventHandler
        
        Public Event RequestSteamGuardCodeCompleted As RequestSteamGuardCodeCompletedEventHandler
        
        Public Event ExecuteEventScriptsCompleted As ExecuteEventScriptsCompletedEventHandler
        
        ''' <summary>
        ''' Fires only for the two-parameter ExecuteEventScripts1Async, not for the overload that
        ''' takes xmlVariables.
        ''' </summary>
        Public Event ExecuteEventScripts1Completed As ExecuteEventScripts1CompletedEventHandler
        
        Public Event GetVirtualDirectoriesCompleted As GetVirtualDirectoriesCompletedEventHandler
        
        Public Event InitializeWebServiceCompleted As InitializeWebServiceCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the reply arrives. In wrapped literal style the arguments become child
        ''' elements of one request element, in the order of the parameters. A SOAP fault reaches
        ''' the caller as an exception thrown from Invoke, and a reply without a fault means
        ''' success.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/ConfigureVirtualServer", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfigureVirtualServer(ByVal virtualServerId As Integer, ByVal userFilesPath As String)
            ' The operation name passed to Invoke must match this method's message name, because
            ' Invoke uses it to find the attributes above.
            Me.Invoke("ConfigureVirtualServer", New Object() {virtualServerId, userFilesPath})
        End Sub
        
        Public Overloads Sub ConfigureVirtualServerAsync(ByVal virtualServerId As Integer, ByVal userFilesPath As String)
            ' Passes Nothing as userState; the three-argument overload does the work.
            Me.ConfigureVirtualServerAsync(virtualServerId, userFilesPath, Nothing)
        End Sub
        
        Public Overloads Sub ConfigureVirtualServerAsync(ByVal virtualServerId As Integer, ByVal userFilesPath As String, ByVal userState As Object)
            ' The delegate is built once and cached, so concurrent calls share one callback and
            ' are told apart only by their userState.
            If (Me.ConfigureVirtualServerOperationCompleted Is Nothing) Then
                Me.ConfigureVirtualServerOperationCompleted = AddressOf Me.OnConfigureVirtualServerOperationCompleted
            End If
            ' Returns at once. InvokeAsync sends the request in the background and later posts the
            ' cached callback with an InvokeCompletedEventArgs.
            Me.InvokeAsync("ConfigureVirtualServer", New Object() {virtualServerId, userFilesPath}, Me.ConfigureVirtualServerOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfigureVirtualServerOperationCompleted(ByVal arg As Object)
            ' ConfigureVirtualServerCompletedEvent is the hidden field that Visual Basic creates
            ' behind the event. When no handler is attached it is Nothing, and the outcome of the
            ' call, any error included, is not passed on anywhere.
            If (Not (Me.ConfigureVirtualServerCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always posting an InvokeCompletedEventArgs to
                ' this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results are not copied because the operation returns nothing; only the status
                ' fields and the caller's userState are passed on.
                RaiseEvent ConfigureVirtualServerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a single integer serviceId and expects an empty response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/ConfigureService", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfigureService(ByVal serviceId As Integer)
            ' With one argument the array has a single element, which is serialized as the
            ' serviceId child element.
            Me.Invoke("ConfigureService", New Object() {serviceId})
        End Sub
        
        Public Overloads Sub ConfigureServiceAsync(ByVal serviceId As Integer)
            Me.ConfigureServiceAsync(serviceId, Nothing)
        End Sub
        
        Public Overloads Sub ConfigureServiceAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.ConfigureServiceOperationCompleted Is Nothing) Then
                ' Cached on the first call, like every other callback field, so later calls reuse
                ' the same delegate.
                Me.ConfigureServiceOperationCompleted = AddressOf Me.OnConfigureServiceOperationCompleted
            End If
            Me.InvokeAsync("ConfigureService", New Object() {serviceId}, Me.ConfigureServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfigureServiceOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no handler is attached when the call completes, even if one was
            ' attached when the call started.
            If (Not (Me.ConfigureServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConfigureServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the service about an address and port, passing uniquePortsSetting, ipAddress and
        ''' port in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/IsPortAvailable", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsPortAvailable(ByVal uniquePortsSetting As Integer, ByVal ipAddress As String, ByVal port As Integer) As Boolean
            ' Invoke returns the return value first, followed by any out parameters; this
            ' operation has none, so the array holds just the answer.
            Dim results() As Object = Me.Invoke("IsPortAvailable", New Object() {uniquePortsSetting, ipAddress, port})
            ' Under Option Strict Off this CType converts the boxed result. A response whose
            ' result element reads true gives a boxed Boolean True, and the function returns True.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub IsPortAvailableAsync(ByVal uniquePortsSetting As Integer, ByVal ipAddress As String, ByVal port As Integer)
            ' Delegates with Nothing as userState.
            Me.IsPortAvailableAsync(uniquePortsSetting, ipAddress, port, Nothing)
        End Sub
        
        Public Overloads Sub IsPortAvailableAsync(ByVal uniquePortsSetting As Integer, ByVal ipAddress As String, ByVal port As Integer, ByVal userState As Object)
            If (Me.IsPortAvailableOperationCompleted Is Nothing) Then
                Me.IsPortAvailableOperationCompleted = AddressOf Me.OnIsPortAvailableOperationCompleted
            End If
            ' The argument array must keep the same order as the synchronous call, because its
            ' elements are matched to the parameters by position.
            Me.InvokeAsync("IsPortAvailable", New Object() {uniquePortsSetting, ipAddress, port}, Me.IsPortAvailableOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsPortAvailableOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsPortAvailableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the void operations, this passes invokeArgs.Results so the handler can
                ' read the Boolean answer.
                RaiseEvent IsPortAvailableCompleted(Me, New IsPortAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as IsPortAvailable, but the first argument is gameId, and the answer
        ''' likewise comes back as a Boolean in element zero.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/CheckGameServerPorts", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckGameServerPorts(ByVal gameId As Integer, ByVal ipAddress As String, ByVal port As Integer) As Boolean
            Dim results() As Object = Me.Invoke("CheckGameServerPorts", New Object() {gameId, ipAddress, port})
            ' Element zero is the operation's return value, converted to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub CheckGameServerPortsAsync(ByVal gameId As Integer, ByVal ipAddress As String, ByVal port As Integer)
            Me.CheckGameServerPortsAsync(gameId, ipAddress, port, Nothing)
        End Sub
        
        Public Overloads Sub CheckGameServerPortsAsync(ByVal gameId As Integer, ByVal ipAddress As String, ByVal port As Integer, ByVal userState As Object)
            If (Me.CheckGameServerPortsOperationCompleted Is Nothing) Then
                Me.CheckGameServerPortsOperationCompleted = AddressOf Me.OnCheckGameServerPortsOperationCompleted
            End If
            ' Posts the cached CheckGameServerPorts callback when the call completes.
            Me.InvokeAsync("CheckGameServerPorts", New Object() {gameId, ipAddress, port}, Me.CheckGameServerPortsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckGameServerPortsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckGameServerPortsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw Results array to CheckGameServerPortsCompletedEventArgs, which
                ' carries the Boolean answer.
                RaiseEvent CheckGameServerPortsCompleted(Me, New CheckGameServerPortsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns nothing, so only an exception from Invoke signals
        ''' failure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/ConfigureGameAccount", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfigureGameAccount()
            ' New Object(-1) {} is an empty array (upper bound -1), so the request wrapper element
            ' has no children.
            Me.Invoke("ConfigureGameAccount", New Object(-1) {})
        End Sub
        
        Public Overloads Sub ConfigureGameAccountAsync()
            Me.ConfigureGameAccountAsync(Nothing)
        End Sub
        
        Public Overloads Sub ConfigureGameAccountAsync(ByVal userState As Object)
            If (Me.ConfigureGameAccountOperationCompleted Is Nothing) Then
                Me.ConfigureGameAccountOperationCompleted = AddressOf Me.OnConfigureGameAccountOperationCompleted
            End If
            ' The same empty argument array is sent in the asynchronous form.
            Me.InvokeAsync("ConfigureGameAccount", New Object(-1) {}, Me.ConfigureGameAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfigureGameAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfigureGameAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConfigureGameAccountCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the account, password and rootDirectory strings in that order; a Nothing argument
        ''' is passed on to the serializer unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/ConfigureCustomGameAccount", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfigureCustomGameAccount(ByVal account As String, ByVal password As String, ByVal rootDirectory As String)
            ' The argument order must match the parameter order, because Invoke maps the array
            ' onto the parameters by position.
            Me.Invoke("ConfigureCustomGameAccount", New Object() {account, password, rootDirectory})
        End Sub
        
        Public Overloads Sub ConfigureCustomGameAccountAsync(ByVal account As String, ByVal password As String, ByVal rootDirectory As String)
            Me.ConfigureCustomGameAccountAsync(account, password, rootDirectory, Nothing)
        End Sub
        
        Public Overloads Sub ConfigureCustomGameAccountAsync(ByVal account As String, ByVal password As String, ByVal rootDirectory As String, ByVal userState As Object)
            If (Me.ConfigureCustomGameAccountOperationCompleted Is Nothing) Then
                Me.ConfigureCustomGameAccountOperationCompleted = AddressOf Me.OnConfigureCustomGameAccountOperationCompleted
            End If
            ' The strings are captured in the argument array when this call is made, so the
            ' caller's later changes to its own variables do not affect the request.
            Me.InvokeAsync("ConfigureCustomGameAccount", New Object() {account, password, rootDirectory}, Me.ConfigureCustomGameAccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfigureCustomGameAccountOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfigureCustomGameAccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Void operation, so handlers see only Error, Cancelled and UserState.
                RaiseEvent ConfigureCustomGameAccountCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action string is split across two lines with &amp; _; being a constant
        ''' concatenation, the attribute still receives one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/UpdateVariableValuesInConfigFi"& _ 
            "le", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateVariableValuesInConfigFile(ByVal serviceId As Integer, ByVal fileId As Integer)
            ' Sends serviceId and fileId; there is no result to read.
            Me.Invoke("UpdateVariableValuesInConfigFile", New Object() {serviceId, fileId})
        End Sub
        
        Public Overloads Sub UpdateVariableValuesInConfigFileAsync(ByVal serviceId As Integer, ByVal fileId As Integer)
            Me.UpdateVariableValuesInConfigFileAsync(serviceId, fileId, Nothing)
        End Sub
        
        Public Overloads Sub UpdateVariableValuesInConfigFileAsync(ByVal serviceId As Integer, ByVal fileId As Integer, ByVal userState As Object)
            If (Me.UpdateVariableValuesInConfigFileOperationCompleted Is Nothing) Then
                Me.UpdateVariableValuesInConfigFileOperationCompleted = AddressOf Me.OnUpdateVariableValuesInConfigFileOperationCompleted
            End If
            ' Uses the callback field cached for this operation alone.
            Me.InvokeAsync("UpdateVariableValuesInConfigFile", New Object() {serviceId, fileId}, Me.UpdateVariableValuesInConfigFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateVariableValuesInConfigFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateVariableValuesInConfigFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateVariableValuesInConfigFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The one-parameter form keeps the default message name, CreateDefaultGameConfigs, and the
        ''' request element is named the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/CreateDefaultGameConfigs", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateDefaultGameConfigs(ByVal serviceId As Integer)
            ' This name selects the one-parameter operation; the two-parameter overload below must
            ' use its own message name.
            Me.Invoke("CreateDefaultGameConfigs", New Object() {serviceId})
        End Sub
        
        Public Overloads Sub CreateDefaultGameConfigsAsync(ByVal serviceId As Integer)
            ' Delegates with Nothing as userState.
            Me.CreateDefaultGameConfigsAsync(serviceId, Nothing)
        End Sub
        
        Public Overloads Sub CreateDefaultGameConfigsAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.CreateDefaultGameConfigsOperationCompleted Is Nothing) Then
                Me.CreateDefaultGameConfigsOperationCompleted = AddressOf Me.OnCreateDefaultGameConfigsOperationCompleted
            End If
            Me.InvokeAsync("CreateDefaultGameConfigs", New Object() {serviceId}, Me.CreateDefaultGameConfigsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDefaultGameConfigsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDefaultGameConfigsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Void result: only the status fields reach the handler.
                RaiseEvent CreateDefaultGameConfigsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both overloads share the .NET name CreateDefaultGameConfigs, so MessageName gives this
        ''' one the distinct name CreateDefaultGameConfigs1. On the wire, however, the request
        ''' element is CreateDefaultGameConfigsWithOverwrite and the response element is
        ''' CreateDefaultGameConfigsWithOverwriteResponse, as the attribute sets explicitly.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="CreateDefaultGameConfigs1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/CreateDefaultGameConfigsWith"& _ 
            "Overwrite", RequestElementName:="CreateDefaultGameConfigsWithOverwrite", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseElementName:="CreateDefaultGameConfigsWithOverwriteResponse", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateDefaultGameConfigs(ByVal serviceId As Integer, ByVal overwrite As Boolean)
            ' Invoke selects the operation by message name, so this string must read
            ' CreateDefaultGameConfigs1, not the wire name or the .NET method name.
            Me.Invoke("CreateDefaultGameConfigs1", New Object() {serviceId, overwrite})
        End Sub
        
        ''' <summary>
        ''' The Async pair carries the message name CreateDefaultGameConfigs1, so it cannot be
        ''' confused with the one-parameter Async pair.
        ''' </summary>
        Public Overloads Sub CreateDefaultGameConfigs1Async(ByVal serviceId As Integer, ByVal overwrite As Boolean)
            Me.CreateDefaultGameConfigs1Async(serviceId, overwrite, Nothing)
        End Sub
        
        Public Overloads Sub CreateDefaultGameConfigs1Async(ByVal serviceId As Integer, ByVal overwrite As Boolean, ByVal userState As Object)
            If (Me.CreateDefaultGameConfigs1OperationCompleted Is Nothing) Then
                Me.CreateDefaultGameConfigs1OperationCompleted = AddressOf Me.OnCreateDefaultGameConfigs1OperationCompleted
            End If
            ' serviceId and overwrite are sent in this order under the WithOverwrite request
            ' element.
            Me.InvokeAsync("CreateDefaultGameConfigs1", New Object() {serviceId, overwrite}, Me.CreateDefaultGameConfigs1OperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateDefaultGameConfigs1OperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateDefaultGameConfigs1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event of this overload only, so handlers attached to
                ' CreateDefaultGameConfigsCompleted never see these calls.
                RaiseEvent CreateDefaultGameConfigs1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another split SOAP action; the attribute receives the joined string
        ''' UpdateConfigFileVariableValues.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/UpdateConfigFileVariableValu"& _ 
            "es", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateConfigFileVariableValues(ByVal serviceId As Integer)
            ' Sends only serviceId.
            Me.Invoke("UpdateConfigFileVariableValues", New Object() {serviceId})
        End Sub
        
        Public Overloads Sub UpdateConfigFileVariableValuesAsync(ByVal serviceId As Integer)
            Me.UpdateConfigFileVariableValuesAsync(serviceId, Nothing)
        End Sub
        
        Public Overloads Sub UpdateConfigFileVariableValuesAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.UpdateConfigFileVariableValuesOperationCompleted Is Nothing) Then
                Me.UpdateConfigFileVariableValuesOperationCompleted = AddressOf Me.OnUpdateConfigFileVariableValuesOperationCompleted
            End If
            ' Returns at once; completion comes through the cached callback.
            Me.InvokeAsync("UpdateConfigFileVariableValues", New Object() {serviceId}, Me.UpdateConfigFileVariableValuesOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateConfigFileVariableValuesOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateConfigFileVariableValuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateConfigFileVariableValuesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an Integer array built from the response; the two flags are sent as Boolean
        ''' elements in parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/GetAvailableGameAndVoiceSer"& _ 
            "vers", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvailableGameAndVoiceServers(ByVal includeDownloadable As Boolean, ByVal includeHidden As Boolean) As Integer()
            ' Element zero holds the deserialized array.
            Dim results() As Object = Me.Invoke("GetAvailableGameAndVoiceServers", New Object() {includeDownloadable, includeHidden})
            ' The CType expects an Integer array in element zero; it is returned as is, without
            ' being copied.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetAvailableGameAndVoiceServersAsync(ByVal includeDownloadable As Boolean, ByVal includeHidden As Boolean)
            Me.GetAvailableGameAndVoiceServersAsync(includeDownloadable, includeHidden, Nothing)
        End Sub
        
        Public Overloads Sub GetAvailableGameAndVoiceServersAsync(ByVal includeDownloadable As Boolean, ByVal includeHidden As Boolean, ByVal userState As Object)
            If (Me.GetAvailableGameAndVoiceServersOperationCompleted Is Nothing) Then
                Me.GetAvailableGameAndVoiceServersOperationCompleted = AddressOf Me.OnGetAvailableGameAndVoiceServersOperationCompleted
            End If
            ' Both flags are captured in the argument array when the call is made.
            Me.InvokeAsync("GetAvailableGameAndVoiceServers", New Object() {includeDownloadable, includeHidden}, Me.GetAvailableGameAndVoiceServersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAvailableGameAndVoiceServersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAvailableGameAndVoiceServersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is handed to
                ' GetAvailableGameAndVoiceServersCompletedEventArgs for the handler.
                RaiseEvent GetAvailableGameAndVoiceServersCompleted(Me, New GetAvailableGameAndVoiceServersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Overloads the .NET name with an extra operatingSystem integer. MessageName makes it
        ''' GetAvailableGameAndVoiceServers1 for Invoke, while the wire elements are
        ''' ...WithOperatingSystem and ...WithOperatingSystemResponse.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAvailableGameAndVoiceServers1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/GetAvailableGameAndVoiceSer"& _ 
            "versWithOperatingSystem", RequestElementName:="GetAvailableGameAndVoiceServersWithOperatingSystem", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseElementName:="GetAvailableGameAndVoiceServersWithOperatingSystemResponse", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvailableGameAndVoiceServers(ByVal includeDownloadable As Boolean, ByVal includeHidden As Boolean, ByVal operatingSystem As Integer) As <System.Xml.Serialization.XmlArrayAttribute("GetAvailableGameAndVoiceServersWithOperatingSystemResult")> Integer()
            ' The message name GetAvailableGameAndVoiceServers1 is what selects this overload's
            ' mapping; the wire names come from the attribute.
            Dim results() As Object = Me.Invoke("GetAvailableGameAndVoiceServers1", New Object() {includeDownloadable, includeHidden, operatingSystem})
            ' The XmlArrayAttribute on the return type names the result element
            ' GetAvailableGameAndVoiceServersWithOperatingSystemResult, which is the element the
            ' deserializer reads to fill element zero.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetAvailableGameAndVoiceServers1Async(ByVal includeDownloadable As Boolean, ByVal includeHidden As Boolean, ByVal operatingSystem As Integer)
            Me.GetAvailableGameAndVoiceServers1Async(includeDownloadable, includeHidden, operatingSystem, Nothing)
        End Sub
        
        Public Overloads Sub GetAvailableGameAndVoiceServers1Async(ByVal includeDownloadable As Boolean, ByVal includeHidden As Boolean, ByVal operatingSystem As Integer, ByVal userState As Object)
            If (Me.GetAvailableGameAndVoiceServers1OperationCompleted Is Nothing) Then
                Me.GetAvailableGameAndVoiceServers1OperationCompleted = AddressOf Me.OnGetAvailableGameAndVoiceServers1OperationCompleted
            End If
            ' The operatingSystem value follows the two flags, matching the order of the
            ' parameters.
            Me.InvokeAsync("GetAvailableGameAndVoiceServers1", New Object() {includeDownloadable, includeHidden, operatingSystem}, Me.GetAvailableGameAndVoiceServers1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAvailableGameAndVoiceServers1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAvailableGameAndVoiceServers1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses GetAvailableGameAndVoiceServers1CompletedEventArgs, built from the raw
                ' Results array, not the args type of the two-parameter overload.
                RaiseEvent GetAvailableGameAndVoiceServers1Completed(Me, New GetAvailableGameAndVoiceServers1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action is split across two lines, and the attribute receives the joined
        ''' ConfigureGameAccountPermissions action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/ConfigureGameAccountPerm"& _ 
            "issions", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfigureGameAccountPermissions(ByVal account As String, ByVal rootDirectory As String)
            ' Sends account, then rootDirectory.
            Me.Invoke("ConfigureGameAccountPermissions", New Object() {account, rootDirectory})
        End Sub
        
        Public Overloads Sub ConfigureGameAccountPermissionsAsync(ByVal account As String, ByVal rootDirectory As String)
            Me.ConfigureGameAccountPermissionsAsync(account, rootDirectory, Nothing)
        End Sub
        
        Public Overloads Sub ConfigureGameAccountPermissionsAsync(ByVal account As String, ByVal rootDirectory As String, ByVal userState As Object)
            If (Me.ConfigureGameAccountPermissionsOperationCompleted Is Nothing) Then
                Me.ConfigureGameAccountPermissionsOperationCompleted = AddressOf Me.OnConfigureGameAccountPermissionsOperationCompleted
            End If
            ' Captures both strings in the argument array when the call is made.
            Me.InvokeAsync("ConfigureGameAccountPermissions", New Object() {account, rootDirectory}, Me.ConfigureGameAccountPermissionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfigureGameAccountPermissionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfigureGameAccountPermissionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConfigureGameAccountPermissionsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/PrepareSteamCmd", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub PrepareSteamCmd()
            ' Empty argument array, as for the other parameterless operations.
            Me.Invoke("PrepareSteamCmd", New Object(-1) {})
        End Sub
        
        Public Overloads Sub PrepareSteamCmdAsync()
            Me.PrepareSteamCmdAsync(Nothing)
        End Sub
        
        Public Overloads Sub PrepareSteamCmdAsync(ByVal userState As Object)
            If (Me.PrepareSteamCmdOperationCompleted Is Nothing) Then
                Me.PrepareSteamCmdOperationCompleted = AddressOf Me.OnPrepareSteamCmdOperationCompleted
            End If
            ' Parameterless asynchronous form; only userState tells concurrent calls apart.
            Me.InvokeAsync("PrepareSteamCmd", New Object(-1) {}, Me.PrepareSteamCmdOperationCompleted, userState)
        End Sub
        
        Private Sub OnPrepareSteamCmdOperationCompleted(ByVal arg As Object)
            If (Not (Me.PrepareSteamCmdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PrepareSteamCmdCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends user and password as plain string elements and expects an empty response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/RequestSteamGuardCode", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RequestSteamGuardCode(ByVal user As String, ByVal password As String)
            ' The order user, password must match the parameters.
            Me.Invoke("RequestSteamGuardCode", New Object() {user, password})
        End Sub
        
        Public Overloads Sub RequestSteamGuardCodeAsync(ByVal user As String, ByVal password As String)
            Me.RequestSteamGuardCodeAsync(user, password, Nothing)
        End Sub
        
        Public Overloads Sub RequestSteamGuardCodeAsync(ByVal user As String, ByVal password As String, ByVal userState As Object)
            If (Me.RequestSteamGuardCodeOperationCompleted Is Nothing) Then
                Me.RequestSteamGuardCodeOperationCompleted = AddressOf Me.OnRequestSteamGuardCodeOperationCompleted
            End If
            ' Captures both strings in the argument array when this call is made.
            Me.InvokeAsync("RequestSteamGuardCode", New Object() {user, password}, Me.RequestSteamGuardCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnRequestSteamGuardCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.RequestSteamGuardCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RequestSteamGuardCodeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Carries no MessageName, so Invoke knows this overload as ExecuteEventScripts. Its wire
        ''' elements, however, are ExecuteEventScriptsWithVars and its response, so the .NET name
        ''' and the wire name differ here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/ExecuteEventScriptsWithVars"& _ 
            "", RequestElementName:="ExecuteEventScriptsWithVars", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseElementName:="ExecuteEventScriptsWithVarsResponse", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ExecuteEventScripts(ByVal serviceId As Integer, ByVal eventId As Integer, ByVal xmlVariables As String)
            ' xmlVariables is sent as a single string element; the service interprets its
            ' contents.
            Me.Invoke("ExecuteEventScripts", New Object() {serviceId, eventId, xmlVariables})
        End Sub
        
        Public Overloads Sub ExecuteEventScriptsAsync(ByVal serviceId As Integer, ByVal eventId As Integer, ByVal xmlVariables As String)
            Me.ExecuteEventScriptsAsync(serviceId, eventId, xmlVariables, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteEventScriptsAsync(ByVal serviceId As Integer, ByVal eventId As Integer, ByVal xmlVariables As String, ByVal userState As Object)
            If (Me.ExecuteEventScriptsOperationCompleted Is Nothing) Then
                Me.ExecuteEventScriptsOperationCompleted = AddressOf Me.OnExecuteEventScriptsOperationCompleted
            End If
            ' Starts the three-argument form; completion raises ExecuteEventScriptsCompleted.
            Me.InvokeAsync("ExecuteEventScripts", New Object() {serviceId, eventId, xmlVariables}, Me.ExecuteEventScriptsOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteEventScriptsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteEventScriptsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteEventScriptsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The names are crossed: this two-parameter overload has message name ExecuteEventScripts1
        ''' but uses the wire elements ExecuteEventScripts and ExecuteEventScriptsResponse. A change
        ''' to either naming has to keep the message name and the wire names as they are paired
        ''' here.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="ExecuteEventScripts1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/ExecuteEventScripts", RequestElementName:="ExecuteEventScripts", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseElementName:="ExecuteEventScriptsResponse", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ExecuteEventScripts(ByVal serviceId As Integer, ByVal eventId As Integer)
            ' Must pass ExecuteEventScripts1; the name ExecuteEventScripts would select the
            ' three-parameter mapping with the WithVars elements.
            Me.Invoke("ExecuteEventScripts1", New Object() {serviceId, eventId})
        End Sub
        
        Public Overloads Sub ExecuteEventScripts1Async(ByVal serviceId As Integer, ByVal eventId As Integer)
            Me.ExecuteEventScripts1Async(serviceId, eventId, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteEventScripts1Async(ByVal serviceId As Integer, ByVal eventId As Integer, ByVal userState As Object)
            If (Me.ExecuteEventScripts1OperationCompleted Is Nothing) Then
                Me.ExecuteEventScripts1OperationCompleted = AddressOf Me.OnExecuteEventScripts1OperationCompleted
            End If
            ' Sends serviceId and eventId only.
            Me.InvokeAsync("ExecuteEventScripts1", New Object() {serviceId, eventId}, Me.ExecuteEventScripts1OperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteEventScripts1OperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteEventScripts1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises ExecuteEventScripts1Completed, separate from the three-parameter
                ' overload's event.
                RaiseEvent ExecuteEventScripts1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single string for the given userId and serverId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/GetVirtualDirectories", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVirtualDirectories(ByVal userId As Integer, ByVal serverId As Integer) As String
            Dim results() As Object = Me.Invoke("GetVirtualDirectories", New Object() {userId, serverId})
            ' Element zero is converted to String; this line does not replace a Nothing with an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVirtualDirectoriesAsync(ByVal userId As Integer, ByVal serverId As Integer)
            Me.GetVirtualDirectoriesAsync(userId, serverId, Nothing)
        End Sub
        
        Public Overloads Sub GetVirtualDirectoriesAsync(ByVal userId As Integer, ByVal serverId As Integer, ByVal userState As Object)
            If (Me.GetVirtualDirectoriesOperationCompleted Is Nothing) Then
                Me.GetVirtualDirectoriesOperationCompleted = AddressOf Me.OnGetVirtualDirectoriesOperationCompleted
            End If
            ' Returns at once, and the string result arrives through the completed event.
            Me.InvokeAsync("GetVirtualDirectories", New Object() {userId, serverId}, Me.GetVirtualDirectoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVirtualDirectoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVirtualDirectoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array goes to GetVirtualDirectoriesCompletedEventArgs, which
                ' holds the string for the handler.
                RaiseEvent GetVirtualDirectoriesCompleted(Me, New GetVirtualDirectoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless void operation, like PrepareSteamCmd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/ServerUtilities/InitializeWebService", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InitializeWebService()
            ' Empty argument array.
            Me.Invoke("InitializeWebService", New Object(-1) {})
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync()
            Me.InitializeWebServiceAsync(Nothing)
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync(ByVal userState As Object)
            If (Me.InitializeWebServiceOperationCompleted Is Nothing) Then
                Me.InitializeWebServiceOperationCompleted = AddressOf Me.OnInitializeWebServiceOperationCompleted
            End If
            ' Starts the call and returns immediately.
            Me.InvokeAsync("InitializeWebService", New Object(-1) {}, Me.InitializeWebServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeWebServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeWebServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only status fields and userState are passed on.
                RaiseEvent InitializeWebServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending asynchronous call started with the
        ''' same userState; that call's completion then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is localhost, compared case-insensitively, and
        ''' its port is 1024 or higher. The constructor and the Url setter both depend on this test.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False here, before it reaches the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, and the
            ' exception reaches whoever set Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Uri.Port fills in the scheme's default port. A localhost URL on port 8080 passes
            ' (8080 is at least 1024), while a plain http localhost URL reports port 80 and fails,
            ' as does any other host name.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
