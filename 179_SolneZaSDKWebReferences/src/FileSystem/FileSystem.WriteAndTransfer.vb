' Client-side SOAP calls for a remote file-system service: deleting directories, creating,
' appending and reading files, setting an owner, copying files to and from cloud storage, and
' downloading from a URL. Each operation comes in three forms: a blocking method that passes its
' arguments to Invoke and returns once the reply arrives, a short Async form that forwards Nothing
' as userState, and a full Async form that caches a completion delegate and calls InvokeAsync. The
' matching private handler turns the base-class InvokeCompletedEventArgs into a Completed event.
' The string given to Invoke and InvokeAsync must equal the method's name or its WebMethod
' MessageName, because the base class looks up the SOAP metadata by that key.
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
        ''' The request element on the wire is DeleteDirectoryWithRetries, while MessageName
        ''' DeleteDirectory1 is only the local lookup key. Both overloads share the name
        ''' DeleteDirectory, so each needs its own MessageName for Invoke to find the right
        ''' metadata. With Wrapped parameters, each argument becomes a child element named after the
        ''' parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DeleteDirectoryWithRetries", RequestElementName:="DeleteDirectoryWithRetries", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="DeleteDirectoryWithRetriesResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="DeleteDirectory1")>  _
        Public Overloads Sub DeleteDirectory(ByVal directoryName As String, ByVal retries As Integer)
            ' Blocks the calling thread until the service replies, and a SOAP fault is raised here
            ' as a SoapException. The array must list the values in parameter order because the
            ' serializer matches them to the method's parameters by position. No result is read
            ' because the operation returns nothing.
            Me.Invoke("DeleteDirectory1", New Object() {directoryName, retries})
        End Sub

        ''' <summary>
        ''' Passes Nothing as userState, so a completion handler cannot tell several pending calls
        ''' made through this form apart by their state.
        ''' </summary>
        Public Overloads Sub DeleteDirectory1Async(ByVal directoryName As String, ByVal retries As Integer)
            Me.DeleteDirectory1Async(directoryName, retries, Nothing)
        End Sub

        Public Overloads Sub DeleteDirectory1Async(ByVal directoryName As String, ByVal retries As Integer, ByVal userState As Object)
            ' The delegate is created on the first async call and reused by every later one, so
            ' each call does not need a new instance.
            If (Me.DeleteDirectory1OperationCompleted Is Nothing) Then
                Me.DeleteDirectory1OperationCompleted = AddressOf Me.OnDeleteDirectory1OperationCompleted
            End If
            ' Returns at once. The reply later reaches OnDeleteDirectory1OperationCompleted on the
            ' context captured when the call started. A failure arrives in the event args' Error
            ' instead of being thrown here.
            Me.InvokeAsync("DeleteDirectory1", New Object() {directoryName, retries}, Me.DeleteDirectory1OperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The base class passes an InvokeCompletedEventArgs as the untyped argument once the
        ''' asynchronous call ends.
        ''' </summary>
        Private Sub OnDeleteDirectory1OperationCompleted(ByVal arg As Object)
            ' DeleteDirectory1CompletedEvent is the backing field Visual Basic creates for the
            ' event. When nothing is subscribed, the outcome is dropped silently, including any
            ' error.
            If (Not (Me.DeleteDirectory1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the error, the cancellation flag and the caller's state are forwarded,
                ' because this operation returns no value.
                RaiseEvent DeleteDirectory1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' MessageName DeleteDirectory2 keeps this five-string overload apart from the retries
        ''' overload. Its request element is DeleteDirectoryWithSecurity.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DeleteDirectoryWithSecurity", RequestElementName:="DeleteDirectoryWithSecurity", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="DeleteDirectoryWithSecurityResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="DeleteDirectory2")>  _
        Public Overloads Sub DeleteDirectory(ByVal directoryName As String, ByVal serializedDirectorySecurity As String, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String)
            ' The security description is already a string when it arrives and is sent unchanged.
            ' The same applies to the event-source, source and sourceId strings, which reappear
            ' with the same meaning in the CreateTextFile3 and CreateTextFile4 overloads.
            Me.Invoke("DeleteDirectory2", New Object() {directoryName, serializedDirectorySecurity, fileEventSource, source, sourceId})
        End Sub

        ''' <summary>
        ''' The Async name carries the suffix 2 so that it matches the MessageName used by the
        ''' blocking overload.
        ''' </summary>
        Public Overloads Sub DeleteDirectory2Async(ByVal directoryName As String, ByVal serializedDirectorySecurity As String, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String)
            Me.DeleteDirectory2Async(directoryName, serializedDirectorySecurity, fileEventSource, source, sourceId, Nothing)
        End Sub

        Public Overloads Sub DeleteDirectory2Async(ByVal directoryName As String, ByVal serializedDirectorySecurity As String, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String, ByVal userState As Object)
            ' The delegate is built only once per instance, as with the other operations.
            If (Me.DeleteDirectory2OperationCompleted Is Nothing) Then
                Me.DeleteDirectory2OperationCompleted = AddressOf Me.OnDeleteDirectory2OperationCompleted
            End If
            ' The argument order here must stay the same as in the blocking call, because both
            ' feed the same serializer metadata under the key DeleteDirectory2.
            Me.InvokeAsync("DeleteDirectory2", New Object() {directoryName, serializedDirectorySecurity, fileEventSource, source, sourceId}, Me.DeleteDirectory2OperationCompleted, userState)
        End Sub

        Private Sub OnDeleteDirectory2OperationCompleted(ByVal arg As Object)
            ' The outcome is discarded when no handler is attached, so a failed asynchronous
            ' delete goes unnoticed unless a handler is attached.
            If (Not (Me.DeleteDirectory2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result is wrapped in a plain AsyncCompletedEventArgs because the operation
                ' returns nothing.
                RaiseEvent DeleteDirectory2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' There is no MessageName, so the Invoke key and the request element both default to the
        ''' method name CreateTemporaryFile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateTemporaryFile", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateTemporaryFile(ByVal fileName As String, ByVal contents As String)
            ' contents is sent as XML text, unlike the byte-array operations further down, which
            ' are base64-encoded.
            Me.Invoke("CreateTemporaryFile", New Object() {fileName, contents})
        End Sub

        Public Sub CreateTemporaryFileAsync(ByVal fileName As String, ByVal contents As String)
            ' This form has no userState, so the completion handler sees Nothing as UserState.
            Me.CreateTemporaryFileAsync(fileName, contents, Nothing)
        End Sub

        Public Sub CreateTemporaryFileAsync(ByVal fileName As String, ByVal contents As String, ByVal userState As Object)
            ' The delegate is cached after its first creation, as for every other operation here.
            If (Me.CreateTemporaryFileOperationCompleted Is Nothing) Then
                Me.CreateTemporaryFileOperationCompleted = AddressOf Me.OnCreateTemporaryFileOperationCompleted
            End If
            ' The call returns before the file exists on the server. The caller learns whether it
            ' succeeded only from CreateTemporaryFileCompleted.
            Me.InvokeAsync("CreateTemporaryFile", New Object() {fileName, contents}, Me.CreateTemporaryFileOperationCompleted, userState)
        End Sub

        Private Sub OnCreateTemporaryFileOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the error from an asynchronous create is never seen.
            If (Not (Me.CreateTemporaryFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTemporaryFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation is a Function, so the response element carries a value that Invoke hands
        ''' back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/IsFileReadOnly", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsFileReadOnly(ByVal fileName As String) As Boolean
            ' For a Function, Invoke returns the decoded response parts in an array. The first
            ' slot holds the return value.
            Dim results() As Object = Me.Invoke("IsFileReadOnly", New Object() {fileName})
            ' The first result is unboxed. If the slot were Nothing, Visual Basic's conversion
            ' would yield False rather than throw, so a missing value reads as not read-only.
            Return CType(results(0),Boolean)
        End Function

        Public Sub IsFileReadOnlyAsync(ByVal fileName As String)
            ' Passes Nothing as userState through to the full overload.
            Me.IsFileReadOnlyAsync(fileName, Nothing)
        End Sub

        Public Sub IsFileReadOnlyAsync(ByVal fileName As String, ByVal userState As Object)
            ' The delegate is created on first use and then reused.
            If (Me.IsFileReadOnlyOperationCompleted Is Nothing) Then
                Me.IsFileReadOnlyOperationCompleted = AddressOf Me.OnIsFileReadOnlyOperationCompleted
            End If
            ' The Boolean answer is not returned here. It comes through IsFileReadOnlyCompleted.
            Me.InvokeAsync("IsFileReadOnly", New Object() {fileName}, Me.IsFileReadOnlyOperationCompleted, userState)
        End Sub

        Private Sub OnIsFileReadOnlyOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the answer is thrown away.
            If (Not (Me.IsFileReadOnlyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the Sub operations, this handler passes invokeArgs.Results along so that
                ' IsFileReadOnlyCompletedEventArgs can carry the Boolean from the first slot.
                RaiseEvent IsFileReadOnlyCompleted(Me, New IsFileReadOnlyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' There is no MessageName, so this two-argument overload is keyed simply as
        ''' CreateTextFile. The overloads that take more arguments use the keys CreateTextFile1 to
        ''' CreateTextFile4.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateTextFile", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub CreateTextFile(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte)
            ' The base64Binary data type sends the byte array as base64 text. The client does no
            ' character encoding of its own, so the caller must supply the bytes already encoded.
            Me.Invoke("CreateTextFile", New Object() {fileName, contents})
        End Sub

        ''' <summary>
        ''' The Async name has no number because it pairs with the overload whose key is plain
        ''' CreateTextFile.
        ''' </summary>
        Public Sub CreateTextFileAsync(ByVal fileName As String, ByVal contents() As Byte)
            Me.CreateTextFileAsync(fileName, contents, Nothing)
        End Sub

        Public Sub CreateTextFileAsync(ByVal fileName As String, ByVal contents() As Byte, ByVal userState As Object)
            ' The delegate is set once and reused on every later call.
            If (Me.CreateTextFileOperationCompleted Is Nothing) Then
                Me.CreateTextFileOperationCompleted = AddressOf Me.OnCreateTextFileOperationCompleted
            End If
            ' The byte array is serialized when the request is sent, so changing it before the
            ' call completes can affect what is sent.
            Me.InvokeAsync("CreateTextFile", New Object() {fileName, contents}, Me.CreateTextFileOperationCompleted, userState)
        End Sub

        Private Sub OnCreateTextFileOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when no handler is attached.
            If (Not (Me.CreateTextFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTextFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' AppendTextFile has the same signature as AppendFile but its own SOAP action, so the
        ''' server alone decides how each one treats the bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/AppendTextFile", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AppendTextFile(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte)
            ' The bytes go out as base64 text. An empty array still produces a request element.
            Me.Invoke("AppendTextFile", New Object() {fileName, contents})
        End Sub

        Public Sub AppendTextFileAsync(ByVal fileName As String, ByVal contents() As Byte)
            ' Forwards Nothing as userState.
            Me.AppendTextFileAsync(fileName, contents, Nothing)
        End Sub

        Public Sub AppendTextFileAsync(ByVal fileName As String, ByVal contents() As Byte, ByVal userState As Object)
            ' The delegate is created lazily and kept for later calls.
            If (Me.AppendTextFileOperationCompleted Is Nothing) Then
                Me.AppendTextFileOperationCompleted = AddressOf Me.OnAppendTextFileOperationCompleted
            End If
            ' Returns immediately. The append result and any error come back only through
            ' AppendTextFileCompleted.
            Me.InvokeAsync("AppendTextFile", New Object() {fileName, contents}, Me.AppendTextFileOperationCompleted, userState)
        End Sub

        Private Sub OnAppendTextFileOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means an asynchronous append error is lost.
            If (Not (Me.AppendTextFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AppendTextFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This is a separate SOAP action from AppendTextFile, even though the parameters are the
        ''' same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/AppendFile", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AppendFile(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte)
            ' The file name and base64 contents are sent in that order, matching the parameter
            ' list.
            Me.Invoke("AppendFile", New Object() {fileName, contents})
        End Sub

        Public Sub AppendFileAsync(ByVal fileName As String, ByVal contents() As Byte)
            ' Convenience overload with Nothing as userState.
            Me.AppendFileAsync(fileName, contents, Nothing)
        End Sub

        Public Sub AppendFileAsync(ByVal fileName As String, ByVal contents() As Byte, ByVal userState As Object)
            ' The completion delegate is reused once it has been created.
            If (Me.AppendFileOperationCompleted Is Nothing) Then
                Me.AppendFileOperationCompleted = AddressOf Me.OnAppendFileOperationCompleted
            End If
            ' The completion handler passed here is what later raises AppendFileCompleted.
            Me.InvokeAsync("AppendFile", New Object() {fileName, contents}, Me.AppendFileOperationCompleted, userState)
        End Sub

        Private Sub OnAppendFileOperationCompleted(ByVal arg As Object)
            ' The outcome is discarded when no handler is attached.
            If (Not (Me.AppendFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AppendFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Only a file name is sent. The client never says which owner to set, so that choice rests
        ''' entirely with the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/SetOwnerAutomatically", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetOwnerAutomatically(ByVal fileName As String)
            ' The call blocks until the service confirms or returns a fault.
            Me.Invoke("SetOwnerAutomatically", New Object() {fileName})
        End Sub

        Public Sub SetOwnerAutomaticallyAsync(ByVal fileName As String)
            ' Passes Nothing as userState through.
            Me.SetOwnerAutomaticallyAsync(fileName, Nothing)
        End Sub

        Public Sub SetOwnerAutomaticallyAsync(ByVal fileName As String, ByVal userState As Object)
            ' The delegate is cached on first use.
            If (Me.SetOwnerAutomaticallyOperationCompleted Is Nothing) Then
                Me.SetOwnerAutomaticallyOperationCompleted = AddressOf Me.OnSetOwnerAutomaticallyOperationCompleted
            End If
            ' Failures come back only in the Error of SetOwnerAutomaticallyCompleted.
            Me.InvokeAsync("SetOwnerAutomatically", New Object() {fileName}, Me.SetOwnerAutomaticallyOperationCompleted, userState)
        End Sub

        Private Sub OnSetOwnerAutomaticallyOperationCompleted(ByVal arg As Object)
            ' The result is silently ignored when no handler is attached.
            If (Not (Me.SetOwnerAutomaticallyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetOwnerAutomaticallyCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' MessageName CreateTextFile1 is the local key, and the wire element is
        ''' CreateTextFileWithEncoding. The extra codePage parameter is what distinguishes this
        ''' overload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateTextFileWithEncoding", RequestElementName:="CreateTextFileWithEncoding", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="CreateTextFileWithEncodingResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="CreateTextFile1")>  _
        Public Overloads Sub CreateTextFile(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte, ByVal codePage As Integer)
            ' codePage is sent as a raw integer with no check here. An unknown code page can only
            ' be rejected on the service side.
            Me.Invoke("CreateTextFile1", New Object() {fileName, contents, codePage})
        End Sub

        ''' <summary>
        ''' The suffix 1 ties this Async method to the CreateTextFile1 key.
        ''' </summary>
        Public Overloads Sub CreateTextFile1Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer)
            Me.CreateTextFile1Async(fileName, contents, codePage, Nothing)
        End Sub

        Public Overloads Sub CreateTextFile1Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer, ByVal userState As Object)
            ' The delegate is built once and then reused.
            If (Me.CreateTextFile1OperationCompleted Is Nothing) Then
                Me.CreateTextFile1OperationCompleted = AddressOf Me.OnCreateTextFile1OperationCompleted
            End If
            ' The argument order must match the blocking overload, with codePage third.
            Me.InvokeAsync("CreateTextFile1", New Object() {fileName, contents, codePage}, Me.CreateTextFile1OperationCompleted, userState)
        End Sub

        Private Sub OnCreateTextFile1OperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome is dropped.
            If (Not (Me.CreateTextFile1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTextFile1Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The attributes appear in a different order than on the other overloads, but their order
        ''' does not matter. MessageName CreateTextFile2 maps to the wire element
        ''' CreateTextFileWithEncodingBOM.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="CreateTextFile2"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateTextFileWithEncodingBOM", RequestElementName:="CreateTextFileWithEncodingBOM", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="CreateTextFileWithEncodingBOMResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub CreateTextFile(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean)
            ' writeBOM is sent as a Boolean flag next to codePage. The client itself never adds a
            ' byte-order mark to contents.
            Me.Invoke("CreateTextFile2", New Object() {fileName, contents, codePage, writeBOM})
        End Sub

        Public Overloads Sub CreateTextFile2Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean)
            ' Passes Nothing as userState.
            Me.CreateTextFile2Async(fileName, contents, codePage, writeBOM, Nothing)
        End Sub

        Public Overloads Sub CreateTextFile2Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean, ByVal userState As Object)
            ' The completion delegate is created lazily.
            If (Me.CreateTextFile2OperationCompleted Is Nothing) Then
                Me.CreateTextFile2OperationCompleted = AddressOf Me.OnCreateTextFile2OperationCompleted
            End If
            ' The four values go in parameter order under the key CreateTextFile2.
            Me.InvokeAsync("CreateTextFile2", New Object() {fileName, contents, codePage, writeBOM}, Me.CreateTextFile2OperationCompleted, userState)
        End Sub

        Private Sub OnCreateTextFile2OperationCompleted(ByVal arg As Object)
            ' The outcome is lost when no handler is attached.
            If (Not (Me.CreateTextFile2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTextFile2Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' CreateTextFile3 adds the event-source, source and sourceId strings to the encoding and
        ''' byte-order-mark options. It maps to the element
        ''' CreateTextFileWithEncodingBOMAndFileEvent.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="CreateTextFile3"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateTextFileWithEncodingBOMAndFileEvent", RequestElementName:="CreateTextFileWithEncodingBOMAndFileEvent", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="CreateTextFileWithEncodingBOMAndFileEventResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub CreateTextFile(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String)
            ' The seven values must stay in this order, because the position of each one decides
            ' which request element it fills.
            Me.Invoke("CreateTextFile3", New Object() {fileName, contents, codePage, writeBOM, fileEventSource, source, sourceId})
        End Sub

        Public Overloads Sub CreateTextFile3Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String)
            ' Forwards all seven arguments plus Nothing as userState.
            Me.CreateTextFile3Async(fileName, contents, codePage, writeBOM, fileEventSource, source, sourceId, Nothing)
        End Sub

        Public Overloads Sub CreateTextFile3Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String, ByVal userState As Object)
            ' The delegate is stored on first use.
            If (Me.CreateTextFile3OperationCompleted Is Nothing) Then
                Me.CreateTextFile3OperationCompleted = AddressOf Me.OnCreateTextFile3OperationCompleted
            End If
            ' Returns immediately, and the result arrives through CreateTextFile3Completed.
            Me.InvokeAsync("CreateTextFile3", New Object() {fileName, contents, codePage, writeBOM, fileEventSource, source, sourceId}, Me.CreateTextFile3OperationCompleted, userState)
        End Sub

        Private Sub OnCreateTextFile3OperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome is discarded.
            If (Not (Me.CreateTextFile3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTextFile3Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' CreateBinary has no codePage or byte-order-mark options. The bytes travel as base64, and
        ''' an append flag is sent with them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateBinary", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateBinary(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte, ByVal append As Boolean)
            ' The append flag is passed through unchanged. Whether the service appends or
            ' overwrites is decided there.
            Me.Invoke("CreateBinary", New Object() {fileName, contents, append})
        End Sub

        Public Sub CreateBinaryAsync(ByVal fileName As String, ByVal contents() As Byte, ByVal append As Boolean)
            ' Passes Nothing as userState.
            Me.CreateBinaryAsync(fileName, contents, append, Nothing)
        End Sub

        Public Sub CreateBinaryAsync(ByVal fileName As String, ByVal contents() As Byte, ByVal append As Boolean, ByVal userState As Object)
            ' The delegate is created once and reused.
            If (Me.CreateBinaryOperationCompleted Is Nothing) Then
                Me.CreateBinaryOperationCompleted = AddressOf Me.OnCreateBinaryOperationCompleted
            End If
            ' The completion handler passed here is OnCreateBinaryOperationCompleted.
            Me.InvokeAsync("CreateBinary", New Object() {fileName, contents, append}, Me.CreateBinaryOperationCompleted, userState)
        End Sub

        Private Sub OnCreateBinaryOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the outcome is dropped.
            If (Not (Me.CreateBinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateBinaryCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The base64Binary attribute on the return value makes the serializer decode the response
        ''' element back into bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/ReadBinary", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReadBinary(ByVal fileName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The whole file arrives in a single response and is decoded into memory at once, so
            ' large files cost memory in proportion to their size.
            Dim results() As Object = Me.Invoke("ReadBinary", New Object() {fileName})
            ' The first result slot is cast to a byte array. If the slot is Nothing, the method
            ' returns Nothing rather than an empty array.
            Return CType(results(0),Byte())
        End Function

        Public Sub ReadBinaryAsync(ByVal fileName As String)
            ' Forwards Nothing as userState.
            Me.ReadBinaryAsync(fileName, Nothing)
        End Sub

        Public Sub ReadBinaryAsync(ByVal fileName As String, ByVal userState As Object)
            ' The delegate is built lazily, as for the other operations.
            If (Me.ReadBinaryOperationCompleted Is Nothing) Then
                Me.ReadBinaryOperationCompleted = AddressOf Me.OnReadBinaryOperationCompleted
            End If
            ' The bytes are not returned here. They come back inside ReadBinaryCompletedEventArgs.
            Me.InvokeAsync("ReadBinary", New Object() {fileName}, Me.ReadBinaryOperationCompleted, userState)
        End Sub

        Private Sub OnReadBinaryOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the downloaded bytes are discarded.
            If (Not (Me.ReadBinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results so that ReadBinaryCompletedEventArgs can expose the decoded byte
                ' array from the first slot.
                RaiseEvent ReadBinaryCompleted(Me, New ReadBinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' CreateTextFile4 is the widest overload. It takes everything CreateTextFile3 does plus an
        ''' append flag, and maps to the element CreateTextFileWithEncodingBOMAndFileEventAndAppend.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateTextFileWithEncodingBOMAndFileEventAndAppend", RequestElementName:="CreateTextFileWithEncodingBOMAndFileEventAndAppend", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="CreateTextFileWithEncodingBOMAndFileEventAndAppendResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="CreateTextFile4")>  _
        Public Overloads Sub CreateTextFile(ByVal fileName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String, ByVal append As Boolean)
            ' append comes last. Reordering these eight values would send them under the wrong
            ' element names.
            Me.Invoke("CreateTextFile4", New Object() {fileName, contents, codePage, writeBOM, fileEventSource, source, sourceId, append})
        End Sub

        Public Overloads Sub CreateTextFile4Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String, ByVal append As Boolean)
            ' Forwards all eight arguments plus Nothing as userState.
            Me.CreateTextFile4Async(fileName, contents, codePage, writeBOM, fileEventSource, source, sourceId, append, Nothing)
        End Sub

        Public Overloads Sub CreateTextFile4Async(ByVal fileName As String, ByVal contents() As Byte, ByVal codePage As Integer, ByVal writeBOM As Boolean, ByVal fileEventSource As String, ByVal source As String, ByVal sourceId As String, ByVal append As Boolean, ByVal userState As Object)
            ' The delegate is cached after its first creation.
            If (Me.CreateTextFile4OperationCompleted Is Nothing) Then
                Me.CreateTextFile4OperationCompleted = AddressOf Me.OnCreateTextFile4OperationCompleted
            End If
            ' Returns at once, and the result is reported through CreateTextFile4Completed.
            Me.InvokeAsync("CreateTextFile4", New Object() {fileName, contents, codePage, writeBOM, fileEventSource, source, sourceId, append}, Me.CreateTextFile4OperationCompleted, userState)
        End Sub

        Private Sub OnCreateTextFile4OperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when no handler is attached.
            If (Not (Me.CreateTextFile4CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateTextFile4Completed(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes a token, a file name and a folder id, all as strings. The client only relays them,
        ''' and the service does the upload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/BackupToGoogleDrive", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub BackupToGoogleDrive(ByVal token As String, ByVal filename As String, ByVal folderid As String)
            ' The token goes into the SOAP body unchanged, like every other argument.
            Me.Invoke("BackupToGoogleDrive", New Object() {token, filename, folderid})
        End Sub

        Public Sub BackupToGoogleDriveAsync(ByVal token As String, ByVal filename As String, ByVal folderid As String)
            ' Passes Nothing as userState.
            Me.BackupToGoogleDriveAsync(token, filename, folderid, Nothing)
        End Sub

        Public Sub BackupToGoogleDriveAsync(ByVal token As String, ByVal filename As String, ByVal folderid As String, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.BackupToGoogleDriveOperationCompleted Is Nothing) Then
                Me.BackupToGoogleDriveOperationCompleted = AddressOf Me.OnBackupToGoogleDriveOperationCompleted
            End If
            ' Returns before the transfer starts on the server, and the result arrives through
            ' BackupToGoogleDriveCompleted.
            Me.InvokeAsync("BackupToGoogleDrive", New Object() {token, filename, folderid}, Me.BackupToGoogleDriveOperationCompleted, userState)
        End Sub

        Private Sub OnBackupToGoogleDriveOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed backup goes unreported.
            If (Not (Me.BackupToGoogleDriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BackupToGoogleDriveCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The restore is the reverse of the backup: fileId names the remote item and filename the
        ''' local target. createDirectory is sent as a flag for the service to act on.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/RestoreFileFromGoogleDrive", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RestoreFileFromGoogleDrive(ByVal token As String, ByVal filename As String, ByVal fileId As String, ByVal createDirectory As Boolean)
            ' The call blocks for the whole time the service takes to answer.
            Me.Invoke("RestoreFileFromGoogleDrive", New Object() {token, filename, fileId, createDirectory})
        End Sub

        Public Sub RestoreFileFromGoogleDriveAsync(ByVal token As String, ByVal filename As String, ByVal fileId As String, ByVal createDirectory As Boolean)
            ' Forwards Nothing as userState.
            Me.RestoreFileFromGoogleDriveAsync(token, filename, fileId, createDirectory, Nothing)
        End Sub

        Public Sub RestoreFileFromGoogleDriveAsync(ByVal token As String, ByVal filename As String, ByVal fileId As String, ByVal createDirectory As Boolean, ByVal userState As Object)
            ' The completion delegate is set once.
            If (Me.RestoreFileFromGoogleDriveOperationCompleted Is Nothing) Then
                Me.RestoreFileFromGoogleDriveOperationCompleted = AddressOf Me.OnRestoreFileFromGoogleDriveOperationCompleted
            End If
            ' The four values must keep the blocking method's order, with the token first.
            Me.InvokeAsync("RestoreFileFromGoogleDrive", New Object() {token, filename, fileId, createDirectory}, Me.RestoreFileFromGoogleDriveOperationCompleted, userState)
        End Sub

        Private Sub OnRestoreFileFromGoogleDriveOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when no handler is attached.
            If (Not (Me.RestoreFileFromGoogleDriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RestoreFileFromGoogleDriveCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The destination path comes first and the URL second. Both are strings, so swapping them
        ''' still compiles but sends each value under the wrong element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DownloadFile", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DownloadFile(ByVal saveTo As String, ByVal url As String)
            ' Blocks until the service reports that the download has finished or has failed.
            Me.Invoke("DownloadFile", New Object() {saveTo, url})
        End Sub

        Public Sub DownloadFileAsync(ByVal saveTo As String, ByVal url As String)
            ' Passes Nothing as userState to the full overload.
            Me.DownloadFileAsync(saveTo, url, Nothing)
        End Sub

        Public Sub DownloadFileAsync(ByVal saveTo As String, ByVal url As String, ByVal userState As Object)
            ' The delegate field is filled on first use and reused afterward.
            If (Me.DownloadFileOperationCompleted Is Nothing) Then
                Me.DownloadFileOperationCompleted = AddressOf Me.OnDownloadFileOperationCompleted
            End If
            ' The completion is routed to OnDownloadFileOperationCompleted under the key
            ' DownloadFile.
            Me.InvokeAsync("DownloadFile", New Object() {saveTo, url}, Me.DownloadFileOperationCompleted, userState)
        End Sub
    End Class

End Namespace
