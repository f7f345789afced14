Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FileSystem
    
    Partial Public Class [FileSystem]
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event FindFiles1Completed As FindFiles1CompletedEventHandler
        
        '''<remarks/>
        Public Event FindFiles2Completed As FindFiles2CompletedEventHandler
        
        '''<remarks/>
        Public Event FindDirectoriesCompleted As FindDirectoriesCompletedEventHandler
        
        '''<remarks/>
        Public Event FileExistsCompleted As FileExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFileSizeCompleted As GetFileSizeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetFolderSizeCompleted As GetFolderSizeCompletedEventHandler
        
        '''<remarks/>
        Public Event DirectoryExistsCompleted As DirectoryExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event FileOrDirectoryExistsCompleted As FileOrDirectoryExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event IsInDirectoryCompleted As IsInDirectoryCompletedEventHandler
        
        '''<remarks/>
        Public Event IsSubDirectoryCompleted As IsSubDirectoryCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateDirectoryCompleted As CreateDirectoryCompletedEventHandler
        
        '''<remarks/>
        Public Event CopyFileCompleted As CopyFileCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteFileCompleted As DeleteFileCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteFilesCompleted As DeleteFilesCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteFile1Completed As DeleteFile1CompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteDirectoryCompleted As DeleteDirectoryCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteDirectory1Completed As DeleteDirectory1CompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteDirectory2Completed As DeleteDirectory2CompletedEventHandler
        
        '''<remarks/>
        Public Event CreateTemporaryFileCompleted As CreateTemporaryFileCompletedEventHandler
        
        '''<remarks/>
        Public Event IsFileReadOnlyCompleted As IsFileReadOnlyCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateTextFileCompleted As CreateTextFileCompletedEventHandler
        
        '''<remarks/>
        Public Event AppendTextFileCompleted As AppendTextFileCompletedEventHandler
        
        '''<remarks/>
        Public Event AppendFileCompleted As AppendFileCompletedEventHandler
        
        '''<remarks/>
        Public Event SetOwnerAutomaticallyCompleted As SetOwnerAutomaticallyCompletedEventHandler
        
        '''<remarks/>
        Public Event CreateTextFile1Completed As CreateTextFile1CompletedEventHandler
        
    End Class
    
End Namespace
