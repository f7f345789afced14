''' <summary>
''' Names of the fast download index that FastDownload.StartSync keeps in each service's root
''' (cstrike_fast_download.db with the tables Files and Properties) and of the older XML index on
''' the fast download server, for the file-event handler in ServerCommands.
''' </summary>
Friend NotInheritable Class HD2Objects
    Friend Const FdlFileName As String = "cstrike_fast_download.db"
    Friend Const AppDataXmlFileName As String = "cstrike_fast_download.db"
    Friend Const AppDataXmlFileDataKey As String = "Files"
    Friend Const FtpAppDataTempFileNameFormat As String = "cstrike_fast_download_{0}.xml"
    Friend Const FileSizeKey As String = "TotalSize"
    Friend Const FileColumnName As String = "FileName"
    Friend Const CompressFileNameColumnName As String = "FileCompressName"
    Friend Const SizeColumnName As String = "FileSize"
    Friend Const ModificationDateColumnName As String = "DateModified"
    ''' <summary>
    ''' Stored in Files (FastDownload creates the column). FdlDownloadTable also gives an index
    ''' without it a 0 column, and the handler marks how it uploaded a file (1 compressed, 10 plain).
    ''' </summary>
    Friend Const CompressColumnName As String = "Compressed"
    Friend Const FdlDownloadTable As String = "SELECT *, 0 AS Compressed FROM Files"
End Class
