' Acts as a SOAP client for a remote service-management endpoint. Each local call becomes a
' document/literal SOAP request through the inherited SoapHttpClientProtocol. Every remote
' operation is offered in three parts: a blocking method that calls Invoke and casts the first
' returned value, an Async pair that calls InvokeAsync with a callback created on first use, and a
' private completion handler that wraps the outcome and raises the matching Completed event.
' Start, Stop and Restart each have three overloads, told apart on the wire by message name. The
' endpoint comes from application settings. The Url and UseDefaultCredentials properties share one
' flag that decides whether default credentials are withdrawn when the address moves off a local
' port.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServiceManager

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceManagerSoap", [Namespace]:="http://www.solneza.com/Monitor/Standard/ServiceManager")> _
    Public Class ServiceManager
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callbacks, one per remote operation. Each stays Nothing until the first Async
        ''' call of its operation stores a delegate to the matching private handler. Later Async
        ''' calls reuse that delegate instead of building a new one. InvokeAsync later hands the
        ''' delegate an InvokeCompletedEventArgs holding results, error, cancellation flag and user
        ''' state.
        ''' </summary>
        Private ExecuteOperationCompleted As System.Threading.SendOrPostCallback

        Private GetStatusOperationCompleted As System.Threading.SendOrPostCallback

        Private StartOperationCompleted As System.Threading.SendOrPostCallback

        Private Start1OperationCompleted As System.Threading.SendOrPostCallback

        Private Start2OperationCompleted As System.Threading.SendOrPostCallback

        Private StopOperationCompleted As System.Threading.SendOrPostCallback

        Private Stop1OperationCompleted As System.Threading.SendOrPostCallback

        Private Stop2OperationCompleted As System.Threading.SendOrPostCallback

        Private RestartOperationCompleted As System.Threading.SendOrPostCallback

        Private Restart1OperationCompleted As System.Threading.SendOrPostCallback

        Private Restart2OperationCompleted As System.Threading.SendOrPostCallback

        Private UninstallOperationCompleted As System.Threading.SendOrPostCallback

        Private InstallOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Operations that return nothing still get a callback field, so their Completed events can
        ''' report errors and cancellation.
        ''' </summary>
        Private WriteConsoleCommandOperationCompleted As System.Threading.SendOrPostCallback

        Private GetConsoleLogFileOperationCompleted As System.Threading.SendOrPostCallback

        Private UpdateVirtualServerAffinityOperationCompleted As System.Threading.SendOrPostCallback

        Private InitializeWebServiceOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once the credential choice is fixed: either a caller assigned
        ''' UseDefaultCredentials, or the constructor found a non-local endpoint. While False, the
        ''' Url setter may turn default credentials off when the address leaves a local port. Only
        ''' the constructor ever writes False here.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Reads the endpoint from application settings, then decides credentials from it. For
        ''' example, a settings URL of localhost on port 8080 turns default credentials on but
        ''' leaves them revocable. A URL on any other host fixes whatever the base class already
        ''' has.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter rather than writing the base
            ' property directly, so the credential rule also sees this first address.
            Me.Url = Global.SolneZa.SDK.Web.References.My.MySettings.Default.SolneZa_SDK_Web_References_ServiceManager_ServiceManager
            ' The comparison with true is the same as testing the Boolean directly. The branch
            ' depends only on the host-and-port rule in IsLocalFileSystemWebService.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which marks the
                ' flag True as a side effect.
                Me.UseDefaultCredentials = true
                ' Resetting the flag after the previous line is what keeps this automatic choice
                ' revocable by a later Url change. Swapping the two lines would leave the flag
                ' True, so default credentials would then survive a move to a remote host.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local first address the choice is fixed at once. Every later Url
                ' assignment then skips the credential branch.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadows the base Url so that changing the address can withdraw default credentials that
        ''' the constructor turned on automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, no caller has
                ' chosen credentials, and the new address is not local. Example: built with
                ' localhost on port 8080 (credentials on, flag False), then assigned a URL naming
                ' another host, gives credentials off. Assigning localhost on port 9000 instead
                ' keeps them on. Because of AndAlso, the new value is parsed only when the first
                ' two conditions are True.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The address changes only after the check, because the first condition has to
                ' read the old MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadows the base property only to record that a caller made a choice. Any assignment
        ''' counts, including False or the value already set.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After this, no code but the constructor sets the flag back to False. A caller's
                ' choice therefore holds for the rest of the object's life, whatever Url is
                ' assigned later.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Completed events, one per remote operation. Each is raised only by its private handler,
        ''' and only when at least one subscriber is attached. The handler runs through the callback
        ''' InvokeAsync posts back, using the synchronization context captured when the Async method
        ''' was called.
        ''' </summary>
        Public Event ExecuteCompleted As ExecuteCompletedEventHandler

        Public Event GetStatusCompleted As GetStatusCompletedEventHandler

        Public Event StartCompleted As StartCompletedEventHandler

        Public Event Start1Completed As Start1CompletedEventHandler

        Public Event Start2Completed As Start2CompletedEventHandler

        Public Event StopCompleted As StopCompletedEventHandler

        Public Event Stop1Completed As Stop1CompletedEventHandler

        Public Event Stop2Completed As Stop2CompletedEventHandler

        Public Event RestartCompleted As RestartCompletedEventHandler

        Public Event Restart1Completed As Restart1CompletedEventHandler

        Public Event Restart2Completed As Restart2CompletedEventHandler

        Public Event UninstallCompleted As UninstallCompletedEventHandler

        Public Event InstallCompleted As InstallCompletedEventHandler

        Public Event WriteConsoleCommandCompleted As WriteConsoleCommandCompletedEventHandler

        Public Event GetConsoleLogFileCompleted As GetConsoleLogFileCompletedEventHandler

        Public Event UpdateVirtualServerAffinityCompleted As UpdateVirtualServerAffinityCompletedEventHandler

        Public Event InitializeWebServiceCompleted As InitializeWebServiceCompletedEventHandler

        ''' <summary>
        ''' Sends user, password, working directory, executable, argument string and environment XML
        ''' as one wrapped request element, and returns the reply as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Execute", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Execute(ByVal user As String, ByVal password As String, ByVal workingDir As String, ByVal exe As String, ByVal args As String, ByVal environmentVarsXml As String) As Integer
            ' Invoke matches values to the method's parameters by position, so this array must
            ' list them in the order the signature declares. Invoke blocks until the reply
            ' arrives, and a SOAP fault surfaces as an exception here.
            Dim results() As Object = Me.Invoke("Execute", New Object() {user, password, workingDir, exe, args, environmentVarsXml})
            ' Slot 0 holds the deserialized return value. If that slot is Nothing, CType to
            ' Integer yields 0.
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Passes Nothing as the user state, so the Completed event reports Nothing in UserState.
        ''' </summary>
        Public Overloads Sub ExecuteAsync(ByVal user As String, ByVal password As String, ByVal workingDir As String, ByVal exe As String, ByVal args As String, ByVal environmentVarsXml As String)
            Me.ExecuteAsync(user, password, workingDir, exe, args, environmentVarsXml, Nothing)
        End Sub

        Public Overloads Sub ExecuteAsync(ByVal user As String, ByVal password As String, ByVal workingDir As String, ByVal exe As String, ByVal args As String, ByVal environmentVarsXml As String, ByVal userState As Object)
            ' Builds the delegate on the first call only. Concurrent Async calls after that share
            ' this one delegate and are told apart by their userState.
            If (Me.ExecuteOperationCompleted Is Nothing) Then
                Me.ExecuteOperationCompleted = AddressOf Me.OnExecuteOperationCompleted
            End If
            ' Returns without waiting. The outcome arrives later in OnExecuteOperationCompleted,
            ' carrying the same userState object.
            Me.InvokeAsync("Execute", New Object() {user, password, workingDir, exe, args, environmentVarsXml}, Me.ExecuteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the generic completion data into ExecuteCompletedEventArgs, copying Results,
        ''' Error, Cancelled and UserState unchanged. If nobody has subscribed, the method returns
        ''' without casting arg, and the outcome, error included, goes nowhere.
        ''' </summary>
        Private Sub OnExecuteOperationCompleted(ByVal arg As Object)
            ' ExecuteCompletedEvent is the hidden backing field Visual Basic declares for the
            ' ExecuteCompleted event. It is Nothing while there are no handlers.
            If (Not (Me.ExecuteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteCompleted(Me, New ExecuteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Asks for the state of one service by its integer id and returns a ServiceStatusInfo
        ''' object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/GetStatus", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStatus(ByVal serviceId As Integer) As ServiceStatusInfo
            ' The single id is wrapped in a one-element array because Invoke always takes the
            ' parameters as an object array.
            Dim results() As Object = Me.Invoke("GetStatus", New Object() {serviceId})
            ' A reference conversion, so a Nothing slot is returned as Nothing rather than raising
            ' an error.
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Overload without a user state. The event's UserState will be Nothing.
        ''' </summary>
        Public Overloads Sub GetStatusAsync(ByVal serviceId As Integer)
            Me.GetStatusAsync(serviceId, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy-delegate pattern as ExecuteAsync. The result later comes back as
        ''' GetStatusCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetStatusAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.GetStatusOperationCompleted Is Nothing) Then
                Me.GetStatusOperationCompleted = AddressOf Me.OnGetStatusOperationCompleted
            End If
            Me.InvokeAsync("GetStatus", New Object() {serviceId}, Me.GetStatusOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises GetStatusCompleted only when a handler is attached. The deserialized status
        ''' travels inside the Results array that the event-args object receives.
        ''' </summary>
        Private Sub OnGetStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStatusCompleted(Me, New GetStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' First of three Start overloads. With no MessageName, the SOAP action and element names
        ''' default to Start.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Start", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Overloads Function Start(ByVal serviceId As Integer) As ServiceStatusInfo
            ' The name passed to Invoke picks the overload whose attributes drive serialization.
            ' Here that is the default message name, Start.
            Dim results() As Object = Me.Invoke("Start", New Object() {serviceId})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Starts the one-argument Start call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub StartAsync(ByVal serviceId As Integer)
            Me.StartAsync(serviceId, Nothing)
        End Sub

        ''' <summary>
        ''' The Async names carry the message name (Start, Start1, Start2) because Async methods
        ''' cannot be told apart by the overloaded Start name alone.
        ''' </summary>
        Public Overloads Sub StartAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.StartOperationCompleted Is Nothing) Then
                Me.StartOperationCompleted = AddressOf Me.OnStartOperationCompleted
            End If
            Me.InvokeAsync("Start", New Object() {serviceId}, Me.StartOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the one-argument Start outcome for the StartCompleted event.
        ''' </summary>
        Private Sub OnStartOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartCompleted(Me, New StartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Second Start overload, adding a description. Its MessageName Start1 identifies it inside
        ''' this client, while the request element and SOAP action on the wire are Start2. Example:
        ''' Start(7, "nightly") calls Invoke("Start1", {7, "nightly"}), sends a Start2 element with
        ''' two children, and returns the value read from Start2Result in Start2Response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Start2", _
            RequestElementName:="Start2", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseElementName:="Start2Response", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="Start1")> _
        Public Overloads Function Start(ByVal serviceId As Integer, ByVal description As String) As <System.Xml.Serialization.XmlElementAttribute("Start2Result")> ServiceStatusInfo
            ' The string must equal this overload's MessageName, Start1. Passing the wire name
            ' Start2 would select the four-argument overload's metadata instead.
            Dim results() As Object = Me.Invoke("Start1", New Object() {serviceId, description})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Two-argument Start without a user state.
        ''' </summary>
        Public Overloads Sub Start1Async(ByVal serviceId As Integer, ByVal description As String)
            Me.Start1Async(serviceId, description, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own callback field, so Start1 completions never reach StartCompleted or
        ''' Start2Completed.
        ''' </summary>
        Public Overloads Sub Start1Async(ByVal serviceId As Integer, ByVal description As String, ByVal userState As Object)
            If (Me.Start1OperationCompleted Is Nothing) Then
                Me.Start1OperationCompleted = AddressOf Me.OnStart1OperationCompleted
            End If
            ' Same Start1 message name as the blocking call, so both paths send an identical
            ' request.
            Me.InvokeAsync("Start1", New Object() {serviceId, description}, Me.Start1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the two-argument Start outcome for Start1Completed.
        ''' </summary>
        Private Sub OnStart1OperationCompleted(ByVal arg As Object)
            If (Not (Me.Start1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Start1Completed(Me, New Start1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Third Start overload, also sending a user name and client IP string. Its message name
        ''' Start2 is one step behind its wire element Start3, the same shift as in the second
        ''' overload.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="Start2"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Start3", _
            RequestElementName:="Start3", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseElementName:="Start3Response", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Overloads Function Start(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String) As <System.Xml.Serialization.XmlElementAttribute("Start3Result")> ServiceStatusInfo
            ' Four values in declared order, sent under message name Start2 and read back from
            ' Start3Result.
            Dim results() As Object = Me.Invoke("Start2", New Object() {serviceId, description, userName, clientIP})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Four-argument Start without a user state.
        ''' </summary>
        Public Overloads Sub Start2Async(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String)
            Me.Start2Async(serviceId, description, userName, clientIP, Nothing)
        End Sub

        ''' <summary>
        ''' Creates the Start2 callback on first use, then starts the call without blocking.
        ''' </summary>
        Public Overloads Sub Start2Async(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String, ByVal userState As Object)
            If (Me.Start2OperationCompleted Is Nothing) Then
                Me.Start2OperationCompleted = AddressOf Me.OnStart2OperationCompleted
            End If
            Me.InvokeAsync("Start2", New Object() {serviceId, description, userName, clientIP}, Me.Start2OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the four-argument Start outcome for Start2Completed.
        ''' </summary>
        Private Sub OnStart2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Start2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Start2Completed(Me, New Start2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Stop is bracketed because it is a Visual Basic keyword. The one-argument form keeps the
        ''' default names, action and element both Stop.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Stop", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Overloads Function [Stop](ByVal serviceId As Integer) As ServiceStatusInfo
            ' The default message name Stop selects this one-argument overload.
            Dim results() As Object = Me.Invoke("Stop", New Object() {serviceId})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' One-argument Stop without a user state.
        ''' </summary>
        Public Overloads Sub StopAsync(ByVal serviceId As Integer)
            Me.StopAsync(serviceId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the Stop callback, then starts the request in the background.
        ''' </summary>
        Public Overloads Sub StopAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.StopOperationCompleted Is Nothing) Then
                Me.StopOperationCompleted = AddressOf Me.OnStopOperationCompleted
            End If
            Me.InvokeAsync("Stop", New Object() {serviceId}, Me.StopOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the one-argument Stop outcome for StopCompleted.
        ''' </summary>
        Private Sub OnStopOperationCompleted(ByVal arg As Object)
            If (Not (Me.StopCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StopCompleted(Me, New StopCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Second Stop overload, adding a description. It is known locally as Stop1 and on the wire
        ''' as Stop2, with the result read from Stop2Result.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="Stop1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Stop2", _
            RequestElementName:="Stop2", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseElementName:="Stop2Response", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Overloads Function [Stop](ByVal serviceId As Integer, ByVal description As String) As <System.Xml.Serialization.XmlElementAttribute("Stop2Result")> ServiceStatusInfo
            ' Must pass Stop1, the MessageName, so Invoke uses this overload's element names.
            Dim results() As Object = Me.Invoke("Stop1", New Object() {serviceId, description})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Two-argument Stop without a user state.
        ''' </summary>
        Public Overloads Sub Stop1Async(ByVal serviceId As Integer, ByVal description As String)
            Me.Stop1Async(serviceId, description, Nothing)
        End Sub

        ''' <summary>
        ''' Dedicated callback, so Stop1 completions surface only through Stop1Completed.
        ''' </summary>
        Public Overloads Sub Stop1Async(ByVal serviceId As Integer, ByVal description As String, ByVal userState As Object)
            If (Me.Stop1OperationCompleted Is Nothing) Then
                Me.Stop1OperationCompleted = AddressOf Me.OnStop1OperationCompleted
            End If
            Me.InvokeAsync("Stop1", New Object() {serviceId, description}, Me.Stop1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the two-argument Stop outcome for Stop1Completed.
        ''' </summary>
        Private Sub OnStop1OperationCompleted(ByVal arg As Object)
            If (Not (Me.Stop1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stop1Completed(Me, New Stop1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Third Stop overload, adding user name and client IP. It is known locally as Stop2 and
        ''' sent as Stop3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Stop3", _
            RequestElementName:="Stop3", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseElementName:="Stop3Response", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="Stop2")> _
        Public Overloads Function [Stop](ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String) As <System.Xml.Serialization.XmlElementAttribute("Stop3Result")> ServiceStatusInfo
            ' Message name Stop2 picks this four-argument overload. The reply is read from
            ' Stop3Result.
            Dim results() As Object = Me.Invoke("Stop2", New Object() {serviceId, description, userName, clientIP})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Four-argument Stop without a user state.
        ''' </summary>
        Public Overloads Sub Stop2Async(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String)
            Me.Stop2Async(serviceId, description, userName, clientIP, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the Stop2 callback before the background call.
        ''' </summary>
        Public Overloads Sub Stop2Async(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String, ByVal userState As Object)
            If (Me.Stop2OperationCompleted Is Nothing) Then
                Me.Stop2OperationCompleted = AddressOf Me.OnStop2OperationCompleted
            End If
            Me.InvokeAsync("Stop2", New Object() {serviceId, description, userName, clientIP}, Me.Stop2OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the four-argument Stop outcome for Stop2Completed.
        ''' </summary>
        Private Sub OnStop2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Stop2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Stop2Completed(Me, New Stop2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' First Restart overload, with default names Restart for both action and element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Restart", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Overloads Function Restart(ByVal serviceId As Integer) As ServiceStatusInfo
            ' The default message name Restart selects the one-argument overload.
            Dim results() As Object = Me.Invoke("Restart", New Object() {serviceId})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' One-argument Restart without a user state.
        ''' </summary>
        Public Overloads Sub RestartAsync(ByVal serviceId As Integer)
            Me.RestartAsync(serviceId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the Restart callback, then invokes asynchronously.
        ''' </summary>
        Public Overloads Sub RestartAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.RestartOperationCompleted Is Nothing) Then
                Me.RestartOperationCompleted = AddressOf Me.OnRestartOperationCompleted
            End If
            Me.InvokeAsync("Restart", New Object() {serviceId}, Me.RestartOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the one-argument Restart outcome for RestartCompleted.
        ''' </summary>
        Private Sub OnRestartOperationCompleted(ByVal arg As Object)
            If (Not (Me.RestartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RestartCompleted(Me, New RestartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Second Restart overload, adding a description. It is known locally as Restart1 and on
        ''' the wire as Restart2, with the result read from Restart2Result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Restart2", _
            RequestElementName:="Restart2", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseElementName:="Restart2Response", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="Restart1")> _
        Public Overloads Function Restart(ByVal serviceId As Integer, ByVal description As String) As <System.Xml.Serialization.XmlElementAttribute("Restart2Result")> ServiceStatusInfo
            ' Passing Restart1, not the wire name, keeps Invoke on this two-argument overload.
            Dim results() As Object = Me.Invoke("Restart1", New Object() {serviceId, description})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Two-argument Restart without a user state.
        ''' </summary>
        Public Overloads Sub Restart1Async(ByVal serviceId As Integer, ByVal description As String)
            Me.Restart1Async(serviceId, description, Nothing)
        End Sub

        ''' <summary>
        ''' Dedicated Restart1 callback, created once and reused.
        ''' </summary>
        Public Overloads Sub Restart1Async(ByVal serviceId As Integer, ByVal description As String, ByVal userState As Object)
            If (Me.Restart1OperationCompleted Is Nothing) Then
                Me.Restart1OperationCompleted = AddressOf Me.OnRestart1OperationCompleted
            End If
            Me.InvokeAsync("Restart1", New Object() {serviceId, description}, Me.Restart1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the two-argument Restart outcome for Restart1Completed.
        ''' </summary>
        Private Sub OnRestart1OperationCompleted(ByVal arg As Object)
            If (Not (Me.Restart1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Restart1Completed(Me, New Restart1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Third Restart overload, adding user name and client IP. It is known locally as Restart2
        ''' and sent as Restart3.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="Restart2"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Restart3", _
            RequestElementName:="Restart3", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseElementName:="Restart3Response", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Overloads Function Restart(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String) As <System.Xml.Serialization.XmlElementAttribute("Restart3Result")> ServiceStatusInfo
            ' Message name Restart2 selects this four-argument overload. The reply is read from
            ' Restart3Result.
            Dim results() As Object = Me.Invoke("Restart2", New Object() {serviceId, description, userName, clientIP})
            Return CType(results(0),ServiceStatusInfo)
        End Function

        ''' <summary>
        ''' Four-argument Restart without a user state.
        ''' </summary>
        Public Overloads Sub Restart2Async(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String)
            Me.Restart2Async(serviceId, description, userName, clientIP, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the Restart2 callback before the background call.
        ''' </summary>
        Public Overloads Sub Restart2Async(ByVal serviceId As Integer, ByVal description As String, ByVal userName As String, ByVal clientIP As String, ByVal userState As Object)
            If (Me.Restart2OperationCompleted Is Nothing) Then
                Me.Restart2OperationCompleted = AddressOf Me.OnRestart2OperationCompleted
            End If
            Me.InvokeAsync("Restart2", New Object() {serviceId, description, userName, clientIP}, Me.Restart2OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the four-argument Restart outcome for Restart2Completed.
        ''' </summary>
        Private Sub OnRestart2OperationCompleted(ByVal arg As Object)
            If (Not (Me.Restart2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Restart2Completed(Me, New Restart2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a service id and returns the Boolean the remote side replies with.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Uninstall", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Uninstall(ByVal serviceId As Integer) As Boolean
            Dim results() As Object = Me.Invoke("Uninstall", New Object() {serviceId})
            ' A Nothing slot converts to False, so a missing value reads the same as a False
            ' reply.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Uninstall without a user state.
        ''' </summary>
        Public Overloads Sub UninstallAsync(ByVal serviceId As Integer)
            Me.UninstallAsync(serviceId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the Uninstall callback, then invokes asynchronously.
        ''' </summary>
        Public Overloads Sub UninstallAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.UninstallOperationCompleted Is Nothing) Then
                Me.UninstallOperationCompleted = AddressOf Me.OnUninstallOperationCompleted
            End If
            Me.InvokeAsync("Uninstall", New Object() {serviceId}, Me.UninstallOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the Uninstall outcome, whose Boolean sits in Results, for UninstallCompleted.
        ''' </summary>
        Private Sub OnUninstallOperationCompleted(ByVal arg As Object)
            If (Not (Me.UninstallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UninstallCompleted(Me, New UninstallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Mirrors Uninstall: one service id in, one Boolean out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/Install", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function Install(ByVal serviceId As Integer) As Boolean
            Dim results() As Object = Me.Invoke("Install", New Object() {serviceId})
            ' Same conversion rule as Uninstall: Nothing becomes False.
            Return CType(results(0),Boolean)
        End Function

        ''' <summary>
        ''' Install without a user state.
        ''' </summary>
        Public Overloads Sub InstallAsync(ByVal serviceId As Integer)
            Me.InstallAsync(serviceId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the Install callback, then invokes asynchronously.
        ''' </summary>
        Public Overloads Sub InstallAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.InstallOperationCompleted Is Nothing) Then
                Me.InstallOperationCompleted = AddressOf Me.OnInstallOperationCompleted
            End If
            Me.InvokeAsync("Install", New Object() {serviceId}, Me.InstallOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the Install outcome for InstallCompleted.
        ''' </summary>
        Private Sub OnInstallOperationCompleted(ByVal arg As Object)
            If (Not (Me.InstallCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InstallCompleted(Me, New InstallCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a command string to one service and expects no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/WriteConsoleCommand", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub WriteConsoleCommand(ByVal serviceId As Integer, ByVal command As String)
            ' The returned array is discarded because the operation declares no result. A fault
            ' still raises an exception from Invoke.
            Me.Invoke("WriteConsoleCommand", New Object() {serviceId, command})
        End Sub

        ''' <summary>
        ''' WriteConsoleCommand without a user state.
        ''' </summary>
        Public Overloads Sub WriteConsoleCommandAsync(ByVal serviceId As Integer, ByVal command As String)
            Me.WriteConsoleCommandAsync(serviceId, command, Nothing)
        End Sub

        ''' <summary>
        ''' Even with no result, the callback is needed so failures and cancellation reach the
        ''' caller.
        ''' </summary>
        Public Overloads Sub WriteConsoleCommandAsync(ByVal serviceId As Integer, ByVal command As String, ByVal userState As Object)
            If (Me.WriteConsoleCommandOperationCompleted Is Nothing) Then
                Me.WriteConsoleCommandOperationCompleted = AddressOf Me.OnWriteConsoleCommandOperationCompleted
            End If
            Me.InvokeAsync("WriteConsoleCommand", New Object() {serviceId, command}, Me.WriteConsoleCommandOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds a plain AsyncCompletedEventArgs without Results, so subscribers see only Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Private Sub OnWriteConsoleCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.WriteConsoleCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WriteConsoleCommandCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches text for one service and returns it as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/GetConsoleLogFile", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetConsoleLogFile(ByVal serviceId As Integer) As String
            Dim results() As Object = Me.Invoke("GetConsoleLogFile", New Object() {serviceId})
            ' A String conversion, so a Nothing slot comes back as Nothing rather than an empty
            ' string.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' GetConsoleLogFile without a user state.
        ''' </summary>
        Public Overloads Sub GetConsoleLogFileAsync(ByVal serviceId As Integer)
            Me.GetConsoleLogFileAsync(serviceId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the GetConsoleLogFile callback, then invokes asynchronously.
        ''' </summary>
        Public Overloads Sub GetConsoleLogFileAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.GetConsoleLogFileOperationCompleted Is Nothing) Then
                Me.GetConsoleLogFileOperationCompleted = AddressOf Me.OnGetConsoleLogFileOperationCompleted
            End If
            Me.InvokeAsync("GetConsoleLogFile", New Object() {serviceId}, Me.GetConsoleLogFileOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the returned text inside GetConsoleLogFileCompletedEventArgs for
        ''' GetConsoleLogFileCompleted.
        ''' </summary>
        Private Sub OnGetConsoleLogFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConsoleLogFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConsoleLogFileCompleted(Me, New GetConsoleLogFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes a virtual-server id, not a service id, and returns nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/UpdateVirtualServerAffinity", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub UpdateVirtualServerAffinity(ByVal virtualServerId As Integer)
            ' The result array is ignored, since the operation has no return value.
            Me.Invoke("UpdateVirtualServerAffinity", New Object() {virtualServerId})
        End Sub

        ''' <summary>
        ''' UpdateVirtualServerAffinity without a user state.
        ''' </summary>
        Public Overloads Sub UpdateVirtualServerAffinityAsync(ByVal virtualServerId As Integer)
            Me.UpdateVirtualServerAffinityAsync(virtualServerId, Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the callback, then sends the virtual-server id asynchronously.
        ''' </summary>
        Public Overloads Sub UpdateVirtualServerAffinityAsync(ByVal virtualServerId As Integer, ByVal userState As Object)
            If (Me.UpdateVirtualServerAffinityOperationCompleted Is Nothing) Then
                Me.UpdateVirtualServerAffinityOperationCompleted = AddressOf Me.OnUpdateVirtualServerAffinityOperationCompleted
            End If
            Me.InvokeAsync("UpdateVirtualServerAffinity", New Object() {virtualServerId}, Me.UpdateVirtualServerAffinityOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Reports only error, cancellation and user state, since there is no result to carry.
        ''' </summary>
        Private Sub OnUpdateVirtualServerAffinityOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateVirtualServerAffinityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateVirtualServerAffinityCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Calls a parameterless remote operation that has no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServiceManager/InitializeWebService", _
            RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServiceManager", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub InitializeWebService()
            ' New Object(-1) {} has upper bound -1, which makes an empty array, so the request
            ' element is sent with no children.
            Me.Invoke("InitializeWebService", New Object(-1) {})
        End Sub

        ''' <summary>
        ''' InitializeWebService without a user state.
        ''' </summary>
        Public Overloads Sub InitializeWebServiceAsync()
            Me.InitializeWebServiceAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Lazily binds the callback, then sends the empty request asynchronously.
        ''' </summary>
        Public Overloads Sub InitializeWebServiceAsync(ByVal userState As Object)
            If (Me.InitializeWebServiceOperationCompleted Is Nothing) Then
                Me.InitializeWebServiceOperationCompleted = AddressOf Me.OnInitializeWebServiceOperationCompleted
            End If
            Me.InvokeAsync("InitializeWebService", New Object(-1) {}, Me.InitializeWebServiceOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Uses plain AsyncCompletedEventArgs, as this operation returns nothing.
        ''' </summary>
        Private Sub OnInitializeWebServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeWebServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeWebServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class, which cancels the pending call started with this same
        ''' userState object. Pass the exact object given to an Async method. The matching Completed
        ''' event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only when the URL's host is the text localhost, in any letter case, and its
        ''' port is 1024 or above. Example: localhost on port 8080 gives True. Plain http to
        ''' localhost uses the default port 80, so it gives False. A numeric loopback address also
        ''' gives False, because only the host text is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string return False before any parsing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException on a relative or malformed string.
            ' That exception escapes into the Url setter and the constructor, which both call this
            ' method.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port holds the scheme's default when the URL gives none, so an http URL without a
            ' port counts as 80 here and fails the 1024 test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
