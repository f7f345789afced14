' Client proxy that sends firewall and port-mapping requests as SOAP calls over HTTP, each
' available as a blocking call or an asynchronous one. Every operation has three parts that work
' together: a blocking method that calls Invoke, a pair of Async methods that call InvokeAsync
' with a cached callback, and a private handler that turns the finished call into a public
' Completed event. The constructor reads the endpoint from application settings. The shadowed Url
' and UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly flag, so
' default credentials follow the address until a caller sets them directly. No operation returns a
' value.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Firewall
    
    ''' <summary>
    ''' SOAP binding for all operations below. Because the class inherits SoapHttpClientProtocol,
    ''' serialization, HTTP transport and async bookkeeping come from the base class, and each
    ''' instance talks to the single endpoint held in Url.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FirewallSoap", [Namespace]:="http://www.gamepanel.example/Monitor/Standard/Firewall")>  _
    Public Class Firewall
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callbacks, one per operation, start as Nothing. Each is created on the first
        ''' async call of its operation and reused for every later call, so no new delegate is built
        ''' each time.
        ''' </summary>
        Private WindowsFirewallAddAllowedProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WindowsFirewallAddAllowedProgram1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private WindowsFirewallBanIpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IpTablesBanIpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WindowsFirewallRemoveAllowedProgramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uPnPCreatePortMapOperationCompleted As System.Threading.SendOrPostCallback
        
        Private uPnPDeletePortMapOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeWebServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has assigned UseDefaultCredentials, or when the configured address
        ''' was not local at construction. While it is False, the Url setter may switch default
        ''' credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The address comes from application settings rather than from the caller, and it is
            ' stored through the shadowed Url setter below.
            Me.Url = My.MySettings.Default.SolneZa_SDK_Web_References_Firewall_Firewall
            ' A local address gets default credentials, and the flag is then reset to False. The
            ' reset is needed because the UseDefaultCredentials setter has just marked the value
            ' as explicit, and leaving it True would stop a later move to a remote Url from
            ' turning those credentials back off. A URL that System.Uri cannot parse as absolute
            ' throws here, so construction fails.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting address the flag is True from the start. Nothing in
                ' this class sets it back to False, so the Url setter never changes credentials
                ' for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it. This logic therefore runs only
        ''' when the proxy is used through a Firewall reference, while code holding it as
        ''' SoapHttpClientProtocol reaches MyBase.Url directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three conditions hold: the current
                ' address is local, the caller never chose credentials, and the new address is not
                ' local. For example, moving from the accepted host on port 8080 to any address on
                ' port 80 clears them, while moving between two local ports above 1024 leaves them
                ' on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, marks credentials as chosen by the caller and
        ''' freezes them against later Url changes.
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
        ''' The events carry only error, cancellation and userState, because none of the operations
        ''' returns data. Handlers must read e.Error, since a failed async call reports its
        ''' exception there instead of throwing.
        ''' </summary>
        Public Event WindowsFirewallAddAllowedProgramCompleted As WindowsFirewallAddAllowedProgramCompletedEventHandler
        
        Public Event WindowsFirewallAddAllowedProgram1Completed As WindowsFirewallAddAllowedProgram1CompletedEventHandler
        
        Public Event WindowsFirewallBanIpsCompleted As WindowsFirewallBanIpsCompletedEventHandler
        
        Public Event IpTablesBanIpsCompleted As IpTablesBanIpsCompletedEventHandler
        
        Public Event WindowsFirewallRemoveAllowedProgramCompleted As WindowsFirewallRemoveAllowedProgramCompletedEventHandler
        
        Public Event uPnPCreatePortMapCompleted As uPnPCreatePortMapCompletedEventHandler
        
        Public Event uPnPDeletePortMapCompleted As uPnPDeletePortMapCompletedEventHandler
        
        Public Event InitializeWebServiceCompleted As InitializeWebServiceCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call: Invoke serializes the arguments, waits for the response, and throws on a
        ''' SOAP fault or a transport error. The object array is matched to this method's parameters
        ''' by position, so its order must follow the signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/WindowsFirewallAddAllowedProgram", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub WindowsFirewallAddAllowedProgram(ByVal exe As String)
            Me.Invoke(Mc.a(-1576528860), New Object() {exe})
        End Sub
        
        ''' <summary>
        ''' Starts the call with no userState, so the Completed event's UserState is Nothing.
        ''' </summary>
        Public Overloads Sub WindowsFirewallAddAllowedProgramAsync(ByVal exe As String)
            Me.WindowsFirewallAddAllowedProgramAsync(exe, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. InvokeAsync runs the request and later calls the cached callback, which
        ''' raises WindowsFirewallAddAllowedProgramCompleted. userState comes back unchanged in the
        ''' event args and is the key CancelAsync uses, so each outstanding call should get its own
        ''' object.
        ''' </summary>
        Public Overloads Sub WindowsFirewallAddAllowedProgramAsync(ByVal exe As String, ByVal userState As Object)
            If (Me.WindowsFirewallAddAllowedProgramOperationCompleted Is Nothing) Then
                Me.WindowsFirewallAddAllowedProgramOperationCompleted = AddressOf Me.OnWindowsFirewallAddAllowedProgramOperationCompleted
            End If
            Me.InvokeAsync(Mc.a(-1576528860), New Object() {exe}, Me.WindowsFirewallAddAllowedProgramOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' VB keeps an event's handlers in a hidden field named after the event plus "Event", and
        ''' checking that field for Nothing skips building args when no handler is attached. The arg
        ''' is the base class's InvokeCompletedEventArgs, and its Results are dropped because the
        ''' operation returns nothing.
        ''' </summary>
        Private Sub OnWindowsFirewallAddAllowedProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.WindowsFirewallAddAllowedProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WindowsFirewallAddAllowedProgramCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Second overload of the same name. WebMethod MessageName gives it the distinct name
        ''' WindowsFirewallAddAllowedProgram1, which its async methods, callback field and event
        ''' also use, while the SOAP action and request element use the WithTitle form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/WindowsFirewallAddAllowedProgramWith"& _ 
            "Title", RequestElementName:="WindowsFirewallAddAllowedProgramWithTitle", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseElementName:="WindowsFirewallAddAllowedProgramWithTitleResponse", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.WebMethodAttribute(MessageName:="WindowsFirewallAddAllowedProgram1")>  _
        Public Overloads Sub WindowsFirewallAddAllowedProgram(ByVal exe As String, ByVal title As String)
            Me.Invoke(Mc.a(-1576528893), New Object() {exe, title})
        End Sub
        
        ''' <summary>
        ''' Passes exe and title in that order, matching the two-parameter blocking overload.
        ''' </summary>
        Public Overloads Sub WindowsFirewallAddAllowedProgram1Async(ByVal exe As String, ByVal title As String)
            Me.WindowsFirewallAddAllowedProgram1Async(exe, title, Nothing)
        End Sub
        
        Public Overloads Sub WindowsFirewallAddAllowedProgram1Async(ByVal exe As String, ByVal title As String, ByVal userState As Object)
            If (Me.WindowsFirewallAddAllowedProgram1OperationCompleted Is Nothing) Then
                Me.WindowsFirewallAddAllowedProgram1OperationCompleted = AddressOf Me.OnWindowsFirewallAddAllowedProgram1OperationCompleted
            End If
            Me.InvokeAsync(Mc.a(-1576528893), New Object() {exe, title}, Me.WindowsFirewallAddAllowedProgram1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the single-argument handler but raises the "1" event, so a handler attached to
        ''' one overload's event never sees the other's completions.
        ''' </summary>
        Private Sub OnWindowsFirewallAddAllowedProgram1OperationCompleted(ByVal arg As Object)
            If (Not (Me.WindowsFirewallAddAllowedProgram1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WindowsFirewallAddAllowedProgram1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends title, the ips array and the append flag. ips travels as a serialized string
        ''' array, and the three values must stay in signature order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/WindowsFirewallBanIps", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WindowsFirewallBanIps(ByVal title As String, ByVal ips() As String, ByVal append As Boolean)
            Me.Invoke(Mc.a(-1576528789), New Object() {title, ips, append})
        End Sub
        
        Public Overloads Sub WindowsFirewallBanIpsAsync(ByVal title As String, ByVal ips() As String, ByVal append As Boolean)
            Me.WindowsFirewallBanIpsAsync(title, ips, append, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other async methods: the callback is created once, then InvokeAsync
        ''' receives all three values plus userState.
        ''' </summary>
        Public Overloads Sub WindowsFirewallBanIpsAsync(ByVal title As String, ByVal ips() As String, ByVal append As Boolean, ByVal userState As Object)
            If (Me.WindowsFirewallBanIpsOperationCompleted Is Nothing) Then
                Me.WindowsFirewallBanIpsOperationCompleted = AddressOf Me.OnWindowsFirewallBanIpsOperationCompleted
            End If
            Me.InvokeAsync(Mc.a(-1576528789), New Object() {title, ips, append}, Me.WindowsFirewallBanIpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnWindowsFirewallBanIpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.WindowsFirewallBanIpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WindowsFirewallBanIpsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like WindowsFirewallBanIps with an extra permanent flag. The four values go into the
        ''' object array in signature order, with the Boolean values boxed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/IpTablesBanIps", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub IpTablesBanIps(ByVal comment As String, ByVal ips() As String, ByVal append As Boolean, ByVal permanent As Boolean)
            Me.Invoke(Mc.a(-1576528817), New Object() {comment, ips, append, permanent})
        End Sub
        
        Public Overloads Sub IpTablesBanIpsAsync(ByVal comment As String, ByVal ips() As String, ByVal append As Boolean, ByVal permanent As Boolean)
            Me.IpTablesBanIpsAsync(comment, ips, append, permanent, Nothing)
        End Sub
        
        Public Overloads Sub IpTablesBanIpsAsync(ByVal comment As String, ByVal ips() As String, ByVal append As Boolean, ByVal permanent As Boolean, ByVal userState As Object)
            If (Me.IpTablesBanIpsOperationCompleted Is Nothing) Then
                Me.IpTablesBanIpsOperationCompleted = AddressOf Me.OnIpTablesBanIpsOperationCompleted
            End If
            Me.InvokeAsync(Mc.a(-1576528817), New Object() {comment, ips, append, permanent}, Me.IpTablesBanIpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnIpTablesBanIpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.IpTablesBanIpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IpTablesBanIpsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Removal takes only exe; this proxy has no title variant for it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/WindowsFirewallRemoveAllowedProgram", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WindowsFirewallRemoveAllowedProgram(ByVal exe As String)
            Me.Invoke(Mc.a(-1576528988), New Object() {exe})
        End Sub
        
        Public Overloads Sub WindowsFirewallRemoveAllowedProgramAsync(ByVal exe As String)
            Me.WindowsFirewallRemoveAllowedProgramAsync(exe, Nothing)
        End Sub
        
        Public Overloads Sub WindowsFirewallRemoveAllowedProgramAsync(ByVal exe As String, ByVal userState As Object)
            If (Me.WindowsFirewallRemoveAllowedProgramOperationCompleted Is Nothing) Then
                Me.WindowsFirewallRemoveAllowedProgramOperationCompleted = AddressOf Me.OnWindowsFirewallRemoveAllowedProgramOperationCompleted
            End If
            Me.InvokeAsync(Mc.a(-1576528988), New Object() {exe}, Me.WindowsFirewallRemoveAllowedProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnWindowsFirewallRemoveAllowedProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.WindowsFirewallRemoveAllowedProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WindowsFirewallRemoveAllowedProgramCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' port and protocol are boxed into the array and serialized as they are. No range check
        ''' happens on this side, so any Integer value reaches the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/uPnPCreatePortMap", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub uPnPCreatePortMap(ByVal port As Integer, ByVal [protocol] As IpProtocol)
            Me.Invoke(Mc.a(-1576529010), New Object() {port, [protocol]})
        End Sub
        
        Public Overloads Sub uPnPCreatePortMapAsync(ByVal port As Integer, ByVal [protocol] As IpProtocol)
            Me.uPnPCreatePortMapAsync(port, [protocol], Nothing)
        End Sub
        
        Public Overloads Sub uPnPCreatePortMapAsync(ByVal port As Integer, ByVal [protocol] As IpProtocol, ByVal userState As Object)
            If (Me.uPnPCreatePortMapOperationCompleted Is Nothing) Then
                Me.uPnPCreatePortMapOperationCompleted = AddressOf Me.OnuPnPCreatePortMapOperationCompleted
            End If
            Me.InvokeAsync(Mc.a(-1576529010), New Object() {port, [protocol]}, Me.uPnPCreatePortMapOperationCompleted, userState)
        End Sub
        
        Private Sub OnuPnPCreatePortMapOperationCompleted(ByVal arg As Object)
            If (Not (Me.uPnPCreatePortMapCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uPnPCreatePortMapCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same port and protocol pair as uPnPCreatePortMap.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/uPnPDeletePortMap", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub uPnPDeletePortMap(ByVal port As Integer, ByVal [protocol] As IpProtocol)
            Me.Invoke(Mc.a(-1576528922), New Object() {port, [protocol]})
        End Sub
        
        Public Overloads Sub uPnPDeletePortMapAsync(ByVal port As Integer, ByVal [protocol] As IpProtocol)
            Me.uPnPDeletePortMapAsync(port, [protocol], Nothing)
        End Sub
        
        Public Overloads Sub uPnPDeletePortMapAsync(ByVal port As Integer, ByVal [protocol] As IpProtocol, ByVal userState As Object)
            If (Me.uPnPDeletePortMapOperationCompleted Is Nothing) Then
                Me.uPnPDeletePortMapOperationCompleted = AddressOf Me.OnuPnPDeletePortMapOperationCompleted
            End If
            Me.InvokeAsync(Mc.a(-1576528922), New Object() {port, [protocol]}, Me.uPnPDeletePortMapOperationCompleted, userState)
        End Sub
        
        Private Sub OnuPnPDeletePortMapOperationCompleted(ByVal arg As Object)
            If (Not (Me.uPnPDeletePortMapCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent uPnPDeletePortMapCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments. New Object(-1) {} is a zero-length array, because a VB array bound
        ''' gives the upper index and -1 means no elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.gamepanel.example/Monitor/Standard/Firewall/InitializeWebService", RequestNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", ResponseNamespace:="http://www.gamepanel.example/Monitor/Standard/Firewall", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InitializeWebService()
            Me.Invoke(Mc.a(-1576528655), New Object(-1) {})
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync()
            Me.InitializeWebServiceAsync(Nothing)
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync(ByVal userState As Object)
            If (Me.InitializeWebServiceOperationCompleted Is Nothing) Then
                Me.InitializeWebServiceOperationCompleted = AddressOf Me.OnInitializeWebServiceOperationCompleted
            End If
            ' The same empty argument array is used for the async form.
            Me.InvokeAsync(Mc.a(-1576528655), New Object(-1) {}, Me.InitializeWebServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeWebServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeWebServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InitializeWebServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the outstanding async call whose userState
        ''' matches. That call's Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as local when its port is 1024 or higher and its host equals, ignoring
        ''' case, the value of Mc.a(-1576528684); Nothing returns False before any parsing. A URL
        ''' without an explicit port takes the scheme default (80 for http), so it is never local
        ''' even with a matching host, while the same host on port 8080 is. A relative or malformed
        ''' URL makes New Uri throw instead of returning False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, Mc.a(-1576528684),System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            Else
                Return false
            End If
        End Function
    End Class
    
    ''' <summary>
    ''' Delegate types for the Completed events. All share the AsyncCompletedEventArgs signature, so
    ''' one handler method can be attached to several events and tell calls apart by e.UserState.
    ''' </summary>
    Public Delegate Sub WindowsFirewallAddAllowedProgramCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub WindowsFirewallAddAllowedProgram1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub WindowsFirewallBanIpsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub IpTablesBanIpsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub WindowsFirewallRemoveAllowedProgramCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub uPnPCreatePortMapCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub uPnPDeletePortMapCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    Public Delegate Sub InitializeWebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
End Namespace
