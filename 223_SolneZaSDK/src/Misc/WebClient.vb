' Wraps System.Net.WebClient to download a URL as a string, or to a file either synchronously or
' in the background. Background progress is reported through the Progress event. Every download
' creates a new client, clears the previous error, and remembers the URL and target path, so that
' on Linux a failed transfer can be retried by running wget. Background downloads end in
' Client_DownloadFileCompleted, which records any error, reads the file name from the
' Content-Disposition header, disposes the client and reports 100 percent. Callers can poll
' IsBusy, DownloadProgress and DownloadError instead of handling events.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports SolneZa.Interfaces.Logging

' RFC2183
Namespace Misc
Public Class WebClient
    ''' <summary>
    ''' Short random tag prefixed to debug log lines so the lines of one download can be matched. It
    ''' is renewed after each completed download.
    ''' </summary>
    Private logGuid As String = Random.RandomNumber(5)

#Disable Warning BC60506 ' WithEvents items cannot be marked CLSCompliant.
    Private WithEvents client As System.Net.WebClient
#Enable Warning BC60506 ' WithEvents items cannot be marked CLSCompliant.
    Private m_DownloadProgress As Double

    Private m_DownloadError As System.Exception

    Public ReadOnly Property DownloadError() As System.Exception
        Get
            Return m_DownloadError
        End Get
    End Property

    Public ReadOnly Property DownloadProgress() As Double
        Get
            Return m_DownloadProgress
        End Get
    End Property

    Private m_FileNameFromResponseHeaders As String
    ''' <summary>
    ''' Only is populated if DownloadFileAsync is used and the file downloaded sucessfully
    ''' </summary>
    Public ReadOnly Property FileNameFromResponseHeaders() As String
        Get
            Return m_FileNameFromResponseHeaders
        End Get
    End Property

    Public ReadOnly Property IsBusy As Boolean
        Get
            ' True while a wget fallback is running, which the underlying client knows nothing
            ' about. With no client, the wrapper reports that it is not busy.
            If isbusylinux Then
                Return isbusylinux
            Else
                If client Is Nothing Then Return False
                Return client.IsBusy
            End If
        End Get
    End Property

    Public Sub Abort()
        If client Is Nothing Then Exit Sub
        ' Cancels a background download; the completed handler still runs afterwards and disposes
        ' the client.
        client.CancelAsync()
    End Sub

    Private url As String

    ''' <summary>
    ''' Target path and URL saved for the wget fallback and for deleting a partial file.
    ''' </summary>
    Private linuxdownloadfile As String
    Private isbusylinux As Boolean

    Public Function DownloadData(url As String) As String
        Me.url = url
        m_DownloadError = Nothing
        m_FileNameFromResponseHeaders = Nothing

        Dim Uri As New System.Uri(url)

        client = New WebClientTimeout()
        client.Headers("User-Agent") = "SolneZa"

        ' Blocks until the response body is read. Errors are thrown to the caller, and there is no
        ' wget fallback.
        Return client.DownloadString(Uri)
    End Function

    Public Sub DownloadFile(ByVal url As String, ByVal saveFileName As String)
        If Utility.IsDebugEnabled Then LogManager.Write(String.Format("{0} - Downloading {1}", logGuid, url), LogType.Information)
        m_DownloadError = Nothing

        ' Any existing file at the target is removed first, so a failed download leaves no old
        ' copy behind.
        If IO.File.Exists(saveFileName) Then
            IO.File.Delete(saveFileName)
        End If
        linuxdownloadfile = saveFileName
        Me.url = url
        m_FileNameFromResponseHeaders = Nothing
        Dim Uri As New System.Uri(url)

        client = New WebClientTimeout()
        client.Headers("User-Agent") = "SolneZa"
        If Utility.IsDebugEnabled Then LogManager.Write(String.Format("{0} - Downloading to {1} initial {2}", logGuid, saveFileName, FileSystem.GetFileSizeFromBytes(System.Diagnostics.Process.GetCurrentProcess.WorkingSet64)), LogType.Information)

        Try
            ' On Unix with TEMP set to "/", the built-in download is skipped by throwing straight
            ' into the handler below.
            If Environment.OSVersion.Platform = PlatformID.Unix AndAlso Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TEMP")) AndAlso Environment.GetEnvironmentVariable("TEMP").ToLower = "/" Then
                ' Bug in mono 3.4.0, we can't use the built in download commands as then they are placed in /
                Throw New Exception("Mono webclient bug")
            End If

            Client.DownloadFile(Uri, saveFileName)
        Catch ex As Exception
            ' Because And binds tighter than OrElse, the fallback runs when the message contains
            ' "wget". It also runs when the message contains "Unknown status code" on Linux with
            ' both the target path and the URL set. Any other error is rethrown unchanged by
            ' Throw.
            If ex.Message.IndexOf("wget") <> -1 OrElse (ex.Message.IndexOf("Unknown status code") <> -1) And Server.GetCurrentOperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux And Not String.IsNullOrEmpty(linuxdownloadfile) And Not String.IsNullOrEmpty(Me.url) Then
                Try
                    isbusylinux = True

                    ' HTTP error on Mono Linux, will attempt to download with wget
                    Using wgetProcess As New Process
                        wgetProcess.StartInfo.FileName = "wget"
                        wgetProcess.StartInfo.Arguments = String.Format("-O {0} {1}", QuoteArgument(linuxdownloadfile), QuoteArgument(Me.url))

                        wgetProcess.Start()
                        ' Blocks until wget ends; a non-zero exit code becomes an exception for
                        ' the caller.
                        wgetProcess.WaitForExit()

                        If wgetProcess.ExitCode = 0 Then
                            m_DownloadError = Nothing
                            m_DownloadProgress = 100
                        Else
                            Throw New Exception(String.Format("wget failed with the following command {0}", wgetProcess.StartInfo.Arguments))
                        End If
                    End Using
                Finally
                    isbusylinux = False
                End Try
            Else
                Throw
            End If
        End Try

        If Utility.IsDebugEnabled Then LogManager.Write(String.Format("{0} - Completed file download complete initial {1}", logGuid, FileSystem.GetFileSizeFromBytes(System.Diagnostics.Process.GetCurrentProcess.WorkingSet64)), LogType.Information)
        ' The tag is renewed only when the download succeeds, because an exception skips this
        ' line.
        logGuid = Random.RandomNumber(5)
    End Sub

    Public Sub DownloadFileAsync(url As String, saveFileName As String)
        m_DownloadError = Nothing
        If IO.File.Exists(saveFileName) Then
            IO.File.Delete(saveFileName)
        End If
        m_FileNameFromResponseHeaders = Nothing
        linuxdownloadfile = saveFileName
        Me.url = url
        Dim Uri As New System.Uri(url)

        client = New WebClientTimeout()
        client.Headers("User-Agent") = "SolneZa"
        If Utility.IsDebugEnabled Then LogManager.Write(String.Format("{0} - Downloading (asyn) {1} to {2} initial {3}", logGuid, url, saveFileName, FileSystem.GetFileSizeFromBytes(System.Diagnostics.Process.GetCurrentProcess.WorkingSet64)), LogType.Information)

        ' Returns at once. The outcome arrives in Client_DownloadFileCompleted and progress
        ' arrives in Client_DownloadProgressChanged.
        client.DownloadFileAsync(Uri, saveFileName)
    End Sub

    Public Event Progress(sender As Object, e As ProgressArgs)

    Private Sub Client_DownloadFileCompleted(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs) Handles Client.DownloadFileCompleted
        Try
            m_DownloadError = e.Error
            If m_DownloadError IsNot Nothing Then
                Try
                    ' A failed transfer can leave a partial file, which is removed before any
                    ' retry.
                    If Not String.IsNullOrEmpty(linuxdownloadfile) AndAlso IO.File.Exists(linuxdownloadfile) Then
                        IO.File.Delete(linuxdownloadfile)
                    End If
                Catch
                End Try
                ' Unlike the synchronous path, only "Unknown status code" on Linux triggers wget
                ' here. A wget failure is stored in DownloadError rather than thrown, since this
                ' code runs as an event handler.
                If m_DownloadError.Message.IndexOf("Unknown status code") <> -1 And Server.GetCurrentOperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Linux And Not String.IsNullOrEmpty(linuxdownloadfile) And Not String.IsNullOrEmpty(Me.url) Then
                    Try
                        isbusylinux = True

                        ' HTTP error on Mono Linux, will attempt to download with wget
                        Using wgetProcess As New Process
                            wgetProcess.StartInfo.FileName = "wget"
                            wgetProcess.StartInfo.Arguments = String.Format("-O {0} {1}", QuoteArgument(linuxdownloadfile), QuoteArgument(Me.url))

                            wgetProcess.Start()
                            wgetProcess.WaitForExit()

                            If wgetProcess.ExitCode = 0 Then
                                m_DownloadError = Nothing
                                m_DownloadProgress = 100
                            Else
                                m_DownloadError = New Exception(String.Format("wget failed with the following command {0}", wgetProcess.StartInfo.Arguments))
                            End If
                        End Using
                    Finally
                        isbusylinux = False
                    End Try
                End If
            ElseIf client.ResponseHeaders IsNot Nothing Then
                Dim val As String = client.ResponseHeaders("Content-Disposition")
                If Not String.IsNullOrEmpty(val) Then
                    ' Group 2 takes the value after filename= or name=, without quotes or
                    ' semicolons, and filename is tried first. Example: attachment;
                    ' filename="report.pdf" gives report.pdf.
                    Dim reg As New Regex("((?:.*?\bfilename|.*?\bname)=[""]??([^"";]*[^"";])[""]??)(\s.*)??",
                    RegexOptions.Singleline Or RegexOptions.IgnoreCase)
                    Dim headerMatch As Match = reg.Match(val)
                    If headerMatch.Success Then
                        m_FileNameFromResponseHeaders = headerMatch.Groups("2").Value
                    End If
                End If
            End If

            If Utility.IsDebugEnabled Then LogManager.Write(String.Format("{0} - Completed file download complete initial {1}", logGuid, FileSystem.GetFileSizeFromBytes(System.Diagnostics.Process.GetCurrentProcess.WorkingSet64)), LogType.Information)
            logGuid = Random.RandomNumber(5)

            ' The client is released after every completion, so IsBusy reports False until the
            ' next download creates a new client.
            Client.Dispose()
            Client = Nothing
            ' Progress reports 100 even when DownloadError is set, so callers must check
            ' DownloadError.
            RaiseEvent Progress(Me, New ProgressArgs(100, True, 0))
            m_DownloadProgress = 100
        Catch ex As Exception
            ' Exceptions are logged here rather than passed on from the event handler.
            LogManager.WriteError(ex)
        End Try
    End Sub

    Private Sub Client_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles Client.DownloadProgressChanged
        Try
            ' Mirrors the client's percentage so DownloadProgress can be polled as well as
            ' received through Progress.
            m_DownloadProgress = e.ProgressPercentage
            RaiseEvent Progress(Me, New ProgressArgs(e.ProgressPercentage, True, 0))
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

    Private Shared Function QuoteArgument(ByVal value As String) As String
        ' Wraps the value in double quotes and escapes inner quotes with a backslash: a"b becomes
        ' "a\"b".
        Return """" & value.Replace("""", "\""") & """"
    End Function

End Class
End Namespace
