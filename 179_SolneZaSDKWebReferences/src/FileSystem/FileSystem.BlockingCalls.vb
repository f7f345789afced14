Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileSystem
    
    ''' <summary>
    ''' The blocking calls of the FileSystem service that its callers use and the other pieces of
    ''' this proxy do not hold, with the proxy's own helpers that those pieces call.
    ''' </summary>
    Partial Public Class FileSystem
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/FileExists", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FileExists(ByVal fileName As String) As Boolean
            Dim results() As Object = Me.Invoke("FileExists", New Object() {fileName})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DirectoryExists", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DirectoryExists(ByVal directoryName As String) As Boolean
            Dim results() As Object = Me.Invoke("DirectoryExists", New Object() {directoryName})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/CreateDirectory", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateDirectory(ByVal directoryName As String)
            Me.Invoke("CreateDirectory", New Object() {directoryName})
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DeleteFile", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteFile(ByVal fileName As String)
            Me.Invoke("DeleteFile", New Object() {fileName})
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DeleteDirectory", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub DeleteDirectory(ByVal directoryName As String)
            Me.Invoke("DeleteDirectory", New Object() {directoryName})
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DeleteEmptyDirectoryStructure", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteEmptyDirectoryStructure(ByVal directoryName As String, ByVal rootDirectory As String)
            Me.Invoke("DeleteEmptyDirectoryStructure", New Object() {directoryName, rootDirectory})
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/SetQuota", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SetQuota(ByVal accountName As String, ByVal drive As String, ByVal quota As ULong)
            Me.Invoke("SetQuota", New Object() {accountName, drive, quota})
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/DeleteQuota", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteQuota(ByVal accountName As String, ByVal drive As String)
            Me.Invoke("DeleteQuota", New Object() {accountName, drive})
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/ReadFile", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReadFile(ByVal fileName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("ReadFile", New Object() {fileName})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/FindFiles", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function FindFiles(ByVal directoryName As String, ByVal searchPattern As String, ByVal recursive As Boolean) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FileInfo()
            Dim results() As Object = Me.Invoke("FindFiles", New Object() {directoryName, searchPattern, recursive})
            Return CType(results(0),FileInfo())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.solneza.com/Monitor/Standard/FileSystem/FindFilesWithPermissions", RequestElementName:="FindFilesWithPermissions", RequestNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", ResponseElementName:="FindFilesWithPermissionsResponse", ResponseNamespace:="http://www.solneza.com/Monitor/Standard/FileSystem", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="FindFiles1")>  _
        Public Overloads Function FindFiles(ByVal directoryName As String, ByVal searchPattern As String, ByVal recursive As Boolean, ByVal serializedDirectorySecurity As String) As <System.Xml.Serialization.XmlArrayAttribute("FindFilesWithPermissionsResult"), System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> FileInfo()
            Dim results() As Object = Me.Invoke("FindFiles1", New Object() {directoryName, searchPattern, recursive, serializedDirectorySecurity})
            Return CType(results(0),FileInfo())
        End Function
        
        Private Sub OnDownloadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.DownloadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DownloadFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CompressFilesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
