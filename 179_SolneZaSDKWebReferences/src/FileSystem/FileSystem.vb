' Wraps a remote file-system SOAP service as a SoapHttpClientProtocol subclass bound to the
' FileSystemSoap binding, so callers invoke its operations as local methods. The constructor takes
' the endpoint from application settings and turns on default credentials only when
' IsLocalFileSystemWebService accepts that endpoint. The shadowed Url and UseDefaultCredentials
' properties share the useDefaultCredentialsSetExplicitly flag. Through it, credentials that were
' switched on automatically are withdrawn when the endpoint moves to a URL that check rejects,
' while a choice the caller made by hand is kept. The per-operation callback fields and Completed
' events make up the asynchronous side of the proxy.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileSystem
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FileSystemSoap", [Namespace]:="http://www.solneza.com/Monitor/Standard/FileSystem")>  _
    Partial Public Class FileSystem
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each service operation has its own SendOrPostCallback field. That delegate type is the
        ''' one SynchronizationContext and AsyncOperation use to post work back to a caller's
        ''' context.
        ''' </summary>
        Private GetFullPathOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOwnerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUserHomeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ValidateSymlinkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderConfigOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MoveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CompressFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFreeSpaceForDriveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDriveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDrivesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDirectoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDirectoryListingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Operations with a numeric suffix have their own field and event, separate from the
        ''' unsuffixed operation of the same base name, so each keeps its own completion path.
        ''' </summary>
        Private GetDirectories1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetExecutablesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFiles1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFiles2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindFiles1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindFiles2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private FindDirectoriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FileExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileSizeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFolderSizeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DirectoryExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FileOrDirectoryExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsInDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsSubDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CopyFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFilesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFile1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteDirectory1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteDirectory2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTemporaryFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IsFileReadOnlyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTextFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppendTextFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppendFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetOwnerAutomaticallyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTextFile1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTextFile2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTextFile3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateBinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReadBinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateTextFile4OperationCompleted As System.Threading.SendOrPostCallback
        
        Private BackupToGoogleDriveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RestoreFileFromGoogleDriveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadFile1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReadFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReadFileExtendedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetFileCodePageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenameDirectoryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RenameFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteEmptyDirectoryStructureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExtractOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Extract1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetQuotaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteQuotaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMountPointOperationCompleted As System.Threading.SendOrPostCallback
        
        Private QuotasEnabledOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendFileEventNotificationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private InitializeWebServiceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the current UseDefaultCredentials value belongs to the caller (True) or
        ''' was chosen by the constructor (False). Only the Url setter reads it, to decide whether
        ''' it may reset credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter. At this point the flag still
            ' holds its default False and the base credentials are off, so any reset the setter
            ' makes here changes nothing.
            Me.Url = My.MySettings.Default.SolneZa_SDK_Web_References_FileSystem_FileSystem
            ' The choice is made on the configured endpoint just stored, not on any later URL.
            ' Later changes are handled by the Url setter.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the previous line. The shadowed UseDefaultCredentials setter has
                ' just set the flag to True, and this puts it back to False so the credentials
                ' count as automatic and can still be withdrawn.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' When the configured endpoint fails the check, the flag is set to True although
                ' credentials stay off. From then on the Url setter never touches credentials, and
                ' they stay off unless the caller turns them on.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property without overriding it. The credential logic runs only
        ''' when the object is used through a FileSystem reference; a SoapHttpClientProtocol
        ''' reference reaches the base Url directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Tests the old URL in MyBase.Url, so it must run before the next assignment
                ' overwrites it. Example: built with an endpoint the check accepts, the proxy has
                ' credentials on and the flag False; setting Url to an address the check rejects
                ' meets all three conditions, so credentials go off. Had the caller set
                ' UseDefaultCredentials = True first, the flag would be True and the credentials
                ' would stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, because going through
                    ' Me.UseDefaultCredentials would mark the value as caller-set and stop later
                    ' automatic handling.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored in every case; the credential rule only decides whether credentials
                ' change alongside the URL.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed like Url, so assignments made through a base-class reference do not set the
        ''' flag.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment through this property marks the choice as the caller's, even one
                ' that sets False or repeats the current value. After that, the Url setter leaves
                ' credentials alone for the life of the object.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetFullPathCompleted As GetFullPathCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOwnerCompleted As GetOwnerCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUserHomeCompleted As GetUserHomeCompletedEventHandler
        
        '''<remarks/>
        Public Event ValidateSymlinkCompleted As ValidateSymlinkCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFolderConfigCompleted As GetFolderConfigCompletedEventHandler
        
        '''<remarks/>
        Public Event MoveCompleted As MoveCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyCompleted As CopyCompletedEventHandler
        
        '''<remarks/>
        Public Event CompressFilesCompleted As CompressFilesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFreeSpaceForDriveCompleted As GetFreeSpaceForDriveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDriveCompleted As GetDriveCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDrivesCompleted As GetDrivesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDirectoriesCompleted As GetDirectoriesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDirectoryListingCompleted As GetDirectoryListingCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDirectories1Completed As GetDirectories1CompletedEventHandler
        
        '''<remarks/>
        Public Event GetExecutablesCompleted As GetExecutablesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFilesCompleted As GetFilesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFiles1Completed As GetFiles1CompletedEventHandler
        
        '''<remarks/>
        Public Event GetFiles2Completed As GetFiles2CompletedEventHandler
        
        '''<remarks/>
        Public Event FindFilesCompleted As FindFilesCompletedEventHandler
        
    End Class
    
End Namespace
