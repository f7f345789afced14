' Client proxy for a SOAP update service that returns available monitor updates and their details
' as DataSets. Each of the four operations has a blocking method that sends the call through
' Invoke and casts the first result, and an async pair that starts InvokeAsync with a stored
' callback which raises a typed Completed event when the call finishes. The endpoint comes from
' application settings at construction. The shadowed Url and UseDefaultCredentials properties
' share one flag, which decides whether moving the endpoint away from a local server on port 1024
' or above should switch default credentials off.
Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace um
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="UpdateManager_v1_0_0Soap", [Namespace]:="http://updates.example/UpdateServer/UpdateManager_v1_0_0")>  _
    Public Class UpdateManager_v1_0_0
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callbacks handed to InvokeAsync, one per operation; each is created on the first async
        ''' call and then reused by later calls.
        ''' </summary>
        Private GetAvailableUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAvailableUpdates1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdateDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUpdateDetails1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller assigns UseDefaultCredentials, or when the constructor found a
        ''' non-local endpoint; while it stays false, the Url setter may switch default credentials
        ''' off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowed Url setter, so the same local-to-remote credential rule
            ' applies here as to any later assignment.
            Me.Url = My.MySettings.Default.SolneZa_Monitor_Standard_WebServices_um_UpdateManager_v1_0_0
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' A local endpoint at startup gets default credentials without the caller asking.
                Me.UseDefaultCredentials = true
                ' This must come after the assignment above, because the shadowed setter marks the
                ' flag true; clearing it keeps the choice automatic, so a later non-local Url can
                ' undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as explicit, so later Url changes leave the
                ' credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old MyBase.Url is tested before it is replaced. For example, with the flag
                ' false, moving from localhost on port 8080 to a remote host turns default
                ' credentials off. Moving onto localhost, or any move after a caller has set the
                ' credentials, leaves them unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Uses MyBase rather than Me, so that this automatic change does not mark the
                    ' flag as explicitly set.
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
                ' Any assignment by a caller, even false, freezes the choice, so the Url setter
                ' will not override it afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event GetAvailableUpdatesCompleted As GetAvailableUpdatesCompletedEventHandler
        
        Public Event GetAvailableUpdates1Completed As GetAvailableUpdates1CompletedEventHandler
        
        Public Event GetUpdateDetailsCompleted As GetUpdateDetailsCompletedEventHandler
        
        Public Event GetUpdateDetails1Completed As GetUpdateDetails1CompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://updates.example/UpdateServer/UpdateManager_v1_0_0/GetAvailableUpdatesWithData", _
            RequestElementName:="GetAvailableUpdatesWithData", _
            RequestNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            ResponseElementName:="GetAvailableUpdatesWithDataResponse", _
            ResponseNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvailableUpdates(ByVal currentMonitorVersion As String, ByVal licenseKey As String) As <System.Xml.Serialization.XmlElementAttribute("GetAvailableUpdatesWithDataResult")> System.Data.DataSet
            ' Arguments are sent in the order of the request's parameters; the DataSet is the
            ' first element of the returned array, and the cast fails if the response carries
            ' something else.
            Dim results() As Object = Me.Invoke("GetAvailableUpdatesWithData", New Object() {currentMonitorVersion, licenseKey})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAvailableUpdatesAsync(ByVal currentMonitorVersion As String, ByVal licenseKey As String)
            Me.GetAvailableUpdatesAsync(currentMonitorVersion, licenseKey, Nothing)
        End Sub
        
        Public Overloads Sub GetAvailableUpdatesAsync(ByVal currentMonitorVersion As String, ByVal licenseKey As String, ByVal userState As Object)
            If (Me.GetAvailableUpdatesOperationCompleted Is Nothing) Then
                ' The delegate is stored on first use, so every later call of this operation
                ' reuses the same callback.
                Me.GetAvailableUpdatesOperationCompleted = AddressOf Me.OnGetAvailableUpdatesOperationCompleted
            End If
            ' Returns at once; when the call finishes, the base class passes the stored callback
            ' an InvokeCompletedEventArgs holding results, error, cancelled flag and user state.
            Me.InvokeAsync("GetAvailableUpdatesWithData", New Object() {currentMonitorVersion, licenseKey}, Me.GetAvailableUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAvailableUpdatesOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of the call, including any error, is discarded
            ' without notice.
            If (Not (Me.GetAvailableUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAvailableUpdatesCompleted(Me, New GetAvailableUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless variant of the same operation family; MessageName GetAvailableUpdates1
        ''' keeps its message distinct from the two-argument overload, which is also why its async
        ''' members and event carry the 1 suffix.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAvailableUpdates1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://updates.example/UpdateServer/UpdateManager_v1_0_0/GetAvailableUpdates", _
            RequestElementName:="GetAvailableUpdates", _
            RequestNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            ResponseElementName:="GetAvailableUpdatesResponse", _
            ResponseNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvailableUpdates() As <System.Xml.Serialization.XmlElementAttribute("GetAvailableUpdatesResult")> System.Data.DataSet
            ' An empty array, so the request carries no parameters.
            Dim results() As Object = Me.Invoke("GetAvailableUpdates", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAvailableUpdates1Async()
            Me.GetAvailableUpdates1Async(Nothing)
        End Sub
        
        Public Overloads Sub GetAvailableUpdates1Async(ByVal userState As Object)
            If (Me.GetAvailableUpdates1OperationCompleted Is Nothing) Then
                Me.GetAvailableUpdates1OperationCompleted = AddressOf Me.OnGetAvailableUpdates1OperationCompleted
            End If
            ' Uses its own callback field and event, so completions of this variant never raise
            ' the two-argument operation's event.
            Me.InvokeAsync("GetAvailableUpdates", New Object(-1) {}, Me.GetAvailableUpdates1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAvailableUpdates1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAvailableUpdates1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAvailableUpdates1Completed(Me, New GetAvailableUpdates1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://updates.example/UpdateServer/UpdateManager_v1_0_0/GetUpdateDetailsWithData", _
            RequestElementName:="GetUpdateDetailsWithData", _
            RequestNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            ResponseElementName:="GetUpdateDetailsWithDataResponse", _
            ResponseNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateDetails(ByVal currentMonitorVersion As String, ByVal dbms As String, ByVal requestedReleaseId As Integer, ByVal currentDbVersion As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetUpdateDetailsWithDataResult")> System.Data.DataSet
            ' The four values go out in this order: monitor version, dbms, requested release id,
            ' current database version; reordering the array would send them as the wrong
            ' parameters.
            Dim results() As Object = Me.Invoke("GetUpdateDetailsWithData", New Object() {currentMonitorVersion, dbms, requestedReleaseId, currentDbVersion})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetUpdateDetailsAsync(ByVal currentMonitorVersion As String, ByVal dbms As String, ByVal requestedReleaseId As Integer, ByVal currentDbVersion As Integer)
            Me.GetUpdateDetailsAsync(currentMonitorVersion, dbms, requestedReleaseId, currentDbVersion, Nothing)
        End Sub
        
        Public Overloads Sub GetUpdateDetailsAsync(ByVal currentMonitorVersion As String, ByVal dbms As String, ByVal requestedReleaseId As Integer, ByVal currentDbVersion As Integer, ByVal userState As Object)
            If (Me.GetUpdateDetailsOperationCompleted Is Nothing) Then
                Me.GetUpdateDetailsOperationCompleted = AddressOf Me.OnGetUpdateDetailsOperationCompleted
            End If
            ' Argument order here must match the blocking method, since both target the same
            ' request.
            Me.InvokeAsync("GetUpdateDetailsWithData", New Object() {currentMonitorVersion, dbms, requestedReleaseId, currentDbVersion}, Me.GetUpdateDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateDetailsOperationCompleted(ByVal arg As Object)
            ' As with the other operations, a completion that arrives with no subscriber is
            ' dropped.
            If (Not (Me.GetUpdateDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdateDetailsCompleted(Me, New GetUpdateDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless counterpart of GetUpdateDetails, kept apart by MessageName
        ''' GetUpdateDetails1 just as the available-updates pair is.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetUpdateDetails1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://updates.example/UpdateServer/UpdateManager_v1_0_0/GetUpdateDetails", _
            RequestElementName:="GetUpdateDetails", _
            RequestNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            ResponseElementName:="GetUpdateDetailsResponse", _
            ResponseNamespace:="http://updates.example/UpdateServer/UpdateManager_v1_0_0", _
            Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateDetails() As <System.Xml.Serialization.XmlElementAttribute("GetUpdateDetailsResult")> System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetUpdateDetails", New Object(-1) {})
            ' Same single-result cast as the other blocking calls.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetUpdateDetails1Async()
            Me.GetUpdateDetails1Async(Nothing)
        End Sub
        
        Public Overloads Sub GetUpdateDetails1Async(ByVal userState As Object)
            If (Me.GetUpdateDetails1OperationCompleted Is Nothing) Then
                Me.GetUpdateDetails1OperationCompleted = AddressOf Me.OnGetUpdateDetails1OperationCompleted
            End If
            ' Starts the parameterless request; completion is reported through
            ' GetUpdateDetails1Completed.
            Me.InvokeAsync("GetUpdateDetails", New Object(-1) {}, Me.GetUpdateDetails1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateDetails1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateDetails1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the user state given to the async call, so they can tell
                ' concurrent requests apart.
                RaiseEvent GetUpdateDetails1Completed(Me, New GetUpdateDetails1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending async call started with this same userState object, so a caller who
        ''' needs to cancel one call should give each call a distinct state.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an endpoint as local when its host is localhost, compared ignoring case, and its
        ''' port is 1024 or higher: localhost on port 8080 gives true, while localhost on the
        ''' default HTTP port 80, or any other host, gives false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address counts as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, so a malformed
            ' address raises an exception here instead of returning false.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
