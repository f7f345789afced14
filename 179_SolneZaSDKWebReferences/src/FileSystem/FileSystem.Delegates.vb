Option Strict Off
Option Explicit On

Namespace FileSystem

    '''<remarks/>
    Public Delegate Sub AppendFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub AppendTextFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub BackupToGoogleDriveCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CompressFilesCompletedEventHandler(ByVal sender As Object, ByVal e As CompressFilesCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CopyCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CopyFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateBinaryCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateTemporaryFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateTextFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateTextFile1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateTextFile2CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateTextFile3CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub CreateTextFile4CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteDirectory1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteDirectory2CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteEmptyDirectoryStructureCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteFile1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteFilesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DeleteQuotaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DirectoryExistsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DownloadFileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub DownloadFile1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ExtractCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub Extract1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub FileExistsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub FileOrDirectoryExistsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub FindDirectoriesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub FindFilesCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub FindFiles1CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub FindFiles2CompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetDirectoriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDirectoriesCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetDirectories1CompletedEventHandler(ByVal sender As Object, ByVal e As GetDirectories1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetDirectoryListingCompletedEventHandler(ByVal sender As Object, ByVal e As GetDirectoryListingCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetDriveCompletedEventHandler(ByVal sender As Object, ByVal e As GetDriveCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetDrivesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDrivesCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetExecutablesCompletedEventHandler(ByVal sender As Object, ByVal e As GetExecutablesCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFileCodePageCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileCodePageCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFileSizeCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileSizeCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFilesCompletedEventHandler(ByVal sender As Object, ByVal e As GetFilesCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFiles1CompletedEventHandler(ByVal sender As Object, ByVal e As GetFiles1CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFiles2CompletedEventHandler(ByVal sender As Object, ByVal e As GetFiles2CompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFolderConfigCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderConfigCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFolderSizeCompletedEventHandler(ByVal sender As Object, ByVal e As GetFolderSizeCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFreeSpaceForDriveCompletedEventHandler(ByVal sender As Object, ByVal e As GetFreeSpaceForDriveCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetFullPathCompletedEventHandler(ByVal sender As Object, ByVal e As GetFullPathCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetMountPointCompletedEventHandler(ByVal sender As Object, ByVal e As GetMountPointCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetOwnerCompletedEventHandler(ByVal sender As Object, ByVal e As GetOwnerCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub GetUserHomeCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserHomeCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub InitializeWebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub IsFileReadOnlyCompletedEventHandler(ByVal sender As Object, ByVal e As IsFileReadOnlyCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub IsInDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As IsInDirectoryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub IsSubDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As IsSubDirectoryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub MoveCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub QuotasEnabledCompletedEventHandler(ByVal sender As Object, ByVal e As QuotasEnabledCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ReadBinaryCompletedEventHandler(ByVal sender As Object, ByVal e As ReadBinaryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ReadFileCompletedEventHandler(ByVal sender As Object, ByVal e As ReadFileCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ReadFileExtendedCompletedEventHandler(ByVal sender As Object, ByVal e As ReadFileExtendedCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RenameDirectoryCompletedEventHandler(ByVal sender As Object, ByVal e As RenameDirectoryCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RenameFileCompletedEventHandler(ByVal sender As Object, ByVal e As RenameFileCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub RestoreFileFromGoogleDriveCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SendFileEventNotificationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SetOwnerAutomaticallyCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub SetQuotaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

    '''<remarks/>
    Public Delegate Sub ValidateSymlinkCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

End Namespace
