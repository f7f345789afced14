' Client calls for a remote file-system SOAP service: user home lookup, symlink validation, folder
' settings, move and copy, compression, drive queries, and directory and file listings. Each
' operation has a blocking method that calls Invoke and casts the first result, an async overload
' that passes Nothing as the state, and an async overload that creates a shared completion
' delegate on first use and calls InvokeAsync. A private handler then turns the base class's
' InvokeCompletedEventArgs into a typed Completed event. Callers must subscribe to that event
' before starting an async call, because a completion that finds no handler is dropped. The
' GetDirectories and GetFiles overloads are told apart on the wire by MessageName strings, which
' must match the names passed to Invoke.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileSystem
    
    Partial Public Class FileSystem
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the asynchronous GetOwner call. The base class calls it once the
        ''' reply or an error is in.
        ''' </summary>
        Private Sub OnGetOwnerOperationCompleted(ByVal arg As Object)
            ' The hidden GetOwnerCompletedEvent field is Nothing when no handler is subscribed. In
            ' that case no event args are built and the reply is dropped.
            If (Not (Me.GetOwnerCompletedEvent) Is Nothing) Then
                ' The base protocol passes its completion callbacks an InvokeCompletedEventArgs,
                ' so this cast matches calls started through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed on as the whole deserialized response array. Error is set
                ' instead when the call faulted or failed in transport, and Cancelled is set when
                ' the base class's CancelAsync stopped it.
                RaiseEvent GetOwnerCompleted(Me, New GetOwnerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetUserHome", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserHome(ByVal user As String) As String
            ' Invoke blocks until the reply arrives and throws a SoapException for a server fault.
            ' The returned array holds the return value first, then any out parameters.
            Dim results() As Object = Me.Invoke("GetUserHome", New Object() {user})
            ' Element 0 is the unwrapped result string. Converting Object to String leaves Nothing
            ' as Nothing if the reply carried no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserHomeAsync(ByVal user As String)
            ' With a userState of Nothing, several calls can be pending at once, but their
            ' handlers cannot tell which call a completion belongs to.
            Me.GetUserHomeAsync(user, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserHomeAsync(ByVal user As String, ByVal userState As Object)
            ' The delegate field is created on the first async call and reused by every later
            ' GetUserHome call on this instance, so no delegate is allocated per call.
            If (Me.GetUserHomeOperationCompleted Is Nothing) Then
                ' Binds the callback to this instance's handler, so completions reach this
                ' object's GetUserHomeCompleted event.
                Me.GetUserHomeOperationCompleted = AddressOf Me.OnGetUserHomeOperationCompleted
            End If
            ' Returns at once, and the reply is delivered later through the callback. The base
            ' class rejects a non-null userState that another pending call on this instance is
            ' still using.
            Me.InvokeAsync("GetUserHome", New Object() {user}, Me.GetUserHomeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for GetUserHome. It gives the raw Results array to
        ''' GetUserHomeCompletedEventArgs, and handlers should check Error before reading a result.
        ''' </summary>
        Private Sub OnGetUserHomeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUserHomeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUserHomeCompleted(Me, New GetUserHomeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/ValidateSymlink", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ValidateSymlink(ByVal rootDirectory As String, ByVal fileOrDirectory As String)
            ' ValidateSymlink returns nothing, so the array from Invoke is discarded. Any failure
            ' the server reports reaches the caller only as an exception thrown by Invoke.
            Me.Invoke("ValidateSymlink", New Object() {rootDirectory, fileOrDirectory})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateSymlinkAsync(ByVal rootDirectory As String, ByVal fileOrDirectory As String)
            ' Forwards with a userState of Nothing, so this call carries no token for matching or
            ' cancelling.
            Me.ValidateSymlinkAsync(rootDirectory, fileOrDirectory, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateSymlinkAsync(ByVal rootDirectory As String, ByVal fileOrDirectory As String, ByVal userState As Object)
            ' Created on first use and then shared by all ValidateSymlink async calls on this
            ' instance.
            If (Me.ValidateSymlinkOperationCompleted Is Nothing) Then
                Me.ValidateSymlinkOperationCompleted = AddressOf Me.OnValidateSymlinkOperationCompleted
            End If
            ' The values must stay in the declared order, rootDirectory then fileOrDirectory,
            ' because the base class matches array entries to the method's parameters by position.
            Me.InvokeAsync("ValidateSymlink", New Object() {rootDirectory, fileOrDirectory}, Me.ValidateSymlinkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handler for ValidateSymlink. No typed args class is used, since the operation has no
        ''' result.
        ''' </summary>
        Private Sub OnValidateSymlinkOperationCompleted(ByVal arg As Object)
            If (Not (Me.ValidateSymlinkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs carries only Error, Cancelled and UserState. A
                ' handler learns that validation failed only from a non-Nothing Error.
                RaiseEvent ValidateSymlinkCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetFolderConfig", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFolderConfig(ByVal folder As String) As FolderConfig
            ' Sends the folder path and waits for the serialized FolderConfig reply.
            Dim results() As Object = Me.Invoke("GetFolderConfig", New Object() {folder})
            ' A reference cast of element 0. If the reply held no FolderConfig element, callers
            ' receive Nothing rather than an empty object.
            Return CType(results(0),FolderConfig)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFolderConfigAsync(ByVal folder As String)
            ' Convenience overload without a state token.
            Me.GetFolderConfigAsync(folder, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFolderConfigAsync(ByVal folder As String, ByVal userState As Object)
            ' Lazily creates the shared GetFolderConfig completion delegate.
            If (Me.GetFolderConfigOperationCompleted Is Nothing) Then
                Me.GetFolderConfigOperationCompleted = AddressOf Me.OnGetFolderConfigOperationCompleted
            End If
            ' The one-element array carries the folder argument to the operation.
            Me.InvokeAsync("GetFolderConfig", New Object() {folder}, Me.GetFolderConfigOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFolderConfigOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFolderConfigCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached. The Results array goes whole into
                ' GetFolderConfigCompletedEventArgs.
                RaiseEvent GetFolderConfigCompleted(Me, New GetFolderConfigCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/Move", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Move(ByVal rootDirectory As String, ByVal currentDirectory As String, ByVal files() As String, ByVal destinationFiles() As String, ByVal overwrite As Boolean, ByVal serializedDirectorySecurity As String)
            ' Sends all six values in parameter order. The files and destinationFiles arrays are
            ' sent as given, with no local check that their lengths match or that either is
            ' non-Nothing; any such rule is enforced, if at all, by the server.
            Me.Invoke("Move", New Object() {rootDirectory, currentDirectory, files, destinationFiles, overwrite, serializedDirectorySecurity})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveAsync(ByVal rootDirectory As String, ByVal currentDirectory As String, ByVal files() As String, ByVal destinationFiles() As String, ByVal overwrite As Boolean, ByVal serializedDirectorySecurity As String)
            ' Forwards with no state token, so overlapping untokened moves cannot be told apart in
            ' MoveCompleted.
            Me.MoveAsync(rootDirectory, currentDirectory, files, destinationFiles, overwrite, serializedDirectorySecurity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveAsync(ByVal rootDirectory As String, ByVal currentDirectory As String, ByVal files() As String, ByVal destinationFiles() As String, ByVal overwrite As Boolean, ByVal serializedDirectorySecurity As String, ByVal userState As Object)
            ' One delegate is shared by every MoveAsync call on this instance.
            If (Me.MoveOperationCompleted Is Nothing) Then
                Me.MoveOperationCompleted = AddressOf Me.OnMoveOperationCompleted
            End If
            ' The argument order matches the synchronous Move, so both paths produce the same
            ' request body.
            Me.InvokeAsync("Move", New Object() {rootDirectory, currentDirectory, files, destinationFiles, overwrite, serializedDirectorySecurity}, Me.MoveOperationCompleted, userState)
        End Sub
        
        Private Sub OnMoveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Move has no return value, so handlers get only the error, cancellation flag and
                ' state token.
                RaiseEvent MoveCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/Copy", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Copy(ByVal rootDirectory As String, ByVal currentDirectory As String, ByVal files() As String, ByVal destinationFiles() As String, ByVal overwrite As Boolean, ByVal serializedDirectorySecurity As String)
            ' Same parameter list and order as Move. Only the operation name and SOAP action
            ' differ, so a swap between the two changes behaviour without any compile error.
            Me.Invoke("Copy", New Object() {rootDirectory, currentDirectory, files, destinationFiles, overwrite, serializedDirectorySecurity})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CopyAsync(ByVal rootDirectory As String, ByVal currentDirectory As String, ByVal files() As String, ByVal destinationFiles() As String, ByVal overwrite As Boolean, ByVal serializedDirectorySecurity As String)
            ' Convenience overload that passes Nothing as the state.
            Me.CopyAsync(rootDirectory, currentDirectory, files, destinationFiles, overwrite, serializedDirectorySecurity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CopyAsync(ByVal rootDirectory As String, ByVal currentDirectory As String, ByVal files() As String, ByVal destinationFiles() As String, ByVal overwrite As Boolean, ByVal serializedDirectorySecurity As String, ByVal userState As Object)
            ' Lazily creates the shared Copy completion delegate.
            If (Me.CopyOperationCompleted Is Nothing) Then
                Me.CopyOperationCompleted = AddressOf Me.OnCopyOperationCompleted
            End If
            ' Parameter order is identical to the synchronous Copy call.
            Me.InvokeAsync("Copy", New Object() {rootDirectory, currentDirectory, files, destinationFiles, overwrite, serializedDirectorySecurity}, Me.CopyOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyOperationCompleted(ByVal arg As Object)
            If (Not (Me.CopyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with Move, Error is the only way a handler sees that the copy failed.
                RaiseEvent CopyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CompressFiles", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompressFiles(ByVal rootDirectory As String, ByVal files() As String, ByVal serializedDirectorySecurity As String, ByVal maxContentsBytes As Long) As String
            ' maxContentsBytes is a Long, mapped to xsd:long, so a limit above the Integer range,
            ' such as 5,000,000,000, is sent intact.
            Dim results() As Object = Me.Invoke("CompressFiles", New Object() {rootDirectory, files, serializedDirectorySecurity, maxContentsBytes})
            ' The response is a single string taken from element 0 of the results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompressFilesAsync(ByVal rootDirectory As String, ByVal files() As String, ByVal serializedDirectorySecurity As String, ByVal maxContentsBytes As Long)
            ' Forwards with a state of Nothing.
            Me.CompressFilesAsync(rootDirectory, files, serializedDirectorySecurity, maxContentsBytes, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompressFilesAsync(ByVal rootDirectory As String, ByVal files() As String, ByVal serializedDirectorySecurity As String, ByVal maxContentsBytes As Long, ByVal userState As Object)
            ' Creates the CompressFiles completion delegate once per instance.
            If (Me.CompressFilesOperationCompleted Is Nothing) Then
                Me.CompressFilesOperationCompleted = AddressOf Me.OnCompressFilesOperationCompleted
            End If
            ' The four arguments keep the synchronous method's order: root, file list, security
            ' string, byte limit.
            Me.InvokeAsync("CompressFiles", New Object() {rootDirectory, files, serializedDirectorySecurity, maxContentsBytes}, Me.CompressFilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCompressFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.CompressFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result reaches handlers through CompressFilesCompletedEventArgs,
                ' built from the raw Results array.
                RaiseEvent CompressFilesCompleted(Me, New CompressFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetFreeSpaceForDrive", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFreeSpaceForDrive(ByVal drive As String) As Long
            ' Sends the drive identifier as given. Any parsing of it is left to the server.
            Dim results() As Object = Me.Invoke("GetFreeSpaceForDrive", New Object() {drive})
            ' Converting Object to Long unboxes the deserialized value. Under VB rules a Nothing
            ' element would become 0, which looks the same as a drive with no free space.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFreeSpaceForDriveAsync(ByVal drive As String)
            ' Forwards with a state of Nothing.
            Me.GetFreeSpaceForDriveAsync(drive, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFreeSpaceForDriveAsync(ByVal drive As String, ByVal userState As Object)
            ' Shared completion delegate, created on the first asynchronous free-space query.
            If (Me.GetFreeSpaceForDriveOperationCompleted Is Nothing) Then
                Me.GetFreeSpaceForDriveOperationCompleted = AddressOf Me.OnGetFreeSpaceForDriveOperationCompleted
            End If
            ' Carries the single drive argument.
            Me.InvokeAsync("GetFreeSpaceForDrive", New Object() {drive}, Me.GetFreeSpaceForDriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFreeSpaceForDriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFreeSpaceForDriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The free-space value is carried in the Results array passed to
                ' GetFreeSpaceForDriveCompletedEventArgs.
                RaiseEvent GetFreeSpaceForDriveCompleted(Me, New GetFreeSpaceForDriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetDrive", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDrive(ByVal drive As String) As DriveInfo
            ' Single-drive query that returns one DriveInfo from the response.
            Dim results() As Object = Me.Invoke("GetDrive", New Object() {drive})
            ' A reference cast of element 0. A missing element gives Nothing.
            Return CType(results(0),DriveInfo)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDriveAsync(ByVal drive As String)
            ' Forwards with a state of Nothing.
            Me.GetDriveAsync(drive, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDriveAsync(ByVal drive As String, ByVal userState As Object)
            ' Lazily creates the shared GetDrive completion delegate.
            If (Me.GetDriveOperationCompleted Is Nothing) Then
                Me.GetDriveOperationCompleted = AddressOf Me.OnGetDriveOperationCompleted
            End If
            ' The drive argument is sent in a one-element array.
            Me.InvokeAsync("GetDrive", New Object() {drive}, Me.GetDriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached. Otherwise the result is dropped.
                RaiseEvent GetDriveCompleted(Me, New GetDriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetDrives", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDrives() As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DriveInfo()
            ' New Object(-1) {} has an upper bound of -1, so it is a zero-length array. GetDrives
            ' takes no parameters, and Invoke expects exactly one value per parameter.
            Dim results() As Object = Me.Invoke("GetDrives", New Object(-1) {})
            ' IsNullable:=False on the return describes each item in the message as non-nillable.
            ' The cast to DriveInfo() is a reference conversion of element 0.
            Return CType(results(0),DriveInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDrivesAsync()
            ' Passes Nothing as the state. There are no other arguments to forward.
            Me.GetDrivesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDrivesAsync(ByVal userState As Object)
            ' Creates the GetDrives completion delegate on first use.
            If (Me.GetDrivesOperationCompleted Is Nothing) Then
                Me.GetDrivesOperationCompleted = AddressOf Me.OnGetDrivesOperationCompleted
            End If
            ' Uses the same empty argument array as the synchronous path.
            Me.InvokeAsync("GetDrives", New Object(-1) {}, Me.GetDrivesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDrivesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDrivesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The drive array is delivered inside the Results array given to
                ' GetDrivesCompletedEventArgs.
                RaiseEvent GetDrivesCompleted(Me, New GetDrivesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetDirectories", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDirectories(ByVal parentDirectory As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DirectoryInfo()
            ' Single-argument listing, sent under the operation name GetDirectories.
            Dim results() As Object = Me.Invoke("GetDirectories", New Object() {parentDirectory})
            ' Cast to DirectoryInfo(). The XmlArrayItem setting on the return marks items as
            ' non-nillable.
            Return CType(results(0),DirectoryInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDirectoriesAsync(ByVal parentDirectory As String)
            ' Forwards with a state of Nothing.
            Me.GetDirectoriesAsync(parentDirectory, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDirectoriesAsync(ByVal parentDirectory As String, ByVal userState As Object)
            ' Creates the GetDirectories completion delegate once per instance.
            If (Me.GetDirectoriesOperationCompleted Is Nothing) Then
                Me.GetDirectoriesOperationCompleted = AddressOf Me.OnGetDirectoriesOperationCompleted
            End If
            ' Only the parent path is sent, unlike the GetDirectories1 overload, which also sends
            ' the security string.
            Me.InvokeAsync("GetDirectories", New Object() {parentDirectory}, Me.GetDirectoriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDirectoriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDirectoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised through GetDirectoriesCompleted, which is separate from the event for the
                ' security-aware overload.
                RaiseEvent GetDirectoriesCompleted(Me, New GetDirectoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetDirectoryListing", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDirectoryListing(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal listDirectories As Boolean, ByVal listFiles As Boolean) As DirectoryListing
            ' The listDirectories and listFiles flags are sent unchanged. Both False is passed
            ' through without a local check, and the reply depends on how the server treats it.
            Dim results() As Object = Me.Invoke("GetDirectoryListing", New Object() {parentDirectory, serializedDirectorySecurity, listDirectories, listFiles})
            ' Returns the DirectoryListing object from element 0, or Nothing if the reply carried
            ' none.
            Return CType(results(0),DirectoryListing)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDirectoryListingAsync(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal listDirectories As Boolean, ByVal listFiles As Boolean)
            ' Forwards all four arguments with a state of Nothing.
            Me.GetDirectoryListingAsync(parentDirectory, serializedDirectorySecurity, listDirectories, listFiles, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDirectoryListingAsync(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal listDirectories As Boolean, ByVal listFiles As Boolean, ByVal userState As Object)
            ' Lazily creates the GetDirectoryListing completion delegate.
            If (Me.GetDirectoryListingOperationCompleted Is Nothing) Then
                Me.GetDirectoryListingOperationCompleted = AddressOf Me.OnGetDirectoryListingOperationCompleted
            End If
            ' Argument order: path, security string, directory flag, file flag. This must match
            ' the method's parameter order.
            Me.InvokeAsync("GetDirectoryListing", New Object() {parentDirectory, serializedDirectorySecurity, listDirectories, listFiles}, Me.GetDirectoryListingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDirectoryListingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDirectoryListingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The listing arrives in the Results array passed to
                ' GetDirectoryListingCompletedEventArgs.
                RaiseEvent GetDirectoryListingCompleted(Me, New GetDirectoryListingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetDirectoriesWithPermissions", RequestElementName:="GetDirectoriesWithPermissions", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="GetDirectoriesWithPermissionsResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="GetDirectories1")>  _
        Public Function GetDirectories(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String) As <System.Xml.Serialization.XmlArrayAttribute("GetDirectoriesWithPermissionsResult"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> DirectoryInfo()
            ' "GetDirectories1" is the MessageName from the WebMethodAttribute, not the VB method
            ' name. The base class finds this overload's action and the
            ' GetDirectoriesWithPermissions element by that name, so the two strings must stay
            ' identical.
            Dim results() As Object = Me.Invoke("GetDirectories1", New Object() {parentDirectory, serializedDirectorySecurity})
            ' The XmlArray attribute names the response element
            ' GetDirectoriesWithPermissionsResult, so the reply is read under that name rather
            ' than one derived from GetDirectories.
            Return CType(results(0),DirectoryInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDirectories1Async(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String)
            ' The async pair is named GetDirectories1Async, not GetDirectoriesAsync, so its
            ' overloads cannot collide with the one-argument listing's overloads.
            Me.GetDirectories1Async(parentDirectory, serializedDirectorySecurity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDirectories1Async(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal userState As Object)
            ' Uses its own delegate field, separate from the one for the one-argument
            ' GetDirectories.
            If (Me.GetDirectories1OperationCompleted Is Nothing) Then
                Me.GetDirectories1OperationCompleted = AddressOf Me.OnGetDirectories1OperationCompleted
            End If
            ' Uses the same MessageName string as the synchronous overload, so both paths send the
            ' GetDirectoriesWithPermissions request.
            Me.InvokeAsync("GetDirectories1", New Object() {parentDirectory, serializedDirectorySecurity}, Me.GetDirectories1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDirectories1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDirectories1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivered through GetDirectories1Completed, so subscribers to
                ' GetDirectoriesCompleted never receive results from this overload.
                RaiseEvent GetDirectories1Completed(Me, New GetDirectories1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetExecutables", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExecutables(ByVal parentDirectory As String, ByVal recursive As Boolean) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FileInfo()
            ' The recursive flag is sent as a boolean, and how far to search is decided by the
            ' server.
            Dim results() As Object = Me.Invoke("GetExecutables", New Object() {parentDirectory, recursive})
            ' Cast to FileInfo(). A missing result element gives Nothing.
            Return CType(results(0),FileInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetExecutablesAsync(ByVal parentDirectory As String, ByVal recursive As Boolean)
            ' Forwards with a state of Nothing.
            Me.GetExecutablesAsync(parentDirectory, recursive, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetExecutablesAsync(ByVal parentDirectory As String, ByVal recursive As Boolean, ByVal userState As Object)
            ' Creates the GetExecutables completion delegate once per instance.
            If (Me.GetExecutablesOperationCompleted Is Nothing) Then
                Me.GetExecutablesOperationCompleted = AddressOf Me.OnGetExecutablesOperationCompleted
            End If
            ' Parent path first, then the recursive flag, matching the synchronous call.
            Me.InvokeAsync("GetExecutables", New Object() {parentDirectory, recursive}, Me.GetExecutablesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetExecutablesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetExecutablesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The file array reaches handlers through GetExecutablesCompletedEventArgs.
                RaiseEvent GetExecutablesCompleted(Me, New GetExecutablesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetFiles", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFiles(ByVal parentDirectory As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FileInfo()
            ' The simplest file listing: only the parent directory is sent.
            Dim results() As Object = Me.Invoke("GetFiles", New Object() {parentDirectory})
            ' Cast to FileInfo(), with items marked non-nillable by XmlArrayItem.
            Return CType(results(0),FileInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFilesAsync(ByVal parentDirectory As String)
            ' Forwards with a state of Nothing.
            Me.GetFilesAsync(parentDirectory, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFilesAsync(ByVal parentDirectory As String, ByVal userState As Object)
            ' Lazily creates the GetFiles completion delegate.
            If (Me.GetFilesOperationCompleted Is Nothing) Then
                Me.GetFilesOperationCompleted = AddressOf Me.OnGetFilesOperationCompleted
            End If
            ' Carries only the parent directory, matching the one-argument synchronous overload.
            Me.InvokeAsync("GetFiles", New Object() {parentDirectory}, Me.GetFilesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFilesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFilesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised through GetFilesCompleted, which is separate from the events of the
                ' GetFiles1 and GetFiles2 overloads.
                RaiseEvent GetFilesCompleted(Me, New GetFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetFiles1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetFilesWithPermissions", RequestElementName:="GetFilesWithPermissions", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="GetFilesWithPermissionsResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFiles(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false), System.Xml.Serialization.XmlArrayAttribute("GetFilesWithPermissionsResult")> FileInfo()
            ' "GetFiles1" must match this overload's MessageName so that the request goes out as
            ' GetFilesWithPermissions with both arguments.
            Dim results() As Object = Me.Invoke("GetFiles1", New Object() {parentDirectory, serializedDirectorySecurity})
            ' Read from the GetFilesWithPermissionsResult array that the XmlArray attribute names.
            Return CType(results(0),FileInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFiles1Async(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String)
            ' Forwards with a state of Nothing.
            Me.GetFiles1Async(parentDirectory, serializedDirectorySecurity, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFiles1Async(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal userState As Object)
            ' Has a delegate field of its own, so GetFiles1 completions do not route to the
            ' one-argument handler.
            If (Me.GetFiles1OperationCompleted Is Nothing) Then
                Me.GetFiles1OperationCompleted = AddressOf Me.OnGetFiles1OperationCompleted
            End If
            ' Uses the same MessageName as the synchronous overload.
            Me.InvokeAsync("GetFiles1", New Object() {parentDirectory, serializedDirectorySecurity}, Me.GetFiles1OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFiles1OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFiles1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results go to GetFiles1CompletedEventArgs through the GetFiles1Completed event.
                RaiseEvent GetFiles1Completed(Me, New GetFiles1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetFiles2"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/GetFilesWithPermissionsSearchOption", RequestElementName:="GetFilesWithPermissionsSearchOption", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="GetFilesWithPermissionsSearchOptionResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFiles(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal searchOption As SearchOption) As <System.Xml.Serialization.XmlArrayAttribute("GetFilesWithPermissionsSearchOptionResult"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FileInfo()
            ' Invoked under "GetFiles2", which maps to GetFilesWithPermissionsSearchOption.
            ' searchOption is the third value, after the path and security string.
            Dim results() As Object = Me.Invoke("GetFiles2", New Object() {parentDirectory, serializedDirectorySecurity, searchOption})
            ' Read from the GetFilesWithPermissionsSearchOptionResult array named by the XmlArray
            ' attribute.
            Return CType(results(0),FileInfo())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFiles2Async(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal searchOption As SearchOption)
            ' Forwards all three arguments with a state of Nothing.
            Me.GetFiles2Async(parentDirectory, serializedDirectorySecurity, searchOption, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFiles2Async(ByVal parentDirectory As String, ByVal serializedDirectorySecurity As String, ByVal searchOption As SearchOption, ByVal userState As Object)
            ' Lazily creates the GetFiles2 completion delegate.
            If (Me.GetFiles2OperationCompleted Is Nothing) Then
                Me.GetFiles2OperationCompleted = AddressOf Me.OnGetFiles2OperationCompleted
            End If
            ' Argument order and MessageName match the synchronous three-argument GetFiles.
            Me.InvokeAsync("GetFiles2", New Object() {parentDirectory, serializedDirectorySecurity, searchOption}, Me.GetFiles2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFiles2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFiles2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The last handler in this class. GetFiles2CompletedEventArgs receives the raw
                ' Results array, along with the error and cancellation state.
                RaiseEvent GetFiles2Completed(Me, New GetFiles2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
