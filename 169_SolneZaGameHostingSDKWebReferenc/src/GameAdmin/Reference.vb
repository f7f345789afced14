' Wraps a remote SOAP service for administering hosted game servers in a client proxy. Each remote
' operation is exposed as a blocking function that sends its arguments through the base class
' Invoke and casts the first returned object, plus a pair of Async methods that start the same
' call in the background. Completion flows from the base InvokeAsync into a cached callback per
' operation, then into an On...Completed handler that wraps the raw result array in a typed
' event-arguments class, whose Result property rethrows any failure. The Url and
' UseDefaultCredentials overrides share one flag, so credentials granted automatically to a local
' endpoint are withdrawn when the URL moves elsewhere, unless a caller set them on purpose.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace GameAdmin
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="GameAdminSoap", [Namespace]:="http://www.solneza.com/Monitor/GameHosting/GameAdmin")>  _
    Partial Public Class GameAdmin
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One cached completion callback per remote operation; each starts as Nothing, is filled
        ''' on the first Async call of that operation, and is then reused for every later call, so
        ''' repeated Async calls allocate no new delegate.
        ''' </summary>
        Private ExecuteRConCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQueryResultOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQueryResult1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetQueryWebResultOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubmitToGameTrackerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SubmitToGameTracker1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMinecraftVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeWebServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller (True) or turned on
        ''' automatically for a local endpoint (False); the Url setter reads it to decide whether
        ''' switching endpoints should clear the credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so it can differ per deployment;
            ' assigning through Me.Url runs the shadowing setter below before the credential
            ' decision is made.
            Me.Url = My.MySettings.Default.SolneZa_GameHosting_SDK_Web_References_GameAdmin_GameAdmin
            ' Example: a settings URL on host localhost with port 8080 passes the test (port at
            ' least 1024 and host matched), so the current user's default credentials are sent
            ' automatically; port 80 on the same host fails the port test and takes the Else
            ' branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Marks the credentials as automatic, so a later Url change to a non-local host
                ' may switch them off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the current credential setting is treated as deliberate,
                ' so the Url setter will not clear it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing endpoints can also undo the automatic local
        ''' credentials; a caller holding a reference typed as the base class reaches the base
        ''' property directly and bypasses this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold to clear credentials: the current URL is local,
                ' the credentials were set automatically rather than by a caller, and the new
                ' value is not local. Moving from a local endpoint on port 8080 to a remote host
                ' clears them; moving between two local endpoints keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property rather than Me.UseDefaultCredentials so the flag
                    ' stays False and the state still counts as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the old one has been examined above; swapping
                ' these steps would test the new value in place of the old one.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any explicit assignment, True or False, marks the
        ''' choice as deliberate and protects it from the Url setter.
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
        ''' Raised once per completed Async call of the matching operation; handlers receive the
        ''' userState passed to the Async call, which lets one handler tell concurrent calls apart.
        ''' </summary>
        Public Event ExecuteRConCommandCompleted As ExecuteRConCommandCompletedEventHandler
        
        Public Event GetQueryResultCompleted As GetQueryResultCompletedEventHandler
        
        Public Event GetQueryResult1Completed As GetQueryResult1CompletedEventHandler
        
        Public Event GetQueryWebResultCompleted As GetQueryWebResultCompletedEventHandler
        
        Public Event SubmitToGameTrackerCompleted As SubmitToGameTrackerCompletedEventHandler
        
        Public Event SubmitToGameTracker1Completed As SubmitToGameTracker1CompletedEventHandler
        
        Public Event GetMinecraftVersionCompleted As GetMinecraftVersionCompletedEventHandler
        
        Public Event InitializeWebServiceCompleted As InitializeWebServiceCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service
        ''' description exactly; the wrapped literal style sends the parameters as child elements of
        ''' one element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/ExecuteRConCommand", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteRConCommand(ByVal serviceId As Integer, ByVal password As String, ByVal command As String) As String
            ' Invoke serializes the three arguments in this order, sends the request and blocks
            ' until the response arrives; a SOAP fault or transport failure surfaces as an
            ' exception from Invoke rather than as a returned value.
            Dim results() As Object = Me.Invoke("ExecuteRConCommand", New Object() {serviceId, password, command})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completion handlers cannot tell this call apart from
        ''' others started the same way.
        ''' </summary>
        Public Overloads Sub ExecuteRConCommandAsync(ByVal serviceId As Integer, ByVal password As String, ByVal command As String)
            Me.ExecuteRConCommandAsync(serviceId, password, command, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteRConCommandAsync(ByVal serviceId As Integer, ByVal password As String, ByVal command As String, ByVal userState As Object)
            ' The delegate is created lazily on first use and kept in the field; it points at a
            ' method of this instance, so the callback runs against the same proxy that started
            ' the call.
            If (Me.ExecuteRConCommandOperationCompleted Is Nothing) Then
                Me.ExecuteRConCommandOperationCompleted = AddressOf Me.OnExecuteRConCommandOperationCompleted
            End If
            ' Returns immediately; the base class performs the request in the background and later
            ' calls the cached delegate with an InvokeCompletedEventArgs holding results, error,
            ' cancellation flag and userState, posted through the synchronization context captured
            ' when the call started.
            Me.InvokeAsync("ExecuteRConCommand", New Object() {serviceId, password, command}, Me.ExecuteRConCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion as Object because SendOrPostCallback takes one Object argument;
        ''' the cast below relies on InvokeAsync being the caller.
        ''' </summary>
        Private Sub OnExecuteRConCommandOperationCompleted(ByVal arg As Object)
            ' ExecuteRConCommandCompletedEvent is the hidden backing field Visual Basic creates
            ' for the event; testing it skips building the event arguments when nobody has
            ' subscribed.
            If (Not (Me.ExecuteRConCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures are not thrown here; the error and cancellation state travel inside the
                ' event arguments and are rethrown only when a handler reads Result.
                RaiseEvent ExecuteRConCommandCompleted(Me, New ExecuteRConCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return is declared base64Binary, so the text of the response element is
        ''' base64-decoded into the byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/GetQueryResult", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryResult(ByVal serviceId As Integer) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetQueryResult", New Object() {serviceId})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetQueryResultAsync(ByVal serviceId As Integer)
            Me.GetQueryResultAsync(serviceId, Nothing)
        End Sub
        
        Public Overloads Sub GetQueryResultAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.GetQueryResultOperationCompleted Is Nothing) Then
                Me.GetQueryResultOperationCompleted = AddressOf Me.OnGetQueryResultOperationCompleted
            End If
            Me.InvokeAsync("GetQueryResult", New Object() {serviceId}, Me.GetQueryResultOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryResultOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQueryResultCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryResultCompleted(Me, New GetQueryResultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the name GetQueryResult with the overload above; MessageName GetQueryResult1
        ''' gives it a distinct internal name, while RequestElementName and ResponseElementName keep
        ''' the elements on the wire named GetQueryResultDirect.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetQueryResult1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/GetQueryResultDirect", RequestElementName:="GetQueryResultDirect", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseElementName:="GetQueryResultDirectResponse", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryResult(ByVal queryProtocol As String, ByVal ipAddress As String, ByVal queryPort As Integer, ByVal rootDirectory As String, ByVal serviceId As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetQueryResultDirectResult", DataType:="base64Binary")> Byte()
            ' Invoke looks the method up by its MessageName, so the string here must be
            ' GetQueryResult1 rather than the visible function name; the five arguments are
            ' serialized in declaration order.
            Dim results() As Object = Me.Invoke("GetQueryResult1", New Object() {queryProtocol, ipAddress, queryPort, rootDirectory, serviceId})
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetQueryResult1Async(ByVal queryProtocol As String, ByVal ipAddress As String, ByVal queryPort As Integer, ByVal rootDirectory As String, ByVal serviceId As Integer)
            Me.GetQueryResult1Async(queryProtocol, ipAddress, queryPort, rootDirectory, serviceId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Carries the 1 suffix so it pairs with its own completion event,
        ''' GetQueryResult1Completed, since events cannot be overloaded by signature.
        ''' </summary>
        Public Overloads Sub GetQueryResult1Async(ByVal queryProtocol As String, ByVal ipAddress As String, ByVal queryPort As Integer, ByVal rootDirectory As String, ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.GetQueryResult1OperationCompleted Is Nothing) Then
                Me.GetQueryResult1OperationCompleted = AddressOf Me.OnGetQueryResult1OperationCompleted
            End If
            Me.InvokeAsync("GetQueryResult1", New Object() {queryProtocol, ipAddress, queryPort, rootDirectory, serviceId}, Me.GetQueryResult1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryResult1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQueryResult1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryResult1Completed(Me, New GetQueryResult1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a structured WebQueryResults object deserialized from XML instead of raw bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/GetQueryWebResult", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryWebResult(ByVal serviceId As Integer) As WebQueryResults
            Dim results() As Object = Me.Invoke("GetQueryWebResult", New Object() {serviceId})
            Return CType(results(0),WebQueryResults)
        End Function
        
        Public Overloads Sub GetQueryWebResultAsync(ByVal serviceId As Integer)
            Me.GetQueryWebResultAsync(serviceId, Nothing)
        End Sub
        
        Public Overloads Sub GetQueryWebResultAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.GetQueryWebResultOperationCompleted Is Nothing) Then
                Me.GetQueryWebResultOperationCompleted = AddressOf Me.OnGetQueryWebResultOperationCompleted
            End If
            Me.InvokeAsync("GetQueryWebResult", New Object() {serviceId}, Me.GetQueryWebResultOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryWebResultOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetQueryWebResultCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryWebResultCompleted(Me, New GetQueryWebResultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The single-argument SubmitToGameTracker and the overload below both return
        ''' GameTrackerResponse, but they are separate remote operations with separate SOAP actions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/SubmitToGameTracker", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitToGameTracker(ByVal serviceId As Integer) As GameTrackerResponse
            Dim results() As Object = Me.Invoke("SubmitToGameTracker", New Object() {serviceId})
            Return CType(results(0),GameTrackerResponse)
        End Function
        
        Public Overloads Sub SubmitToGameTrackerAsync(ByVal serviceId As Integer)
            Me.SubmitToGameTrackerAsync(serviceId, Nothing)
        End Sub
        
        Public Overloads Sub SubmitToGameTrackerAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.SubmitToGameTrackerOperationCompleted Is Nothing) Then
                Me.SubmitToGameTrackerOperationCompleted = AddressOf Me.OnSubmitToGameTrackerOperationCompleted
            End If
            Me.InvokeAsync("SubmitToGameTracker", New Object() {serviceId}, Me.SubmitToGameTrackerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitToGameTrackerOperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitToGameTrackerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitToGameTrackerCompleted(Me, New SubmitToGameTrackerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same visible name as the overload above; MessageName SubmitToGameTracker1 separates them
        ''' locally, the wire elements use SubmitTSToGameTracker, and the return element is renamed
        ''' to SubmitTSToGameTrackerResult so the serializer finds it.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="SubmitToGameTracker1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/SubmitTSToGameTracker", RequestElementName:="SubmitTSToGameTracker", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseElementName:="SubmitTSToGameTrackerResponse", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitToGameTracker(ByVal tsId As Integer, ByVal port As Integer) As <System.Xml.Serialization.XmlElementAttribute("SubmitTSToGameTrackerResult")> GameTrackerResponse
            ' Arguments go in the order tsId then port to match the parameter sequence of the
            ' request element.
            Dim results() As Object = Me.Invoke("SubmitToGameTracker1", New Object() {tsId, port})
            Return CType(results(0),GameTrackerResponse)
        End Function
        
        Public Overloads Sub SubmitToGameTracker1Async(ByVal tsId As Integer, ByVal port As Integer)
            Me.SubmitToGameTracker1Async(tsId, port, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is raised through SubmitToGameTracker1Completed rather than
        ''' SubmitToGameTrackerCompleted, so handlers of the single-argument call never see these
        ''' results.
        ''' </summary>
        Public Overloads Sub SubmitToGameTracker1Async(ByVal tsId As Integer, ByVal port As Integer, ByVal userState As Object)
            If (Me.SubmitToGameTracker1OperationCompleted Is Nothing) Then
                Me.SubmitToGameTracker1OperationCompleted = AddressOf Me.OnSubmitToGameTracker1OperationCompleted
            End If
            Me.InvokeAsync("SubmitToGameTracker1", New Object() {tsId, port}, Me.SubmitToGameTracker1OperationCompleted, userState)
        End Sub
        
        Private Sub OnSubmitToGameTracker1OperationCompleted(ByVal arg As Object)
            If (Not (Me.SubmitToGameTracker1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SubmitToGameTracker1Completed(Me, New SubmitToGameTracker1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/GetMinecraftVersion", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinecraftVersion(ByVal serviceId As Integer) As String
            Dim results() As Object = Me.Invoke("GetMinecraftVersion", New Object() {serviceId})
            ' The reply text is returned unchanged; no parsing happens here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMinecraftVersionAsync(ByVal serviceId As Integer)
            Me.GetMinecraftVersionAsync(serviceId, Nothing)
        End Sub
        
        Public Overloads Sub GetMinecraftVersionAsync(ByVal serviceId As Integer, ByVal userState As Object)
            If (Me.GetMinecraftVersionOperationCompleted Is Nothing) Then
                Me.GetMinecraftVersionOperationCompleted = AddressOf Me.OnGetMinecraftVersionOperationCompleted
            End If
            Me.InvokeAsync("GetMinecraftVersion", New Object() {serviceId}, Me.GetMinecraftVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMinecraftVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMinecraftVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMinecraftVersionCompleted(Me, New GetMinecraftVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has no return value, but it is still request and response: Invoke waits for the reply,
        ''' so a fault still raises an exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/GameHosting/GameAdmin/InitializeWebService", RequestNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", ResponseNamespace:="http://www.solneza.com/Monitor/GameHosting/GameAdmin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InitializeWebService()
            ' New Object(-1) {} is a zero-length array, the argument list for an operation without
            ' parameters.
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
                ' With no result to expose, the plain AsyncCompletedEventArgs is used and
                ' invokeArgs.Results is dropped; handlers must inspect Error and Cancelled
                ' themselves, because there is no Result property to rethrow them.
                RaiseEvent InitializeWebServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call that was started with this same userState object, and its
        ''' completion event then reports Cancelled as True; the base method is protected, and
        ''' shadowing it here makes it public.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint is a service on the local machine; within this class it is
        ''' consulted by the constructor and the Url setter to grant or withdraw automatic
        ''' credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or an empty URL counts as not local, so the Uri constructor is never reached
            ' for them.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' An absolute URL is required here; a relative or malformed string makes the Uri
            ' constructor throw UriFormatException, which escapes from the proxy constructor or
            ' the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass: port 1024 or above, and a host name equal to localhost
            ' ignoring case. A URL on the default HTTP port reports port 80 and is therefore not
            ' local, and a host given in numeric loopback form fails the name test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Handler signature for the rcon completion event; the sender is the proxy that ran the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ExecuteRConCommandCompletedEventHandler(ByVal sender As Object, ByVal e As ExecuteRConCommandCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class ExecuteRConCommandCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the call, kept private so it is read only through Result, after
        ''' the error check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code within this assembly can construct these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException with Error as its
                ' inner exception if the call failed, or an InvalidOperationException if it was
                ' cancelled, so a handler that reads Result without checking gets the failure
                ' rather than a missing value.
                Me.RaiseExceptionIfNecessary
                ' Indexed only after the check above, since a failed or cancelled call may not
                ' carry a results array.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetQueryResultCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryResultCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class GetQueryResultCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The bytes are returned exactly as stored, without copying, and RaiseEvent hands one
        ''' arguments object to every handler, so changes one handler makes to the array are visible
        ''' to the others.
        ''' </summary>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetQueryResult1CompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryResult1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class GetQueryResult1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds results of the five-argument query overload; its Result follows the same rethrow
        ''' and sharing rules as the single-argument form.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetQueryWebResultCompletedEventHandler(ByVal sender As Object, ByVal e As GetQueryWebResultCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class GetQueryWebResultCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result rethrows a failure like the other event arguments; the single
        ''' WebQueryResults instance is shared by all handlers of one completion.
        ''' </summary>
        Public ReadOnly Property Result() As WebQueryResults
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),WebQueryResults)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the single-argument tracker submission.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SubmitToGameTrackerCompletedEventHandler(ByVal sender As Object, ByVal e As SubmitToGameTrackerCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the two-argument tracker submission; its arguments class exposes a
    ''' GameTrackerResponse through Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub SubmitToGameTracker1CompletedEventHandler(ByVal sender As Object, ByVal e As SubmitToGameTracker1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class SubmitToGameTracker1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Rethrows a failed or cancelled call before casting, like the other typed Result
        ''' properties.
        ''' </summary>
        Public ReadOnly Property Result() As GameTrackerResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GameTrackerResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.solneza.com/Monitor/GameHosting/GameAdmin")>  _
    Partial Public Class GameTrackerResponse
        
        ''' <summary>
        ''' Backing fields for the three response elements; XmlSerializer fills them through the
        ''' public setters, so the class relies on its implicit parameterless constructor and
        ''' writable properties.
        ''' </summary>
        Private resultField As String
        
        Private resultTextField As String
        
        Private serverUrlField As String
        
        ''' <summary>
        ''' Values arrive as plain strings and are neither validated nor parsed here; an element
        ''' absent from the response leaves its property as Nothing.
        ''' </summary>
        Public Property Result() As String
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        Public Property ResultText() As String
            Get
                Return Me.resultTextField
            End Get
            Set
                Me.resultTextField = value
            End Set
        End Property
        
        Public Property ServerUrl() As String
            Get
                Return Me.serverUrlField
            End Get
            Set
                Me.serverUrlField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Handler for the version query; the string result is read through the arguments' Result
    ''' property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub GetMinecraftVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetMinecraftVersionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class GetMinecraftVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the version query's raw result array, read only through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Rethrows a failed or cancelled call before returning the string, as the other typed
        ''' Result properties do.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Uses the framework's AsyncCompletedEventArgs directly because InitializeWebService returns
    ''' nothing, so there is no typed Result to add.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub InitializeWebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
