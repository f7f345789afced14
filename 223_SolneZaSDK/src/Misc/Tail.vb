' Follows a growing text file and raises NewFileContentsAvailable once for each new line, then one
' closing flush event after each batch of lines. A FileSystemWatcher and a one-second timer both
' call Watcher_Changed. Under a shared lock, that method reads from the remembered byte position
' to the end of the file and stores the new position. StartTail must be called to begin. StopTail
' does a last read, then disposes the watcher and stops the timer. Unless the file is read from
' its start, the first read begins 15360 bytes before the end of the file.
Namespace Misc
Public Class Tail
    Private ReadOnly [Lock] As New Object()
    ''' <summary>
    ''' Number of bytes before the end of the file where the first read starts; zero means the whole
    ''' file is read.
    ''' </summary>
    Private tailOffset As Integer = 15360
    ''' <summary>
    ''' Byte offset up to which content has already been raised; zero means nothing has been read
    ''' yet.
    ''' </summary>
    Private lastReadLength As Long = 0
    Private exclusiveDirectoryName As String
    Private exclusiveFileName As String
    Private WithEvents pollTimer As System.Timers.Timer
    Private WithEvents watcher As System.IO.FileSystemWatcher

    Public Event NewFileContentsAvailable(ByVal sender As Object, ByVal e As TailEventArgs)

    Public Property HtmlEncode As Boolean = True

    Public Property NewHtmlLine As Boolean = False

    Public Property Pre As Boolean = False

    Private contentEncoding As System.Text.Encoding

    ''' <summary>
    ''' The path is normalized for the current operating system and split, so the watcher covers
    ''' only this one file name in its directory. If detecting the file's encoding fails, the error
    ''' is logged and UTF-8 is used.
    ''' </summary>
    Public Sub New(fileToWatch As String, readFromStart As Boolean)
        If readFromStart Then
            tailOffset = 0
        End If

        fileToWatch = FileSystem.FixAbsoluteFilePath(fileToWatch, Server.GetCurrentOperatingSystem)
        exclusiveDirectoryName = FileSystem.FixAbsolutePath(IO.Path.GetDirectoryName(fileToWatch), Server.GetCurrentOperatingSystem)
        exclusiveFileName = IO.Path.GetFileName(fileToWatch)

        watcher = New IO.FileSystemWatcher(exclusiveDirectoryName, exclusiveFileName)
        ' Size and LastWrite are among the watched attributes, so appends to the file raise
        ' Changed events.
        watcher.NotifyFilter = IO.NotifyFilters.FileName Or IO.NotifyFilters.DirectoryName Or IO.NotifyFilters.Attributes Or IO.NotifyFilters.Size Or IO.NotifyFilters.LastWrite Or IO.NotifyFilters.LastAccess Or IO.NotifyFilters.CreationTime Or IO.NotifyFilters.Security

        watcher.InternalBufferSize = 32768  ' 32K

        pollTimer = New System.Timers.Timer
        ' The timer polls every second, so appends are also picked up without any watcher
        ' notification.
        pollTimer.Interval = 1000

        Dim Encoding As String = Nothing
        Try
            contentEncoding = SolneZa.Helper.FileEncoding.GetFileEncoding2(fileToWatch, Encoding, 1048576)
        Catch Ex As Exception
            LogManager.WriteError(Ex)
            contentEncoding = System.Text.Encoding.UTF8
        End Try
    End Sub

    Public Sub StartTail()
        watcher.EnableRaisingEvents = True
        pollTimer.Enabled = True
        pollTimer.Start()
    End Sub

    Public Sub StopTail()
        ' The lock is taken before the final read. Watcher_Changed takes it again on the same
        ' thread, which SyncLock allows.
        SyncLock Me.Lock
        If watcher IsNot Nothing Then
            watcher.EnableRaisingEvents = False

            ' Reads any content appended since the last read before the watcher is disposed.
            Watcher_Changed(pollTimer, New IO.FileSystemEventArgs(IO.WatcherChangeTypes.Changed, exclusiveDirectoryName, exclusiveFileName))

            watcher.Dispose()
            ' Clearing the watcher is what stops Timer_Elapsed from restarting the timer.
            watcher = Nothing
        End If

        pollTimer.Enabled = False
        pollTimer.Stop()
        End SyncLock
    End Sub

    Private Sub Watcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles watcher.Changed
        ' Notifications are switched off while reading, so changes made during the read do not
        ' queue further events. The Finally block switches them back on.
        watcher.EnableRaisingEvents = False

        SyncLock Me.Lock
            Try
                If e.ChangeType = IO.WatcherChangeTypes.Deleted Then
                    lastReadLength = 0
                    Exit Sub
                End If

                If IO.File.Exists(e.FullPath) = False Then
                    Exit Sub
                End If

                Dim fileSize As Long = New IO.FileInfo(e.FullPath).Length

                ' A file smaller than the stored position was truncated or replaced, so reading
                ' restarts from its beginning.
                If fileSize < lastReadLength Then
                    lastReadLength = 0
                End If

                ' Example: a fileSize of 100000 with a tailOffset of 15360 sets the position to
                ' 84640, so only the last 15360 bytes are read. A file of 10000 bytes is read from
                ' 0.
                If lastReadLength = 0 AndAlso tailOffset > 0 AndAlso fileSize > tailOffset Then
                    lastReadLength = (fileSize - tailOffset)
                End If

                ' FileShare.ReadWrite lets the file be read while another process still has it
                ' open for writing.
                Using sr As New IO.StreamReader(New System.IO.FileStream(e.FullPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite), contentEncoding, True)
                    sr.BaseStream.Position = lastReadLength

                    Dim newContent As String = sr.ReadToEnd
                    ' After ReadToEnd the base stream sits at the end of what was read, and that
                    ' position becomes the start of the next read.
                    lastReadLength = sr.BaseStream.Position

                    Dim newlines As Long = 0

                    Using SR2 = New IO.StringReader(newContent)
                        Dim sLine As String = SR2.ReadLine()
                        Do Until sLine Is Nothing
                            RaiseEvent NewFileContentsAvailable(Me, New TailEventArgs(sLine, HtmlEncode, NewHtmlLine, False, Pre))

                            newlines += 1
                            sLine = SR2.ReadLine()
                        Loop
                        SR2.Close()
                    End Using

                    If newlines > 0 Then
                        ' Raised once after the batch with empty text and Flush set, so a handler
                        ' can act once per batch instead of once per line.
                        RaiseEvent NewFileContentsAvailable(Me, New TailEventArgs("", False, False, True, Pre))
                    End If

                    sr.Close()
                End Using
            Catch abortException As System.Threading.ThreadAbortException
            Catch memoryException As OutOfMemoryException
                LogManager.WriteError(memoryException)
                ' Continues from the tail of the file so the same read is not retried.
                tailOffset = 15360
                lastReadLength = 0
            Catch ex As Exception
                LogManager.WriteError(ex)
            Finally
                ' The Finally block runs on every outcome, including the early exits, so
                ' notifications are switched back on whenever the watcher still exists.
                Threading.Thread.Sleep(100)
                Try
                    If watcher IsNot Nothing Then
                        watcher.EnableRaisingEvents = True
                    End If
                Catch exw As Exception
                    ' a major error has occured
                    watcher = Nothing
                    ' If re-enabling fails, the watcher is dropped. StopTail then only stops the
                    ' timer, because its watcher branch is skipped.
                    StopTail()
                End Try
            End Try
        End SyncLock

    End Sub

    Private Sub Timer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles pollTimer.Elapsed
        ' The timer is stopped during the read so polls cannot overlap. It is restarted afterwards
        ' only while StopTail has not cleared the watcher.
        pollTimer.Stop()
        Watcher_Changed(watcher, New IO.FileSystemEventArgs(IO.WatcherChangeTypes.Changed, exclusiveDirectoryName, exclusiveFileName))
        SyncLock Me.Lock
            If watcher IsNot Nothing Then
                pollTimer.Start()
            End If
        End SyncLock
    End Sub
End Class
End Namespace
