' Provides a SOAP client for a remote server-utilities web service, in which every operation has a
' blocking form and an event-based asynchronous form, and both forms pass the operation name and a
' boxed argument array to the inherited SoapHttpClientProtocol. Blocking calls go through Invoke
' and cast the first element of the returned array to the declared type. Asynchronous calls go
' through InvokeAsync with a per-operation SendOrPostCallback that is created on first use and
' kept in a private field. When the base class finishes an asynchronous call it runs that
' callback, which raises the matching Completed event only if a handler is attached. The
' constructor reads the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share one flag, so default credentials are switched on for a
' localhost endpoint on port 1024 or above and switched off again when that automatic choice no
' longer fits.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ServerUtilities
    
    ''' <summary>
    ''' The binding attribute ties the class to the ServerUtilitiesSoap binding in the service
    ''' namespace. DebuggerStepThrough makes the debugger step over these members. XmlInclude
    ''' registers the ScriptVariable array type with the XML serializer so that the variables arrays
    ''' of the script overloads can be written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServerUtilitiesSoap", [Namespace]:="http://www.solneza.com/Monitor/Standard/ServerUtilities"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ScriptVariable()))>  _
    Public Class ServerUtilities
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for asynchronous GetLicenseInfo calls. It stays Nothing until
        ''' GetLicenseInfoAsync first runs, and from then on it points at
        ''' OnGetLicenseInfoOperationCompleted, so one delegate serves every later call on this
        ''' instance.
        ''' </summary>
        Private GetLicenseInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the one-argument license overload, which travels under the message
        ''' name GetLicenseInfo1 rather than the shared method name.
        ''' </summary>
        Private GetLicenseInfo1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the two-argument license overload, filled by GetLicenseInfo2Async on
        ''' its first run.
        ''' </summary>
        Private GetLicenseInfo2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for UpdateLicenseAsync. Its handler reports only error, cancellation and
        ''' user state, because the operation returns nothing.
        ''' </summary>
        Private UpdateLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for VerifyLicenseAsync, bound to OnVerifyLicenseOperationCompleted.
        ''' </summary>
        Private VerifyLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GetAvailableUpdatesAsync, whose result is a DataTable.
        ''' </summary>
        Private GetAvailableUpdatesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for BeginUpdateAsync. Despite its name, this field has nothing to do
        ''' with the Begin/End asynchronous pattern; it serves the event-based call like the others.
        ''' </summary>
        Private BeginUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the file-update operation that takes a url argument.
        ''' </summary>
        Private UpdateSolneZaFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GetUpdateDetailsAsync, whose result is a DataSet.
        ''' </summary>
        Private GetUpdateDetailsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for ConfigureVirtualServerAsync.
        ''' </summary>
        Private ConfigureVirtualServerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMonitorVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDatabaseProviderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for StorePageParameterAsync. Storing returns no value, so only
        ''' completion status reaches handlers.
        ''' </summary>
        Private StorePageParameterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StoreToCacheOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GetFromCacheAsync, the read side of the StoreToCache pair.
        ''' </summary>
        Private GetFromCacheOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAppSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMonitorAppSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetMonitorAppSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RestartMonitorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RestartServiceManagerOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the Boolean overload of RestartMonitor, kept apart from
        ''' RestartMonitorOperationCompleted because the two overloads raise different events.
        ''' </summary>
        Private RestartMonitor1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private WriteMonitorConfigOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMonitorDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMonitorLogsDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetServiceManagerLogsDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTemporaryDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GetMonitorPIDAsync, whose result is an Integer.
        ''' </summary>
        Private GetMonitorPIDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetConfigUtilitySettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetConfigUtilitySettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOverrideSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetOverrideSettingsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for GetServerIpsAsync, whose result is a String array.
        ''' </summary>
        Private GetServerIpsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartProcessOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the plain two-argument ExecuteScript overload.
        ''' </summary>
        Private ExecuteScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the ExecuteScript overload that takes ScriptVariable items.
        ''' </summary>
        Private ExecuteScript1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the ExecuteScript overload that takes JsonSerializedScriptVariable
        ''' items.
        ''' </summary>
        Private ExecuteScript2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteSqlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteSqlNonQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteSqlResultAsStringOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for the SQL call whose result arrives as a Base64 string.
        ''' </summary>
        Private ExecuteSqlResultAsBase64StringOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetSolneZaAffinityAndPriorityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClearCacheOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDownloadUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private WriteUserActivityOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for InitializeWebServiceAsync, the last of the per-operation delegate
        ''' fields.
        ''' </summary>
        Private InitializeWebServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once the caller sets UseDefaultCredentials through the shadowed property,
        ''' or when the constructor finds a non-local endpoint. While it is False, the Url setter
        ''' may turn default credentials off by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds a client aimed at the endpoint stored in application settings and decides the
        ''' initial credential mode from that address.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the inherited Url and credential properties
            ' exist before this class assigns them.
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter. Its credential branch fires only
            ' when the previous base Url was already a local endpoint, so this first assignment
            ' just stores the address.
            Me.Url = My.MySettings.Default.SolneZa_SDK_Web_References_ServerUtilities_ServerUtilities
            ' A local endpoint here means a localhost host on a port of 1024 or higher. For
            ' example, port 8080 qualifies, but the default HTTP port 80 does not.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowed property also sets the explicit flag to True, which is why
                ' the next line must follow this one.
                Me.UseDefaultCredentials = true
                ' Resets the flag so that default credentials count as an automatic choice, which
                ' the Url setter may undo if the client is later moved away from localhost.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other endpoint the flag becomes True, so later Url changes never change
                ' UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the inherited Url so that changing the endpoint can also revoke automatically
        ''' chosen default credentials.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base class, so this getter adds no logic.
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the old address is local, the credentials were chosen
                ' automatically, and the new address is not local. For example, moving from
                ' localhost:8080 to a remote host clears them, while moving from localhost:8080 to
                ' localhost:9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly so the explicit flag stays False. Going through
                    ' the shadowed property would mark the setting as chosen by the caller.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the test above needs the
                ' old base Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the inherited property so that every caller assignment is recorded in the explicit
        ''' flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is passed through to the base class unchanged, with no check against
                ' the current endpoint.
                MyBase.UseDefaultCredentials = value
                ' After any caller assignment, even one that sets False, the Url setter no longer
                ' changes credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised by OnGetLicenseInfoOperationCompleted with a GetLicenseInfoCompletedEventArgs
        ''' built from the call's Results, Error, Cancelled flag and UserState.
        ''' </summary>
        Public Event GetLicenseInfoCompleted As GetLicenseInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a GetLicenseInfo1Async call finishes. It is separate from
        ''' GetLicenseInfoCompleted, so handlers of one overload never see completions of another.
        ''' </summary>
        Public Event GetLicenseInfo1Completed As GetLicenseInfo1CompletedEventHandler
        
        ''' <summary>
        ''' Raised when a GetLicenseInfo2Async call finishes, with args that wrap the response
        ''' array.
        ''' </summary>
        Public Event GetLicenseInfo2Completed As GetLicenseInfo2CompletedEventHandler
        
        ''' <summary>
        ''' Declared with its own handler type, but raised with a plain AsyncCompletedEventArgs
        ''' because UpdateLicense returns nothing.
        ''' </summary>
        Public Event UpdateLicenseCompleted As UpdateLicenseCompletedEventHandler
        
        ''' <summary>
        ''' Raised with VerifyLicenseCompletedEventArgs that carry the response array of the
        ''' verification call.
        ''' </summary>
        Public Event VerifyLicenseCompleted As VerifyLicenseCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetAvailableUpdatesCompletedEventArgs that wrap the DataTable response.
        ''' </summary>
        Public Event GetAvailableUpdatesCompleted As GetAvailableUpdatesCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs, so handlers learn only whether BeginUpdate
        ''' failed or was cancelled.
        ''' </summary>
        Public Event BeginUpdateCompleted As BeginUpdateCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs when the file-update call ends.
        ''' </summary>
        Public Event UpdateSolneZaFilesCompleted As UpdateSolneZaFilesCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetUpdateDetailsCompletedEventArgs that wrap the DataSet response.
        ''' </summary>
        Public Event GetUpdateDetailsCompleted As GetUpdateDetailsCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs, since ConfigureVirtualServer returns
        ''' nothing.
        ''' </summary>
        Public Event ConfigureVirtualServerCompleted As ConfigureVirtualServerCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetMonitorVersionCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetMonitorVersionCompleted As GetMonitorVersionCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetDatabaseProviderCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetDatabaseProviderCompleted As GetDatabaseProviderCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after StorePageParameter finishes.
        ''' </summary>
        Public Event StorePageParameterCompleted As StorePageParameterCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after StoreToCache finishes.
        ''' </summary>
        Public Event StoreToCacheCompleted As StoreToCacheCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetFromCacheCompletedEventArgs that hold the response array for the
        ''' requested key.
        ''' </summary>
        Public Event GetFromCacheCompleted As GetFromCacheCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetAppSettingCompletedEventArgs that hold the response array.
        ''' </summary>
        Public Event GetAppSettingCompleted As GetAppSettingCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetMonitorAppSettingCompletedEventArgs that hold the response array.
        ''' </summary>
        Public Event GetMonitorAppSettingCompleted As GetMonitorAppSettingCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after SetMonitorAppSetting finishes.
        ''' </summary>
        Public Event SetMonitorAppSettingCompleted As SetMonitorAppSettingCompletedEventHandler
        
        ''' <summary>
        ''' Raised only for the parameterless RestartMonitor. The Boolean overload reports through
        ''' RestartMonitor1Completed.
        ''' </summary>
        Public Event RestartMonitorCompleted As RestartMonitorCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after RestartServiceManager finishes.
        ''' </summary>
        Public Event RestartServiceManagerCompleted As RestartServiceManagerCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs for the upgrade overload of RestartMonitor.
        ''' </summary>
        Public Event RestartMonitor1Completed As RestartMonitor1CompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after WriteMonitorConfig finishes.
        ''' </summary>
        Public Event WriteMonitorConfigCompleted As WriteMonitorConfigCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetMonitorDirectoryCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetMonitorDirectoryCompleted As GetMonitorDirectoryCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetMonitorLogsDirectoryCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetMonitorLogsDirectoryCompleted As GetMonitorLogsDirectoryCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetServiceManagerLogsDirectoryCompletedEventArgs that wrap the String
        ''' response.
        ''' </summary>
        Public Event GetServiceManagerLogsDirectoryCompleted As GetServiceManagerLogsDirectoryCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetTemporaryDirectoryCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetTemporaryDirectoryCompleted As GetTemporaryDirectoryCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetMonitorPIDCompletedEventArgs that wrap the Integer response.
        ''' </summary>
        Public Event GetMonitorPIDCompleted As GetMonitorPIDCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetConfigUtilitySettingsCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetConfigUtilitySettingsCompleted As GetConfigUtilitySettingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after SetConfigUtilitySettings finishes.
        ''' </summary>
        Public Event SetConfigUtilitySettingsCompleted As SetConfigUtilitySettingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetOverrideSettingsCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetOverrideSettingsCompleted As GetOverrideSettingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after SetOverrideSettings finishes.
        ''' </summary>
        Public Event SetOverrideSettingsCompleted As SetOverrideSettingsCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetServerIpsCompletedEventArgs that wrap the String array response.
        ''' </summary>
        Public Event GetServerIpsCompleted As GetServerIpsCompletedEventHandler
        
        ''' <summary>
        ''' Raised with StartProcessCompletedEventArgs that wrap the Integer response.
        ''' </summary>
        Public Event StartProcessCompleted As StartProcessCompletedEventHandler
        
        ''' <summary>
        ''' Raised for the two-argument ExecuteScript overload only.
        ''' </summary>
        Public Event ExecuteScriptCompleted As ExecuteScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised for the ScriptVariable overload of ExecuteScript only.
        ''' </summary>
        Public Event ExecuteScript1Completed As ExecuteScript1CompletedEventHandler
        
        ''' <summary>
        ''' Raised for the JsonSerializedScriptVariable overload of ExecuteScript only.
        ''' </summary>
        Public Event ExecuteScript2Completed As ExecuteScript2CompletedEventHandler
        
        ''' <summary>
        ''' Raised with ExecuteSqlCompletedEventArgs that wrap the DataTable response.
        ''' </summary>
        Public Event ExecuteSqlCompleted As ExecuteSqlCompletedEventHandler
        
        ''' <summary>
        ''' Raised with ExecuteSqlNonQueryCompletedEventArgs that wrap the Integer response.
        ''' </summary>
        Public Event ExecuteSqlNonQueryCompleted As ExecuteSqlNonQueryCompletedEventHandler
        
        ''' <summary>
        ''' Raised with ExecuteSqlResultAsStringCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event ExecuteSqlResultAsStringCompleted As ExecuteSqlResultAsStringCompletedEventHandler
        
        ''' <summary>
        ''' Raised with ExecuteSqlResultAsBase64StringCompletedEventArgs that wrap the String
        ''' response.
        ''' </summary>
        Public Event ExecuteSqlResultAsBase64StringCompleted As ExecuteSqlResultAsBase64StringCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after the affinity and priority call
        ''' finishes.
        ''' </summary>
        Public Event SetSolneZaAffinityAndPriorityCompleted As SetSolneZaAffinityAndPriorityCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after ClearCache finishes.
        ''' </summary>
        Public Event ClearCacheCompleted As ClearCacheCompletedEventHandler
        
        ''' <summary>
        ''' Raised with GetDownloadUrlCompletedEventArgs that wrap the String response.
        ''' </summary>
        Public Event GetDownloadUrlCompleted As GetDownloadUrlCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after WriteUserActivity finishes.
        ''' </summary>
        Public Event WriteUserActivityCompleted As WriteUserActivityCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after SendMail finishes.
        ''' </summary>
        Public Event SendMailCompleted As SendMailCompletedEventHandler
        
        ''' <summary>
        ''' Raised with a plain AsyncCompletedEventArgs after InitializeWebService finishes.
        ''' </summary>
        Public Event InitializeWebServiceCompleted As InitializeWebServiceCompletedEventHandler
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the request is one element named after the
        ''' operation in the service namespace, and the SOAP action header is the namespace followed
        ''' by the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetLicenseInfo", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function GetLicenseInfo() As LicenseInfo
            ' Invoke serializes the empty argument array, blocks until the response arrives, and
            ' returns the deserialized values with the return value first. A SOAP fault or
            ' transport failure surfaces here as an exception, not as a Nothing result.
            Dim results() As Object = Me.Invoke("GetLicenseInfo", New Object(-1) {})
            ' Because Option Strict is Off, the conversion to LicenseInfo is checked only at run
            ' time, and a response element of another type would throw InvalidCastException here.
            Return CType(results(0),LicenseInfo)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers see UserState as Nothing and cannot tell this
        ''' call apart from other untagged GetLicenseInfo calls.
        ''' </summary>
        Public Overloads Sub GetLicenseInfoAsync()
            Me.GetLicenseInfoAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState token travels with the call and comes back in the event args, which lets
        ''' one handler match completions to requests and lets CancelAsync target this call.
        ''' </summary>
        Public Overloads Sub GetLicenseInfoAsync(ByVal userState As Object)
            ' Lazy creation: the first call binds the delegate, and every later call reuses the
            ' same instance instead of allocating a new one.
            If (Me.GetLicenseInfoOperationCompleted Is Nothing) Then
                Me.GetLicenseInfoOperationCompleted = AddressOf Me.OnGetLicenseInfoOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the cached callback with an
            ' InvokeCompletedEventArgs, posted to the synchronization context that was current
            ' when the call started.
            Me.InvokeAsync("GetLicenseInfo", New Object(-1) {}, Me.GetLicenseInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished GetLicenseInfoAsync call and turns the untyped completion into
        ''' the typed event.
        ''' </summary>
        Private Sub OnGetLicenseInfoOperationCompleted(ByVal arg As Object)
            ' VB exposes the hidden GetLicenseInfoCompletedEvent backing field. Testing it skips
            ' building event args when nobody listens, so an unobserved result or error is simply
            ' dropped.
            If (Not (Me.GetLicenseInfoCompletedEvent) Is Nothing) Then
                ' The callback receives Object, so it is cast back to the InvokeCompletedEventArgs
                ' that the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the deserialized response array. It goes into the typed args together
                ' with the error, the cancellation flag and the caller's token.
                RaiseEvent GetLicenseInfoCompleted(Me, New GetLicenseInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MessageName gives this overload its own operation name, GetLicenseInfo1, which is the
        ''' name Invoke and InvokeAsync look up. The request and result are still written under the
        ''' elements GetLicenseInfoWithParam and GetLicenseInfoWithParamResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetLicenseInfoWithParam", RequestElementName:="GetLicenseInfoWithParam", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseElementName:="GetLicenseInfoWithParamResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetLicenseInfo1")>  _
        Public Overloads Function GetLicenseInfo(ByVal forceCacheUpdate As Boolean) As <System.Xml.Serialization.XmlElementAttribute("GetLicenseInfoWithParamResult")> LicenseInfo
            ' The Boolean is boxed into a one-element array, and its position must match this
            ' method's parameter list for the serializer to pair them.
            Dim results() As Object = Me.Invoke("GetLicenseInfo1", New Object() {forceCacheUpdate})
            ' Same single-result cast as the parameterless overload. Only the wire element name of
            ' the result differs.
            Return CType(results(0),LicenseInfo)
        End Function
        
        ''' <summary>
        ''' The asynchronous name carries the 1 suffix because a plain GetLicenseInfoAsync(Boolean)
        ''' would clash with GetLicenseInfoAsync(userState As Object).
        ''' </summary>
        Public Overloads Sub GetLicenseInfo1Async(ByVal forceCacheUpdate As Boolean)
            Me.GetLicenseInfo1Async(forceCacheUpdate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Tagging the call with userState is the only way to tell concurrent GetLicenseInfo1 calls
        ''' apart in GetLicenseInfo1Completed.
        ''' </summary>
        Public Overloads Sub GetLicenseInfo1Async(ByVal forceCacheUpdate As Boolean, ByVal userState As Object)
            ' Same lazy binding as above, but the delegate goes to this overload's own handler so
            ' that its completions raise GetLicenseInfo1Completed.
            If (Me.GetLicenseInfo1OperationCompleted Is Nothing) Then
                Me.GetLicenseInfo1OperationCompleted = AddressOf Me.OnGetLicenseInfo1OperationCompleted
            End If
            ' The operation name passed here must equal the MessageName on the blocking overload,
            ' or the base class would not find matching serialization metadata.
            Me.InvokeAsync("GetLicenseInfo1", New Object() {forceCacheUpdate}, Me.GetLicenseInfo1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for GetLicenseInfo1 completions, reached only through the callback bound in
        ''' GetLicenseInfo1Async.
        ''' </summary>
        Private Sub OnGetLicenseInfo1OperationCompleted(ByVal arg As Object)
            ' With no subscribers, the completion, including any error, is discarded without
            ' notice.
            If (Not (Me.GetLicenseInfo1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args are built on the posted callback thread, so handlers run in the
                ' caller's synchronization context.
                RaiseEvent GetLicenseInfo1Completed(Me, New GetLicenseInfo1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wired to the GetLicenseInfoWithParam2 request element and its Result element, with the
        ''' message name GetLicenseInfo2 keeping the two-Boolean overload distinct.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetLicenseInfoWithParam2", RequestElementName:="GetLicenseInfoWithParam2", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseElementName:="GetLicenseInfoWithParam2Response", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetLicenseInfo2")>  _
        Public Overloads Function GetLicenseInfo(ByVal forceCacheUpdate As Boolean, ByVal quick As Boolean) As <System.Xml.Serialization.XmlElementAttribute("GetLicenseInfoWithParam2Result")> LicenseInfo
            ' forceCacheUpdate goes first and quick second. Since both are Boolean, swapping them
            ' at a call site would still compile.
            Dim results() As Object = Me.Invoke("GetLicenseInfo2", New Object() {forceCacheUpdate, quick})
            Return CType(results(0),LicenseInfo)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing token, like the other short asynchronous overloads.
        ''' </summary>
        Public Overloads Sub GetLicenseInfo2Async(ByVal forceCacheUpdate As Boolean, ByVal quick As Boolean)
            Me.GetLicenseInfo2Async(forceCacheUpdate, quick, Nothing)
        End Sub
        
        Public Overloads Sub GetLicenseInfo2Async(ByVal forceCacheUpdate As Boolean, ByVal quick As Boolean, ByVal userState As Object)
            ' The first asynchronous call to this overload binds
            ' OnGetLicenseInfo2OperationCompleted into the cached field.
            If (Me.GetLicenseInfo2OperationCompleted Is Nothing) Then
                Me.GetLicenseInfo2OperationCompleted = AddressOf Me.OnGetLicenseInfo2OperationCompleted
            End If
            ' The two flags are boxed in the same order as in the blocking call, so both paths
            ' send identical requests.
            Me.InvokeAsync("GetLicenseInfo2", New Object() {forceCacheUpdate, quick}, Me.GetLicenseInfo2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLicenseInfo2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLicenseInfo2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetLicenseInfo2Completed with the response array and the call's
                ' completion status.
                RaiseEvent GetLicenseInfo2Completed(Me, New GetLicenseInfo2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A document/literal operation with no parameters and no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/UpdateLicense", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateLicense()
            ' The returned array is ignored. Returning normally means the service answered without
            ' a fault.
            Me.Invoke("UpdateLicense", New Object(-1) {})
        End Sub
        
        ''' <summary>
        ''' Starts the update without a token, so UserState in the completion is Nothing.
        ''' </summary>
        Public Overloads Sub UpdateLicenseAsync()
            Me.UpdateLicenseAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The token given here is what CancelAsync compares against to stop this pending call.
        ''' </summary>
        Public Overloads Sub UpdateLicenseAsync(ByVal userState As Object)
            If (Me.UpdateLicenseOperationCompleted Is Nothing) Then
                Me.UpdateLicenseOperationCompleted = AddressOf Me.OnUpdateLicenseOperationCompleted
            End If
            ' Sends an empty argument array, matching the parameterless blocking form.
            Me.InvokeAsync("UpdateLicense", New Object(-1) {}, Me.UpdateLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateLicenseOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No Results are passed, because AsyncCompletedEventArgs has no slot for them and
                ' the operation has no return value.
                RaiseEvent UpdateLicenseCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A wrapped request whose child elements follow the four parameters in order: key, name,
        ''' company and save flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/VerifyLicense", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VerifyLicense(ByVal licenseKey As String, ByVal licenseName As String, ByVal licenseCompany As String, ByVal saveLicense As Boolean) As LicenseInfo
            ' All four values go in declaration order. licenseKey, licenseName and licenseCompany
            ' are all String, so a mix-up would not be caught at compile time.
            Dim results() As Object = Me.Invoke("VerifyLicense", New Object() {licenseKey, licenseName, licenseCompany, saveLicense})
            ' Returns the LicenseInfo that the service sends back for the submitted key, or
            ' Nothing if the response element was empty.
            Return CType(results(0),LicenseInfo)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards the four values with a Nothing token.
        ''' </summary>
        Public Overloads Sub VerifyLicenseAsync(ByVal licenseKey As String, ByVal licenseName As String, ByVal licenseCompany As String, ByVal saveLicense As Boolean)
            Me.VerifyLicenseAsync(licenseKey, licenseName, licenseCompany, saveLicense, Nothing)
        End Sub
        
        Public Overloads Sub VerifyLicenseAsync(ByVal licenseKey As String, ByVal licenseName As String, ByVal licenseCompany As String, ByVal saveLicense As Boolean, ByVal userState As Object)
            If (Me.VerifyLicenseOperationCompleted Is Nothing) Then
                Me.VerifyLicenseOperationCompleted = AddressOf Me.OnVerifyLicenseOperationCompleted
            End If
            ' The argument array is built exactly as in VerifyLicense, so the asynchronous and
            ' blocking requests are the same on the wire.
            Me.InvokeAsync("VerifyLicense", New Object() {licenseKey, licenseName, licenseCompany, saveLicense}, Me.VerifyLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnVerifyLicenseOperationCompleted(ByVal arg As Object)
            If (Not (Me.VerifyLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive VerifyLicenseCompletedEventArgs, and a failed verification call
                ' shows up as Error rather than as an exception.
                RaiseEvent VerifyLicenseCompleted(Me, New VerifyLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation whose result is a DataTable, for which the XML serializer writes
        ''' schema and data together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetAvailableUpdates", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvailableUpdates() As System.Data.DataTable
            ' Blocks until the table has been downloaded and deserialized.
            Dim results() As Object = Me.Invoke("GetAvailableUpdates", New Object(-1) {})
            ' The first result element is cast to DataTable, and an empty response yields Nothing.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetAvailableUpdatesAsync()
            Me.GetAvailableUpdatesAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetAvailableUpdatesAsync(ByVal userState As Object)
            If (Me.GetAvailableUpdatesOperationCompleted Is Nothing) Then
                Me.GetAvailableUpdatesOperationCompleted = AddressOf Me.OnGetAvailableUpdatesOperationCompleted
            End If
            ' No arguments are sent, and completion goes through the cached callback for this
            ' operation.
            Me.InvokeAsync("GetAvailableUpdates", New Object(-1) {}, Me.GetAvailableUpdatesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAvailableUpdatesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAvailableUpdatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable reaches handlers inside GetAvailableUpdatesCompletedEventArgs
                ' rather than as a return value.
                RaiseEvent GetAvailableUpdatesCompleted(Me, New GetAvailableUpdatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Integer, sent as the releaseId child element of the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/BeginUpdate", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BeginUpdate(ByVal releaseId As Integer)
            ' releaseId is boxed into the argument array, and the returned array is ignored
            ' because the operation is a Sub.
            Me.Invoke("BeginUpdate", New Object() {releaseId})
        End Sub
        
        Public Overloads Sub BeginUpdateAsync(ByVal releaseId As Integer)
            Me.BeginUpdateAsync(releaseId, Nothing)
        End Sub
        
        Public Overloads Sub BeginUpdateAsync(ByVal releaseId As Integer, ByVal userState As Object)
            If (Me.BeginUpdateOperationCompleted Is Nothing) Then
                Me.BeginUpdateOperationCompleted = AddressOf Me.OnBeginUpdateOperationCompleted
            End If
            ' Same single-argument array as the blocking call, now paired with the cached
            ' BeginUpdate callback.
            Me.InvokeAsync("BeginUpdate", New Object() {releaseId}, Me.BeginUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnBeginUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.BeginUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only error, cancellation and token are reported, because BeginUpdate returns
                ' nothing.
                RaiseEvent BeginUpdateCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter named url, serialized as a url child element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/UpdateSolneZaFiles", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateSolneZaFiles(ByVal url As String)
            ' Inside this method, url refers to the parameter, not to the client's Url property,
            ' so the argument sent is the caller's string and the endpoint is unchanged.
            Me.Invoke("UpdateSolneZaFiles", New Object() {url})
        End Sub
        
        ''' <summary>
        ''' The parameter again hides the Url property inside this method. Only the caller's value
        ''' is forwarded.
        ''' </summary>
        Public Overloads Sub UpdateSolneZaFilesAsync(ByVal url As String)
            Me.UpdateSolneZaFilesAsync(url, Nothing)
        End Sub
        
        Public Overloads Sub UpdateSolneZaFilesAsync(ByVal url As String, ByVal userState As Object)
            If (Me.UpdateSolneZaFilesOperationCompleted Is Nothing) Then
                Me.UpdateSolneZaFilesOperationCompleted = AddressOf Me.OnUpdateSolneZaFilesOperationCompleted
            End If
            ' Sends the caller's url string as the sole argument, while the request itself goes to
            ' the configured endpoint.
            Me.InvokeAsync("UpdateSolneZaFiles", New Object() {url}, Me.UpdateSolneZaFilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateSolneZaFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateSolneZaFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion of the file-update call carries no result, only error, cancellation
                ' and token.
                RaiseEvent UpdateSolneZaFilesCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer release identifier and returns a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetUpdateDetails", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdateDetails(ByVal releaseId As Integer) As System.Data.DataSet
            ' releaseId is the only argument, and the call blocks until the DataSet has been
            ' deserialized.
            Dim results() As Object = Me.Invoke("GetUpdateDetails", New Object() {releaseId})
            ' Cast to DataSet rather than DataTable, unlike GetAvailableUpdates, so the two calls
            ' are not interchangeable for callers.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetUpdateDetailsAsync(ByVal releaseId As Integer)
            Me.GetUpdateDetailsAsync(releaseId, Nothing)
        End Sub
        
        Public Overloads Sub GetUpdateDetailsAsync(ByVal releaseId As Integer, ByVal userState As Object)
            If (Me.GetUpdateDetailsOperationCompleted Is Nothing) Then
                Me.GetUpdateDetailsOperationCompleted = AddressOf Me.OnGetUpdateDetailsOperationCompleted
            End If
            ' The asynchronous request carries the same single Integer as the blocking one.
            Me.InvokeAsync("GetUpdateDetails", New Object() {releaseId}, Me.GetUpdateDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdateDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdateDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet reaches handlers through GetUpdateDetailsCompletedEventArgs.
                RaiseEvent GetUpdateDetailsCompleted(Me, New GetUpdateDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters, an Integer identifier and a Boolean flag, sent in that order as child
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ConfigureVirtualServer", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfigureVirtualServer(ByVal virtualServerId As Integer, ByVal changedAffinity As Boolean)
            ' virtualServerId goes first and changedAffinity second, and no value comes back.
            Me.Invoke("ConfigureVirtualServer", New Object() {virtualServerId, changedAffinity})
        End Sub
        
        Public Overloads Sub ConfigureVirtualServerAsync(ByVal virtualServerId As Integer, ByVal changedAffinity As Boolean)
            Me.ConfigureVirtualServerAsync(virtualServerId, changedAffinity, Nothing)
        End Sub
        
        Public Overloads Sub ConfigureVirtualServerAsync(ByVal virtualServerId As Integer, ByVal changedAffinity As Boolean, ByVal userState As Object)
            If (Me.ConfigureVirtualServerOperationCompleted Is Nothing) Then
                Me.ConfigureVirtualServerOperationCompleted = AddressOf Me.OnConfigureVirtualServerOperationCompleted
            End If
            ' Both values are boxed in the same order as in the blocking call.
            Me.InvokeAsync("ConfigureVirtualServer", New Object() {virtualServerId, changedAffinity}, Me.ConfigureVirtualServerOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfigureVirtualServerOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfigureVirtualServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reports only status, since ConfigureVirtualServer is a Sub.
                RaiseEvent ConfigureVirtualServerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation that returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetMonitorVersion", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorVersion() As String
            ' The empty argument array produces a request element with no children.
            Dim results() As Object = Me.Invoke("GetMonitorVersion", New Object(-1) {})
            ' The String cast also passes through Nothing when the response holds no value.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMonitorVersionAsync()
            Me.GetMonitorVersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetMonitorVersionAsync(ByVal userState As Object)
            If (Me.GetMonitorVersionOperationCompleted Is Nothing) Then
                Me.GetMonitorVersionOperationCompleted = AddressOf Me.OnGetMonitorVersionOperationCompleted
            End If
            ' Starts the version request without arguments, using the cached callback.
            Me.InvokeAsync("GetMonitorVersion", New Object(-1) {}, Me.GetMonitorVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result is delivered inside GetMonitorVersionCompletedEventArgs.
                RaiseEvent GetMonitorVersionCompleted(Me, New GetMonitorVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless String operation with the same shape as GetMonitorVersion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetDatabaseProvider", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDatabaseProvider() As String
            ' Blocks for the single String the service returns.
            Dim results() As Object = Me.Invoke("GetDatabaseProvider", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDatabaseProviderAsync()
            Me.GetDatabaseProviderAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetDatabaseProviderAsync(ByVal userState As Object)
            If (Me.GetDatabaseProviderOperationCompleted Is Nothing) Then
                Me.GetDatabaseProviderOperationCompleted = AddressOf Me.OnGetDatabaseProviderOperationCompleted
            End If
            ' No arguments, with completion routed through the cached GetDatabaseProvider
            ' callback.
            Me.InvokeAsync("GetDatabaseProvider", New Object(-1) {}, Me.GetDatabaseProviderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDatabaseProviderOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDatabaseProviderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The provider String reaches handlers through the typed args.
                RaiseEvent GetDatabaseProviderCompleted(Me, New GetDatabaseProviderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two String parameters, key and value, written as child elements in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/StorePageParameter", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub StorePageParameter(ByVal key As String, ByVal value As String)
            ' Both arguments are Strings, so swapping key and value at a call site compiles and
            ' sends them the wrong way round.
            Me.Invoke("StorePageParameter", New Object() {key, value})
        End Sub
        
        Public Overloads Sub StorePageParameterAsync(ByVal key As String, ByVal value As String)
            Me.StorePageParameterAsync(key, value, Nothing)
        End Sub
        
        Public Overloads Sub StorePageParameterAsync(ByVal key As String, ByVal value As String, ByVal userState As Object)
            If (Me.StorePageParameterOperationCompleted Is Nothing) Then
                Me.StorePageParameterOperationCompleted = AddressOf Me.OnStorePageParameterOperationCompleted
            End If
            ' The pair is boxed in the same order as in the blocking form.
            Me.InvokeAsync("StorePageParameter", New Object() {key, value}, Me.StorePageParameterOperationCompleted, userState)
        End Sub
        
        Private Sub OnStorePageParameterOperationCompleted(ByVal arg As Object)
            If (Not (Me.StorePageParameterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reports status only, because nothing is returned.
                RaiseEvent StorePageParameterCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same key and value shape as StorePageParameter, but sent under its own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/StoreToCache", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub StoreToCache(ByVal key As String, ByVal value As String)
            ' key then value. Reading the value back later goes through GetFromCache with the same
            ' key.
            Me.Invoke("StoreToCache", New Object() {key, value})
        End Sub
        
        Public Overloads Sub StoreToCacheAsync(ByVal key As String, ByVal value As String)
            Me.StoreToCacheAsync(key, value, Nothing)
        End Sub
        
        Public Overloads Sub StoreToCacheAsync(ByVal key As String, ByVal value As String, ByVal userState As Object)
            If (Me.StoreToCacheOperationCompleted Is Nothing) Then
                Me.StoreToCacheOperationCompleted = AddressOf Me.OnStoreToCacheOperationCompleted
            End If
            ' Asynchronous store that sends the same two-element array.
            Me.InvokeAsync("StoreToCache", New Object() {key, value}, Me.StoreToCacheOperationCompleted, userState)
        End Sub
        
        Private Sub OnStoreToCacheOperationCompleted(ByVal arg As Object)
            If (Not (Me.StoreToCacheCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers learn only whether the store failed or was cancelled.
                RaiseEvent StoreToCacheCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String key in, one String value out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetFromCache", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFromCache(ByVal key As String) As String
            ' The key is the only argument sent.
            Dim results() As Object = Me.Invoke("GetFromCache", New Object() {key})
            ' An empty response element yields Nothing from this cast, which callers must allow
            ' for.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFromCacheAsync(ByVal key As String)
            Me.GetFromCacheAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub GetFromCacheAsync(ByVal key As String, ByVal userState As Object)
            If (Me.GetFromCacheOperationCompleted Is Nothing) Then
                Me.GetFromCacheOperationCompleted = AddressOf Me.OnGetFromCacheOperationCompleted
            End If
            ' The key travels with the cached callback, and the result arrives later in
            ' GetFromCacheCompleted.
            Me.InvokeAsync("GetFromCache", New Object() {key}, Me.GetFromCacheOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFromCacheOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFromCacheCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the response array through GetFromCacheCompletedEventArgs.
                RaiseEvent GetFromCacheCompleted(Me, New GetFromCacheCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String key in, one String value out, under the GetAppSetting action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetAppSetting", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAppSetting(ByVal key As String) As String
            ' Blocks for the setting value for the given key.
            Dim results() As Object = Me.Invoke("GetAppSetting", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetAppSettingAsync(ByVal key As String)
            Me.GetAppSettingAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub GetAppSettingAsync(ByVal key As String, ByVal userState As Object)
            If (Me.GetAppSettingOperationCompleted Is Nothing) Then
                Me.GetAppSettingOperationCompleted = AddressOf Me.OnGetAppSettingOperationCompleted
            End If
            ' Asynchronous lookup with the same single-key argument array.
            Me.InvokeAsync("GetAppSetting", New Object() {key}, Me.GetAppSettingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppSettingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAppSettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The looked-up value arrives in GetAppSettingCompletedEventArgs.
                RaiseEvent GetAppSettingCompleted(Me, New GetAppSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetAppSetting, but with a separate SOAP action, so the two lookups are
        ''' distinct requests.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetMonitorAppSetting", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorAppSetting(ByVal key As String) As String
            ' Sends only the key and returns the String from the response.
            Dim results() As Object = Me.Invoke("GetMonitorAppSetting", New Object() {key})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMonitorAppSettingAsync(ByVal key As String)
            Me.GetMonitorAppSettingAsync(key, Nothing)
        End Sub
        
        Public Overloads Sub GetMonitorAppSettingAsync(ByVal key As String, ByVal userState As Object)
            If (Me.GetMonitorAppSettingOperationCompleted Is Nothing) Then
                Me.GetMonitorAppSettingOperationCompleted = AddressOf Me.OnGetMonitorAppSettingOperationCompleted
            End If
            ' Asynchronous form that sends the key alone.
            Me.InvokeAsync("GetMonitorAppSetting", New Object() {key}, Me.GetMonitorAppSettingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorAppSettingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorAppSettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The value reaches handlers through GetMonitorAppSettingCompletedEventArgs.
                RaiseEvent GetMonitorAppSettingCompleted(Me, New GetMonitorAppSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two String parameters, key and value, and no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/SetMonitorAppSetting", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetMonitorAppSetting(ByVal key As String, ByVal value As String)
            ' Pairs with GetMonitorAppSetting. The key sent here is the one a later read would
            ' use.
            Me.Invoke("SetMonitorAppSetting", New Object() {key, value})
        End Sub
        
        Public Overloads Sub SetMonitorAppSettingAsync(ByVal key As String, ByVal value As String)
            Me.SetMonitorAppSettingAsync(key, value, Nothing)
        End Sub
        
        Public Overloads Sub SetMonitorAppSettingAsync(ByVal key As String, ByVal value As String, ByVal userState As Object)
            If (Me.SetMonitorAppSettingOperationCompleted Is Nothing) Then
                Me.SetMonitorAppSettingOperationCompleted = AddressOf Me.OnSetMonitorAppSettingOperationCompleted
            End If
            ' Both Strings are sent in key, value order, as in the blocking call.
            Me.InvokeAsync("SetMonitorAppSetting", New Object() {key, value}, Me.SetMonitorAppSettingOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetMonitorAppSettingOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetMonitorAppSettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion reports status only.
                RaiseEvent SetMonitorAppSettingCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameterless RestartMonitor overload, sent under the RestartMonitor action with no
        ''' MessageName override.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/RestartMonitor", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub RestartMonitor()
            ' No arguments are sent, and returning normally means the request was answered without
            ' a fault.
            Me.Invoke("RestartMonitor", New Object(-1) {})
        End Sub
        
        Public Overloads Sub RestartMonitorAsync()
            Me.RestartMonitorAsync(Nothing)
        End Sub
        
        Public Overloads Sub RestartMonitorAsync(ByVal userState As Object)
            If (Me.RestartMonitorOperationCompleted Is Nothing) Then
                Me.RestartMonitorOperationCompleted = AddressOf Me.OnRestartMonitorOperationCompleted
            End If
            ' Asynchronous parameterless restart, completing through RestartMonitorCompleted only.
            Me.InvokeAsync("RestartMonitor", New Object(-1) {}, Me.RestartMonitorOperationCompleted, userState)
        End Sub
        
        Private Sub OnRestartMonitorOperationCompleted(ByVal arg As Object)
            If (Not (Me.RestartMonitorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status-only completion, since the operation is a Sub.
                RaiseEvent RestartMonitorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation with no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/RestartServiceManager", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RestartServiceManager()
            ' Sends an empty request, and the response array is not read.
            Me.Invoke("RestartServiceManager", New Object(-1) {})
        End Sub
        
        Public Overloads Sub RestartServiceManagerAsync()
            Me.RestartServiceManagerAsync(Nothing)
        End Sub
        
        Public Overloads Sub RestartServiceManagerAsync(ByVal userState As Object)
            If (Me.RestartServiceManagerOperationCompleted Is Nothing) Then
                Me.RestartServiceManagerOperationCompleted = AddressOf Me.OnRestartServiceManagerOperationCompleted
            End If
            ' Asynchronous form with no arguments, using the cached callback.
            Me.InvokeAsync("RestartServiceManager", New Object(-1) {}, Me.RestartServiceManagerOperationCompleted, userState)
        End Sub
        
        Private Sub OnRestartServiceManagerOperationCompleted(ByVal arg As Object)
            If (Not (Me.RestartServiceManagerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive only error, cancellation and token.
                RaiseEvent RestartServiceManagerCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Boolean overload goes out as the RestartMonitorWithUpgrade request element, and
        ''' MessageName RestartMonitor1 separates it from the parameterless RestartMonitor.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/RestartMonitorWithUpgrade", RequestElementName:="RestartMonitorWithUpgrade", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseElementName:="RestartMonitorWithUpgradeResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="RestartMonitor1")>  _
        Public Overloads Sub RestartMonitor(ByVal upgrade As Boolean)
            ' The name passed to Invoke is the MessageName RestartMonitor1, not the method name,
            ' because that is how the base class identifies this overload.
            Me.Invoke("RestartMonitor1", New Object() {upgrade})
        End Sub
        
        ''' <summary>
        ''' Carries the 1 suffix so the Boolean form cannot collide with
        ''' RestartMonitorAsync(userState As Object).
        ''' </summary>
        Public Overloads Sub RestartMonitor1Async(ByVal upgrade As Boolean)
            Me.RestartMonitor1Async(upgrade, Nothing)
        End Sub
        
        Public Overloads Sub RestartMonitor1Async(ByVal upgrade As Boolean, ByVal userState As Object)
            If (Me.RestartMonitor1OperationCompleted Is Nothing) Then
                Me.RestartMonitor1OperationCompleted = AddressOf Me.OnRestartMonitor1OperationCompleted
            End If
            ' Sends the single upgrade flag, and completion raises RestartMonitor1Completed.
            Me.InvokeAsync("RestartMonitor1", New Object() {upgrade}, Me.RestartMonitor1OperationCompleted, userState)
        End Sub
        
        Private Sub OnRestartMonitor1OperationCompleted(ByVal arg As Object)
            If (Not (Me.RestartMonitor1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status-only completion for the upgrade overload.
                RaiseEvent RestartMonitor1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter named contents and no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/WriteMonitorConfig", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WriteMonitorConfig(ByVal contents As String)
            ' contents is sent as element text, so the XML serializer escapes any markup it
            ' contains.
            Me.Invoke("WriteMonitorConfig", New Object() {contents})
        End Sub
        
        Public Overloads Sub WriteMonitorConfigAsync(ByVal contents As String)
            Me.WriteMonitorConfigAsync(contents, Nothing)
        End Sub
        
        Public Overloads Sub WriteMonitorConfigAsync(ByVal contents As String, ByVal userState As Object)
            If (Me.WriteMonitorConfigOperationCompleted Is Nothing) Then
                Me.WriteMonitorConfigOperationCompleted = AddressOf Me.OnWriteMonitorConfigOperationCompleted
            End If
            ' Asynchronous write with the same single String argument.
            Me.InvokeAsync("WriteMonitorConfig", New Object() {contents}, Me.WriteMonitorConfigOperationCompleted, userState)
        End Sub
        
        Private Sub OnWriteMonitorConfigOperationCompleted(ByVal arg As Object)
            If (Not (Me.WriteMonitorConfigCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports only whether the write failed or was cancelled.
                RaiseEvent WriteMonitorConfigCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation returning a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetMonitorDirectory", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorDirectory() As String
            ' Blocks for the directory string.
            Dim results() As Object = Me.Invoke("GetMonitorDirectory", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMonitorDirectoryAsync()
            Me.GetMonitorDirectoryAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetMonitorDirectoryAsync(ByVal userState As Object)
            If (Me.GetMonitorDirectoryOperationCompleted Is Nothing) Then
                Me.GetMonitorDirectoryOperationCompleted = AddressOf Me.OnGetMonitorDirectoryOperationCompleted
            End If
            ' Asynchronous form without arguments.
            Me.InvokeAsync("GetMonitorDirectory", New Object(-1) {}, Me.GetMonitorDirectoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorDirectoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorDirectoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The directory string arrives in GetMonitorDirectoryCompletedEventArgs.
                RaiseEvent GetMonitorDirectoryCompleted(Me, New GetMonitorDirectoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless String operation, separate from GetMonitorDirectory.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetMonitorLogsDirectory", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorLogsDirectory() As String
            ' Returns the String element of the response.
            Dim results() As Object = Me.Invoke("GetMonitorLogsDirectory", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMonitorLogsDirectoryAsync()
            Me.GetMonitorLogsDirectoryAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetMonitorLogsDirectoryAsync(ByVal userState As Object)
            If (Me.GetMonitorLogsDirectoryOperationCompleted Is Nothing) Then
                Me.GetMonitorLogsDirectoryOperationCompleted = AddressOf Me.OnGetMonitorLogsDirectoryOperationCompleted
            End If
            ' Asynchronous request with an empty argument array.
            Me.InvokeAsync("GetMonitorLogsDirectory", New Object(-1) {}, Me.GetMonitorLogsDirectoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorLogsDirectoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorLogsDirectoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the String through the typed args.
                RaiseEvent GetMonitorLogsDirectoryCompleted(Me, New GetMonitorLogsDirectoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two literals joined with &amp;, which still form one
        ''' constant operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetServiceManagerLogsD"& _ 
            "irectory", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServiceManagerLogsDirectory() As String
            ' Parameterless call that returns a String.
            Dim results() As Object = Me.Invoke("GetServiceManagerLogsDirectory", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetServiceManagerLogsDirectoryAsync()
            Me.GetServiceManagerLogsDirectoryAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetServiceManagerLogsDirectoryAsync(ByVal userState As Object)
            If (Me.GetServiceManagerLogsDirectoryOperationCompleted Is Nothing) Then
                Me.GetServiceManagerLogsDirectoryOperationCompleted = AddressOf Me.OnGetServiceManagerLogsDirectoryOperationCompleted
            End If
            ' Asynchronous form that sends nothing.
            Me.InvokeAsync("GetServiceManagerLogsDirectory", New Object(-1) {}, Me.GetServiceManagerLogsDirectoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServiceManagerLogsDirectoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServiceManagerLogsDirectoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result reaches handlers through
                ' GetServiceManagerLogsDirectoryCompletedEventArgs.
                RaiseEvent GetServiceManagerLogsDirectoryCompleted(Me, New GetServiceManagerLogsDirectoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless String operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetTemporaryDirectory", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTemporaryDirectory() As String
            ' Blocks for the returned String.
            Dim results() As Object = Me.Invoke("GetTemporaryDirectory", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTemporaryDirectoryAsync()
            Me.GetTemporaryDirectoryAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetTemporaryDirectoryAsync(ByVal userState As Object)
            If (Me.GetTemporaryDirectoryOperationCompleted Is Nothing) Then
                Me.GetTemporaryDirectoryOperationCompleted = AddressOf Me.OnGetTemporaryDirectoryOperationCompleted
            End If
            ' Asynchronous version with the cached callback.
            Me.InvokeAsync("GetTemporaryDirectory", New Object(-1) {}, Me.GetTemporaryDirectoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTemporaryDirectoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTemporaryDirectoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the String via GetTemporaryDirectoryCompletedEventArgs.
                RaiseEvent GetTemporaryDirectoryCompleted(Me, New GetTemporaryDirectoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation that returns an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetMonitorPID", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorPID() As Integer
            ' Blocks for the numeric response.
            Dim results() As Object = Me.Invoke("GetMonitorPID", New Object(-1) {})
            ' Under Option Strict Off, CType converts the boxed value to Integer at run time.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetMonitorPIDAsync()
            Me.GetMonitorPIDAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetMonitorPIDAsync(ByVal userState As Object)
            If (Me.GetMonitorPIDOperationCompleted Is Nothing) Then
                Me.GetMonitorPIDOperationCompleted = AddressOf Me.OnGetMonitorPIDOperationCompleted
            End If
            ' Asynchronous form, with the Integer delivered later in GetMonitorPIDCompleted.
            Me.InvokeAsync("GetMonitorPID", New Object(-1) {}, Me.GetMonitorPIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorPIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorPIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result arrives inside GetMonitorPIDCompletedEventArgs.
                RaiseEvent GetMonitorPIDCompleted(Me, New GetMonitorPIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless String operation whose action string is split across two literals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetConfigUtilitySettin"& _ 
            "gs", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfigUtilitySettings() As String
            ' Returns the settings as one String and does no parsing on the client side.
            Dim results() As Object = Me.Invoke("GetConfigUtilitySettings", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetConfigUtilitySettingsAsync()
            Me.GetConfigUtilitySettingsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetConfigUtilitySettingsAsync(ByVal userState As Object)
            If (Me.GetConfigUtilitySettingsOperationCompleted Is Nothing) Then
                Me.GetConfigUtilitySettingsOperationCompleted = AddressOf Me.OnGetConfigUtilitySettingsOperationCompleted
            End If
            ' Asynchronous read with no arguments.
            Me.InvokeAsync("GetConfigUtilitySettings", New Object(-1) {}, Me.GetConfigUtilitySettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetConfigUtilitySettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetConfigUtilitySettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The settings String reaches handlers through the typed args.
                RaiseEvent GetConfigUtilitySettingsCompleted(Me, New GetConfigUtilitySettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter, settings, and no return value. This is the write side of
        ''' GetConfigUtilitySettings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/SetConfigUtilitySettin"& _ 
            "gs", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetConfigUtilitySettings(ByVal settings As String)
            ' The settings String is sent unchanged as the only argument.
            Me.Invoke("SetConfigUtilitySettings", New Object() {settings})
        End Sub
        
        Public Overloads Sub SetConfigUtilitySettingsAsync(ByVal settings As String)
            Me.SetConfigUtilitySettingsAsync(settings, Nothing)
        End Sub
        
        Public Overloads Sub SetConfigUtilitySettingsAsync(ByVal settings As String, ByVal userState As Object)
            If (Me.SetConfigUtilitySettingsOperationCompleted Is Nothing) Then
                Me.SetConfigUtilitySettingsOperationCompleted = AddressOf Me.OnSetConfigUtilitySettingsOperationCompleted
            End If
            ' Asynchronous write with the same single argument.
            Me.InvokeAsync("SetConfigUtilitySettings", New Object() {settings}, Me.SetConfigUtilitySettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetConfigUtilitySettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetConfigUtilitySettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status-only completion.
                RaiseEvent SetConfigUtilitySettingsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless String operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetOverrideSettings", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOverrideSettings() As String
            ' Returns the override settings as a single String.
            Dim results() As Object = Me.Invoke("GetOverrideSettings", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOverrideSettingsAsync()
            Me.GetOverrideSettingsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetOverrideSettingsAsync(ByVal userState As Object)
            If (Me.GetOverrideSettingsOperationCompleted Is Nothing) Then
                Me.GetOverrideSettingsOperationCompleted = AddressOf Me.OnGetOverrideSettingsOperationCompleted
            End If
            ' Asynchronous read without arguments.
            Me.InvokeAsync("GetOverrideSettings", New Object(-1) {}, Me.GetOverrideSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOverrideSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOverrideSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the String via GetOverrideSettingsCompletedEventArgs.
                RaiseEvent GetOverrideSettingsCompleted(Me, New GetOverrideSettingsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter and no return value. This is the write side of GetOverrideSettings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/SetOverrideSettings", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetOverrideSettings(ByVal settings As String)
            ' settings is the only argument sent.
            Me.Invoke("SetOverrideSettings", New Object() {settings})
        End Sub
        
        Public Overloads Sub SetOverrideSettingsAsync(ByVal settings As String)
            Me.SetOverrideSettingsAsync(settings, Nothing)
        End Sub
        
        Public Overloads Sub SetOverrideSettingsAsync(ByVal settings As String, ByVal userState As Object)
            If (Me.SetOverrideSettingsOperationCompleted Is Nothing) Then
                Me.SetOverrideSettingsOperationCompleted = AddressOf Me.OnSetOverrideSettingsOperationCompleted
            End If
            ' Same single String, sent asynchronously.
            Me.InvokeAsync("SetOverrideSettings", New Object() {settings}, Me.SetOverrideSettingsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetOverrideSettingsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetOverrideSettingsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers see only error, cancellation and token.
                RaiseEvent SetOverrideSettingsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation whose result is an array of Strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetServerIps", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerIps() As String()
            ' Blocks until the array element of the response has been deserialized.
            Dim results() As Object = Me.Invoke("GetServerIps", New Object(-1) {})
            ' Cast to String(), so an empty response element yields Nothing rather than an empty
            ' array.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetServerIpsAsync()
            Me.GetServerIpsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetServerIpsAsync(ByVal userState As Object)
            If (Me.GetServerIpsOperationCompleted Is Nothing) Then
                Me.GetServerIpsOperationCompleted = AddressOf Me.OnGetServerIpsOperationCompleted
            End If
            ' Asynchronous form without arguments.
            Me.InvokeAsync("GetServerIps", New Object(-1) {}, Me.GetServerIpsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServerIpsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServerIpsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String array reaches handlers inside GetServerIpsCompletedEventArgs.
                RaiseEvent GetServerIpsCompleted(Me, New GetServerIpsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two String parameters, exe and arguments, returning an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/StartProcess", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartProcess(ByVal exe As String, ByVal arguments As String) As Integer
            ' exe goes first and arguments second. Both are Strings, so swapping them would
            ' compile unnoticed.
            Dim results() As Object = Me.Invoke("StartProcess", New Object() {exe, arguments})
            ' The Integer in the response is converted at run time from the boxed result.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub StartProcessAsync(ByVal exe As String, ByVal arguments As String)
            Me.StartProcessAsync(exe, arguments, Nothing)
        End Sub
        
        Public Overloads Sub StartProcessAsync(ByVal exe As String, ByVal arguments As String, ByVal userState As Object)
            If (Me.StartProcessOperationCompleted Is Nothing) Then
                Me.StartProcessOperationCompleted = AddressOf Me.OnStartProcessOperationCompleted
            End If
            ' Same two-String array as the blocking call, completing through
            ' StartProcessCompleted.
            Me.InvokeAsync("StartProcess", New Object() {exe, arguments}, Me.StartProcessOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartProcessOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartProcessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result is delivered in StartProcessCompletedEventArgs.
                RaiseEvent StartProcessCompleted(Me, New StartProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The plain ExecuteScript overload, which keeps the method name as its message name and
        ''' sends a String and an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ExecuteScript", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function ExecuteScript(ByVal script As String, ByVal engineId As Integer) As Integer
            ' script then engineId, with the Integer result read from the first response element.
            Dim results() As Object = Me.Invoke("ExecuteScript", New Object() {script, engineId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ExecuteScriptAsync(ByVal script As String, ByVal engineId As Integer)
            Me.ExecuteScriptAsync(script, engineId, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteScriptAsync(ByVal script As String, ByVal engineId As Integer, ByVal userState As Object)
            If (Me.ExecuteScriptOperationCompleted Is Nothing) Then
                Me.ExecuteScriptOperationCompleted = AddressOf Me.OnExecuteScriptOperationCompleted
            End If
            ' Asynchronous two-argument form with its own callback, separate from the
            ' variable-taking overloads.
            Me.InvokeAsync("ExecuteScript", New Object() {script, engineId}, Me.ExecuteScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteScriptOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result arrives in ExecuteScriptCompletedEventArgs.
                RaiseEvent ExecuteScriptCompleted(Me, New ExecuteScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sent as ExecuteScriptWithVariables under message name ExecuteScript1. IsNullable False
        ''' on the array items means Nothing entries are left out instead of written as nil
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ExecuteScriptWithVari"& _ 
            "ables", RequestElementName:="ExecuteScriptWithVariables", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseElementName:="ExecuteScriptWithVariablesResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="ExecuteScript1")>  _
        Public Overloads Function ExecuteScript(ByVal script As String, ByVal engineId As Integer, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal variables() As ScriptVariable) As <System.Xml.Serialization.XmlElementAttribute("ExecuteScriptWithVariablesResult")> Integer
            ' The ScriptVariable array is passed as one boxed element, so a Nothing array and an
            ' empty array are both allowed at this point.
            Dim results() As Object = Me.Invoke("ExecuteScript1", New Object() {script, engineId, variables})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The asynchronous name is suffixed because its parameter list would otherwise overlap the
        ''' plain overload's userState form.
        ''' </summary>
        Public Overloads Sub ExecuteScript1Async(ByVal script As String, ByVal engineId As Integer, ByVal variables() As ScriptVariable)
            Me.ExecuteScript1Async(script, engineId, variables, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteScript1Async(ByVal script As String, ByVal engineId As Integer, ByVal variables() As ScriptVariable, ByVal userState As Object)
            If (Me.ExecuteScript1OperationCompleted Is Nothing) Then
                Me.ExecuteScript1OperationCompleted = AddressOf Me.OnExecuteScript1OperationCompleted
            End If
            ' The ScriptVariable array is the third argument, and completion goes only to
            ' ExecuteScript1Completed.
            Me.InvokeAsync("ExecuteScript1", New Object() {script, engineId, variables}, Me.ExecuteScript1OperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteScript1OperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteScript1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result arrives in ExecuteScript1CompletedEventArgs.
                RaiseEvent ExecuteScript1Completed(Me, New ExecuteScript1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sent as ExecuteScriptWithJsonVariables under message name ExecuteScript2. The result
        ''' element is ExecuteScriptWithJsonVariablesResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ExecuteScriptWithJson"& _ 
            "Variables", RequestElementName:="ExecuteScriptWithJsonVariables", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseElementName:="ExecuteScriptWithJsonVariablesResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="ExecuteScript2")>  _
        Public Overloads Function ExecuteScript(ByVal script As String, ByVal engineId As Integer, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal variables() As JsonSerializedScriptVariable) As <System.Xml.Serialization.XmlElementAttribute("ExecuteScriptWithJsonVariablesResult")> Integer
            ' Same three-slot argument shape as ExecuteScript1, but with
            ' JsonSerializedScriptVariable items.
            Dim results() As Object = Me.Invoke("ExecuteScript2", New Object() {script, engineId, variables})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ExecuteScript2Async(ByVal script As String, ByVal engineId As Integer, ByVal variables() As JsonSerializedScriptVariable)
            Me.ExecuteScript2Async(script, engineId, variables, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteScript2Async(ByVal script As String, ByVal engineId As Integer, ByVal variables() As JsonSerializedScriptVariable, ByVal userState As Object)
            If (Me.ExecuteScript2OperationCompleted Is Nothing) Then
                Me.ExecuteScript2OperationCompleted = AddressOf Me.OnExecuteScript2OperationCompleted
            End If
            ' The JsonSerializedScriptVariable array travels as the third argument.
            Me.InvokeAsync("ExecuteScript2", New Object() {script, engineId, variables}, Me.ExecuteScript2OperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteScript2OperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteScript2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result arrives in ExecuteScript2CompletedEventArgs.
                RaiseEvent ExecuteScript2Completed(Me, New ExecuteScript2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter, sql, returning a DataTable.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ExecuteSql", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteSql(ByVal sql As String) As System.Data.DataTable
            ' The sql text is sent as-is. This client does no escaping or parameter binding beyond
            ' XML serialization.
            Dim results() As Object = Me.Invoke("ExecuteSql", New Object() {sql})
            ' An empty response element yields Nothing rather than an empty DataTable.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub ExecuteSqlAsync(ByVal sql As String)
            Me.ExecuteSqlAsync(sql, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteSqlAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.ExecuteSqlOperationCompleted Is Nothing) Then
                Me.ExecuteSqlOperationCompleted = AddressOf Me.OnExecuteSqlOperationCompleted
            End If
            ' Asynchronous form that sends the same single String.
            Me.InvokeAsync("ExecuteSql", New Object() {sql}, Me.ExecuteSqlOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteSqlOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteSqlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataTable reaches handlers through ExecuteSqlCompletedEventArgs.
                RaiseEvent ExecuteSqlCompleted(Me, New ExecuteSqlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter returning an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ExecuteSqlNonQuery", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteSqlNonQuery(ByVal sql As String) As Integer
            ' Blocks for the Integer that the service returns for the statement.
            Dim results() As Object = Me.Invoke("ExecuteSqlNonQuery", New Object() {sql})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub ExecuteSqlNonQueryAsync(ByVal sql As String)
            Me.ExecuteSqlNonQueryAsync(sql, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteSqlNonQueryAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.ExecuteSqlNonQueryOperationCompleted Is Nothing) Then
                Me.ExecuteSqlNonQueryOperationCompleted = AddressOf Me.OnExecuteSqlNonQueryOperationCompleted
            End If
            ' Asynchronous form, with the Integer delivered in ExecuteSqlNonQueryCompleted.
            Me.InvokeAsync("ExecuteSqlNonQuery", New Object() {sql}, Me.ExecuteSqlNonQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteSqlNonQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteSqlNonQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result arrives inside ExecuteSqlNonQueryCompletedEventArgs.
                RaiseEvent ExecuteSqlNonQueryCompleted(Me, New ExecuteSqlNonQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter returning a String, with the action name split across two literals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ExecuteSqlResultAsStrin"& _ 
            "g", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteSqlResultAsString(ByVal sql As String) As String
            ' The result is returned as received and is not parsed on the client.
            Dim results() As Object = Me.Invoke("ExecuteSqlResultAsString", New Object() {sql})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ExecuteSqlResultAsStringAsync(ByVal sql As String)
            Me.ExecuteSqlResultAsStringAsync(sql, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteSqlResultAsStringAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.ExecuteSqlResultAsStringOperationCompleted Is Nothing) Then
                Me.ExecuteSqlResultAsStringOperationCompleted = AddressOf Me.OnExecuteSqlResultAsStringOperationCompleted
            End If
            ' Asynchronous form that sends the sql text alone.
            Me.InvokeAsync("ExecuteSqlResultAsString", New Object() {sql}, Me.ExecuteSqlResultAsStringOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteSqlResultAsStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteSqlResultAsStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result arrives in ExecuteSqlResultAsStringCompletedEventArgs.
                RaiseEvent ExecuteSqlResultAsStringCompleted(Me, New ExecuteSqlResultAsStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as ExecuteSqlResultAsString, but with its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ExecuteSqlResultAsBase"& _ 
            "64String", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteSqlResultAsBase64String(ByVal sql As String) As String
            ' Returns the String from the response without decoding it. Turning it into bytes is
            ' up to the caller, for example with Convert.FromBase64String.
            Dim results() As Object = Me.Invoke("ExecuteSqlResultAsBase64String", New Object() {sql})
            ' A plain String cast, with no Base64 validation on this side.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ExecuteSqlResultAsBase64StringAsync(ByVal sql As String)
            Me.ExecuteSqlResultAsBase64StringAsync(sql, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteSqlResultAsBase64StringAsync(ByVal sql As String, ByVal userState As Object)
            If (Me.ExecuteSqlResultAsBase64StringOperationCompleted Is Nothing) Then
                Me.ExecuteSqlResultAsBase64StringOperationCompleted = AddressOf Me.OnExecuteSqlResultAsBase64StringOperationCompleted
            End If
            ' Asynchronous form that sends the single sql String.
            Me.InvokeAsync("ExecuteSqlResultAsBase64String", New Object() {sql}, Me.ExecuteSqlResultAsBase64StringOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteSqlResultAsBase64StringOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteSqlResultAsBase64StringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result arrives in ExecuteSqlResultAsBase64StringCompletedEventArgs.
                RaiseEvent ExecuteSqlResultAsBase64StringCompleted(Me, New ExecuteSqlResultAsBase64StringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three parameters: a Long affinity followed by Integer priority and numaNode, with no
        ''' return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/SetSolneZaAffinityAndPr"& _ 
            "iority", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetSolneZaAffinityAndPriority(ByVal affinity As Long, ByVal priority As Integer, ByVal numaNode As Integer)
            ' affinity is a 64-bit Long, so bit masks above bit 31 survive. priority and numaNode
            ' are both Integers, so swapping them would compile.
            Me.Invoke("SetSolneZaAffinityAndPriority", New Object() {affinity, priority, numaNode})
        End Sub
        
        Public Overloads Sub SetSolneZaAffinityAndPriorityAsync(ByVal affinity As Long, ByVal priority As Integer, ByVal numaNode As Integer)
            Me.SetSolneZaAffinityAndPriorityAsync(affinity, priority, numaNode, Nothing)
        End Sub
        
        Public Overloads Sub SetSolneZaAffinityAndPriorityAsync(ByVal affinity As Long, ByVal priority As Integer, ByVal numaNode As Integer, ByVal userState As Object)
            If (Me.SetSolneZaAffinityAndPriorityOperationCompleted Is Nothing) Then
                Me.SetSolneZaAffinityAndPriorityOperationCompleted = AddressOf Me.OnSetSolneZaAffinityAndPriorityOperationCompleted
            End If
            ' The three values are boxed in the same order as in the blocking call.
            Me.InvokeAsync("SetSolneZaAffinityAndPriority", New Object() {affinity, priority, numaNode}, Me.SetSolneZaAffinityAndPriorityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetSolneZaAffinityAndPriorityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetSolneZaAffinityAndPriorityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status-only completion for the affinity and priority call.
                RaiseEvent SetSolneZaAffinityAndPriorityCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One String parameter, cacheSection, and no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/ClearCache", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ClearCache(ByVal cacheSection As String)
            ' cacheSection is sent unchanged as the only argument.
            Me.Invoke("ClearCache", New Object() {cacheSection})
        End Sub
        
        Public Overloads Sub ClearCacheAsync(ByVal cacheSection As String)
            Me.ClearCacheAsync(cacheSection, Nothing)
        End Sub
        
        Public Overloads Sub ClearCacheAsync(ByVal cacheSection As String, ByVal userState As Object)
            If (Me.ClearCacheOperationCompleted Is Nothing) Then
                Me.ClearCacheOperationCompleted = AddressOf Me.OnClearCacheOperationCompleted
            End If
            ' Asynchronous form with the same single String.
            Me.InvokeAsync("ClearCache", New Object() {cacheSection}, Me.ClearCacheOperationCompleted, userState)
        End Sub
        
        Private Sub OnClearCacheOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClearCacheCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers see only error, cancellation and token.
                RaiseEvent ClearCacheCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A String path and a Boolean flag in, a String out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/GetDownloadUrl", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDownloadUrl(ByVal filePath As String, ByVal secureConnection As Boolean) As String
            ' filePath then secureConnection, with the String result read from the first response
            ' element.
            Dim results() As Object = Me.Invoke("GetDownloadUrl", New Object() {filePath, secureConnection})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDownloadUrlAsync(ByVal filePath As String, ByVal secureConnection As Boolean)
            Me.GetDownloadUrlAsync(filePath, secureConnection, Nothing)
        End Sub
        
        Public Overloads Sub GetDownloadUrlAsync(ByVal filePath As String, ByVal secureConnection As Boolean, ByVal userState As Object)
            If (Me.GetDownloadUrlOperationCompleted Is Nothing) Then
                Me.GetDownloadUrlOperationCompleted = AddressOf Me.OnGetDownloadUrlOperationCompleted
            End If
            ' Both values are boxed in the same order as in the blocking call.
            Me.InvokeAsync("GetDownloadUrl", New Object() {filePath, secureConnection}, Me.GetDownloadUrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDownloadUrlOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDownloadUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result reaches handlers through GetDownloadUrlCompletedEventArgs.
                RaiseEvent GetDownloadUrlCompleted(Me, New GetDownloadUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five String parameters in a fixed order and no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/WriteUserActivity", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub WriteUserActivity(ByVal logPrefix As String, ByVal userName As String, ByVal clientIP As String, ByVal path As String, ByVal action As String)
            ' The order is logPrefix, userName, clientIP, path, action. All five are Strings, so a
            ' misordered call still compiles.
            Me.Invoke("WriteUserActivity", New Object() {logPrefix, userName, clientIP, path, action})
        End Sub
        
        Public Overloads Sub WriteUserActivityAsync(ByVal logPrefix As String, ByVal userName As String, ByVal clientIP As String, ByVal path As String, ByVal action As String)
            ' Forwards the five values with a Nothing token.
            Me.WriteUserActivityAsync(logPrefix, userName, clientIP, path, action, Nothing)
        End Sub
        
        Public Overloads Sub WriteUserActivityAsync(ByVal logPrefix As String, ByVal userName As String, ByVal clientIP As String, ByVal path As String, ByVal action As String, ByVal userState As Object)
            If (Me.WriteUserActivityOperationCompleted Is Nothing) Then
                Me.WriteUserActivityOperationCompleted = AddressOf Me.OnWriteUserActivityOperationCompleted
            End If
            ' Sends the same five-element array as the blocking call.
            Me.InvokeAsync("WriteUserActivity", New Object() {logPrefix, userName, clientIP, path, action}, Me.WriteUserActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnWriteUserActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.WriteUserActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status-only completion.
                RaiseEvent WriteUserActivityCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A String message and an Integer identifier, with no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/SendMail", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SendMail(ByVal xmlMessage As String, ByVal mailConfigUserId As Integer)
            ' xmlMessage is sent as element text, so its markup is escaped by the serializer
            ' rather than embedded as child elements.
            Me.Invoke("SendMail", New Object() {xmlMessage, mailConfigUserId})
        End Sub
        
        Public Overloads Sub SendMailAsync(ByVal xmlMessage As String, ByVal mailConfigUserId As Integer)
            Me.SendMailAsync(xmlMessage, mailConfigUserId, Nothing)
        End Sub
        
        Public Overloads Sub SendMailAsync(ByVal xmlMessage As String, ByVal mailConfigUserId As Integer, ByVal userState As Object)
            If (Me.SendMailOperationCompleted Is Nothing) Then
                Me.SendMailOperationCompleted = AddressOf Me.OnSendMailOperationCompleted
            End If
            ' Asynchronous form that sends the message and identifier in the same order.
            Me.InvokeAsync("SendMail", New Object() {xmlMessage, mailConfigUserId}, Me.SendMailOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMailOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers learn only whether the send request failed or was cancelled.
                RaiseEvent SendMailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation with no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/ServerUtilities/InitializeWebService", RequestNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/ServerUtilities", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InitializeWebService()
            ' Sends an empty request and ignores the response array.
            Me.Invoke("InitializeWebService", New Object(-1) {})
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync()
            Me.InitializeWebServiceAsync(Nothing)
        End Sub
        
        Public Overloads Sub InitializeWebServiceAsync(ByVal userState As Object)
            If (Me.InitializeWebServiceOperationCompleted Is Nothing) Then
                Me.InitializeWebServiceOperationCompleted = AddressOf Me.OnInitializeWebServiceOperationCompleted
            End If
            ' Asynchronous form without arguments, using the last cached callback field.
            Me.InvokeAsync("InitializeWebService", New Object(-1) {}, Me.InitializeWebServiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnInitializeWebServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.InitializeWebServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Status-only completion.
                RaiseEvent InitializeWebServiceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Re-exposes the base cancellation so callers can stop a pending asynchronous call by the
        ''' token they passed in.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Only a pending call started with this same userState is cancelled. Its Completed
            ' event then reports Cancelled as True.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local endpoint for the automatic
        ''' default-credentials rule used by the constructor and the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing address is treated as not local, which lets the Url setter handle an unset
            ' base Url without building a Uri.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' An address that is not an absolute URI makes this constructor throw
            ' UriFormatException, which reaches the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Both tests must pass. The host is compared as text, ignoring case, so LOCALHOST on
            ' port 1024 counts, while a loopback IP address or localhost on port 1023 does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Local endpoint: the constructor will turn on default credentials.
                Return true
            Else
                ' Anything else, including localhost below port 1024, is treated as remote.
                Return false
            End If
        End Function
    End Class
    
End Namespace
