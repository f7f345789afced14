' Client proxy for a SOAP file-system web service, offering both blocking and event-based calls.
' Synchronous methods send one request through Invoke and cast the first returned value to the
' result type. Asynchronous overloads pass a shared completion delegate, created on first use and
' stored in a field, to InvokeAsync. That callback then raises the matching public event with the
' results, error, cancellation flag and caller's state.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileSystem
    
    Partial Public Class FileSystem
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion events for the asynchronous operations; the GetFullPath callback below shows
        ''' how an event is raised, with the sender and an arguments object built from the finished
        ''' call.
        ''' </summary>
        Public Event CreateTextFile2Completed As CreateTextFile2CompletedEventHandler
        
        Public Event CreateTextFile3Completed As CreateTextFile3CompletedEventHandler
        
        Public Event CreateBinaryCompleted As CreateBinaryCompletedEventHandler
        
        Public Event ReadBinaryCompleted As ReadBinaryCompletedEventHandler
        
        Public Event CreateTextFile4Completed As CreateTextFile4CompletedEventHandler
        
        Public Event BackupToGoogleDriveCompleted As BackupToGoogleDriveCompletedEventHandler
        
        Public Event RestoreFileFromGoogleDriveCompleted As RestoreFileFromGoogleDriveCompletedEventHandler
        
        Public Event DownloadFileCompleted As DownloadFileCompletedEventHandler
        
        Public Event DownloadFile1Completed As DownloadFile1CompletedEventHandler
        
        Public Event ReadFileCompleted As ReadFileCompletedEventHandler
        
        Public Event ReadFileExtendedCompleted As ReadFileExtendedCompletedEventHandler
        
        Public Event GetFileCodePageCompleted As GetFileCodePageCompletedEventHandler
        
        Public Event RenameDirectoryCompleted As RenameDirectoryCompletedEventHandler
        
        Public Event RenameFileCompleted As RenameFileCompletedEventHandler
        
        Public Event DeleteEmptyDirectoryStructureCompleted As DeleteEmptyDirectoryStructureCompletedEventHandler
        
        Public Event ExtractCompleted As ExtractCompletedEventHandler
        
        Public Event Extract1Completed As Extract1CompletedEventHandler
        
        Public Event SetQuotaCompleted As SetQuotaCompletedEventHandler
        
        Public Event DeleteQuotaCompleted As DeleteQuotaCompletedEventHandler
        
        Public Event GetMountPointCompleted As GetMountPointCompletedEventHandler
        
        Public Event QuotasEnabledCompleted As QuotasEnabledCompletedEventHandler
        
        Public Event SendFileEventNotificationCompleted As SendFileEventNotificationCompletedEventHandler
        
        Public Event InitializeWebServiceCompleted As InitializeWebServiceCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and request/response namespaces must match the server's contract
        ''' exactly. Literal wrapped style puts the parameters inside an element named after the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetFullPath", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFullPath(ByVal path As String) As String
            ' Invoke blocks until the reply arrives and returns the response values as an array,
            ' with the operation's return value at index 0; a SOAP fault surfaces as an exception
            ' here instead.
            Dim results() As Object = Me.Invoke("GetFullPath", New Object() {path})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so concurrent calls started through this overload
        ''' cannot be told apart in the completion handler.
        ''' </summary>
        Public Overloads Sub GetFullPathAsync(ByVal path As String)
            Me.GetFullPathAsync(path, Nothing)
        End Sub
        
        Public Overloads Sub GetFullPathAsync(ByVal path As String, ByVal userState As Object)
            ' The delegate is created only once and reused by every later call, keeping a single
            ' callback instance per proxy.
            If (Me.GetFullPathOperationCompleted Is Nothing) Then
                Me.GetFullPathOperationCompleted = AddressOf Me.OnGetFullPathOperationCompleted
            End If
            ' Returns without waiting; the result arrives later through the stored callback, which
            ' receives the caller's userState unchanged.
            Me.InvokeAsync("GetFullPath", New Object() {path}, Me.GetFullPathOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFullPathOperationCompleted(ByVal arg As Object)
            ' GetFullPathCompletedEvent is the hidden backing field Visual Basic creates for the
            ' GetFullPathCompleted event; when no handler is attached, the result is dropped
            ' without building event arguments.
            If (Not (Me.GetFullPathCompletedEvent) Is Nothing) Then
                ' The error from a failed call is carried in invokeArgs.Error rather than thrown.
                ' Results holds the same array shape as the synchronous call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFullPathCompleted(Me, New GetFullPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetOwner", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOwner(ByVal fileOrDirectory As String) As String
            ' Same pattern as GetFullPath: the single path string is sent as the wrapped parameter
            ' and the owner comes back as the first result.
            Dim results() As Object = Me.Invoke("GetOwner", New Object() {fileOrDirectory})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOwnerAsync(ByVal fileOrDirectory As String)
            Me.GetOwnerAsync(fileOrDirectory, Nothing)
        End Sub
        
        Public Overloads Sub GetOwnerAsync(ByVal fileOrDirectory As String, ByVal userState As Object)
            ' Lazily sets up the GetOwner callback, as GetFullPathAsync does, so repeated async
            ' calls share one delegate.
            If (Me.GetOwnerOperationCompleted Is Nothing) Then
                Me.GetOwnerOperationCompleted = AddressOf Me.OnGetOwnerOperationCompleted
            End If
            Me.InvokeAsync("GetOwner", New Object() {fileOrDirectory}, Me.GetOwnerOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
