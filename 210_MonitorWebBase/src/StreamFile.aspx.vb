#Region " Imports "

Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Threading
Imports System.Web
Imports System.Web.UI
Imports System.Text.RegularExpressions
Imports SolneZa
Imports SolneZa.SDK
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Scripting
Imports SolneZa.SDK.Scripting.Engines
Imports SolneZa.SDK.Web
Imports SolneZa.SDK.VirtualFileSystem

#End Region

Partial Class StreamFile
    Inherits System.Web.UI.Page

#Region " Private Objects "

    ''' <summary>
    ''' Declared WithEvents so that _tail_NewFileContentsAvailable receives its chunks. Page_Load
    ''' creates it, and the handler sets it to Nothing after certain exceptions, which makes the
    ''' polling loop in Page_Load stop at its next three-second check.
    ''' </summary>
    Private WithEvents _tail As Tail
    ''' <summary>
    ''' Page_Load takes this instance from the shared Writer pool, or creates it when the pool is
    ''' empty, and the outer Finally adds it back to the pool.
    ''' </summary>
    Private _pythonInstance As PythonInstance = Nothing
    Private _pythonSupported As Boolean = False
    ''' <summary>
    ''' _writing and _streamEnd together decide when the KeepAlive thread leaves its loop.
    ''' </summary>
    Private _writing As Boolean = False
    Private _streamEnd As Boolean = False
    ''' <summary>
    ''' Page_Load reads this value from the request parameters, and the content handler removes
    ''' every case-insensitive occurrence of it from each chunk.
    ''' </summary>
    Private _pageParameter As String = Nothing
    ''' <summary>
    ''' Starts as an empty array, so nothing is filtered unless the request parameters supply a
    ''' string array.
    ''' </summary>
    Private _filteredStrings() As String = New String() {}
    Private _isWindows As Boolean = False
    ''' <summary>
    ''' A per-request suffix, used only on the Win32NT branch, both in the console commands and in
    ''' the name of the file being tailed.
    ''' </summary>
    Private _randomName As String = Random.RandomNumber(4)

#End Region

    ''' <summary>
    ''' The pool is shared by all requests, and every access to it is guarded by SyncLock Writer.
    ''' </summary>
    Private Shared Writer As List(Of PythonInstance) = New List(Of PythonInstance)()
    ''' <summary>
    ''' Measures how old the pool is, so Page_Load can discard all pooled instances once the Hours
    ''' component of the elapsed time exceeds 3.
    ''' </summary>
    Private Shared PoolStopwatch As Stopwatch = Stopwatch.StartNew()

#Region " Methods "

    ''' <summary>
    ''' Validates the request against a cached parameter entry, then streams the file's appended
    ''' content until the client disconnects or the tail is dropped. Along the way it forwards any
    ''' text newly placed in that same cache entry, and it always returns its pooled instance in the
    ''' outer Finally.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' AccessDenied calls Response.End, which stops further processing of the request. The
            ' outer Finally still runs.
            Dim pageParameterKey As String = Request.QueryString(k.a(-1804163293))
            If String.IsNullOrEmpty(pageParameterKey) Then AccessDenied()

            Dim pageParameterObject As Object = SolneZa.SDK.Cache.GetPageParameter(pageParameterKey)
            If pageParameterObject Is Nothing Then AccessDenied()

            ' The cached entry is XML text, and every request setting below is read from it.
            Dim parameters As XmlField = New XmlField(CStr(pageParameterObject))
            Dim filePath As String
            Dim serverID As Integer
            Dim thisServer As SolneZa.SDK.Objects.Server
            Dim requestGUID As String
            Dim streamTimeSpan As TimeSpan

            filePath = CStr(parameters.GetValue(k.a(-1804163283)))
            thisServer = SolneZa.SDK.Objects.Server.GetServerFromCache(MonitorConfiguration.ThisServerId)
            serverID = CInt(parameters.GetValue(k.a(-1804161917), 0))
            ' Each tag falls back to its default both when the setting is absent and when it is an
            ' empty string.
            Dim openTag As String = CStr(parameters.GetValue(k.a(-1804159946), k.a(-1804160044)))
            Dim closeTag As String = CStr(parameters.GetValue(k.a(-1804160062), k.a(-1804160006)))
            If String.IsNullOrEmpty(openTag) Then
                openTag = k.a(-1804160044)
            End If
            If String.IsNullOrEmpty(closeTag) Then
                closeTag = k.a(-1804160006)
            End If
            If parameters.GetValue(k.a(-1804160024)) IsNot Nothing Then
                _filteredStrings = DirectCast(parameters.GetValue(k.a(-1804160024)), String())
            End If

            ' Takes action only when the file name matches one fixed name and serverID is
            ' positive. It then sends a console command first. On Win32NT it also redirects
            ' filePath to a file named with _randomName, so the tail follows that file instead.
            If Environment.OSVersion.Platform = PlatformID.Unix AndAlso Path.GetFileName(filePath) = k.a(-1804160100) AndAlso serverID > 0 Then
                thisServer.ServiceManagerService.WriteConsoleCommand(serverID, k.a(-1804160114))
                _pythonSupported = True
            ElseIf Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Path.GetFileName(filePath) = k.a(-1804160100) AndAlso serverID > 0 Then
                thisServer.ServiceManagerService.WriteConsoleCommand(serverID, k.a(-1804160082) & _randomName)
                _isWindows = True
                _pythonSupported = True
                filePath = filePath & k.a(-1804160138) & _randomName
            Else
                _pythonSupported = False
            End If
            ' A five-digit random id that ties together the debug log lines of this request.
            requestGUID = Random.RandomNumber(5)
            LogManager.WriteDebug(k.a(-1804160130), requestGUID, filePath)

            Dim vDirSecurity As VirtualDirectorySecurity = CType(parameters.GetObject(k.a(-1804163366)), VirtualDirectorySecurity)
            Dim vDir As VirtualDirectory = Nothing
            ' The directory read check applies only when the security object has a root path. With
            ' an empty root path, vDir stays Nothing and no check is made.
            If Not String.IsNullOrEmpty(vDirSecurity.RootPhysicalPath) Then
                vDir = New VirtualDirectory(Misc.Server.GetCurrentOperatingSystem(), vDirSecurity)
            End If
            If vDir IsNot Nothing AndAlso Not vDir.CanReadFile(filePath) Then
                AccessDenied()
                Return
            End If

            If Not File.Exists(filePath) Then
                FileNotFound()
            Else
                Response.Clear()
                ' Sends the page header, which includes the contents of a server-mapped file and
                ' the two tags. The flush makes the client receive it before any tailed content.
                Response.Write(String.Format(k.a(-1804160246), Environment.NewLine, parameters.GetValue(k.a(-1804159868)), parameters.GetValue(k.a(-1804160609)), FileSystem.ReadAllText(Server.MapPath(k.a(-1804163988))), openTag, closeTag))
                Response.Flush()

                filePath = Path.GetFullPath(filePath)
                _tail = New Tail(filePath, _isWindows)
                _tail.HtmlEncode = False
                _tail.NewHtmlLine = False
                _tail.Pre = False

                SyncLock Writer
                    ' Example: after 4h10m the Hours component is 4, so the pool is cleared and
                    ' the stopwatch restarts. Otherwise, one pooled instance is removed so that no
                    ' other request uses it at the same time.
                    streamTimeSpan = PoolStopwatch.Elapsed
                    If streamTimeSpan.Hours > 3 Then
                        PoolStopwatch.Restart()
                        Writer.Clear()
                    End If

                    If Writer.Count > 0 Then
                        _pythonInstance = Writer(0)
                        Writer.RemoveAt(0)
                    End If
                End SyncLock

                ' A new instance is created only when none was pooled and the platform branch
                ' above allowed it.
                If _pythonInstance Is Nothing And _pythonSupported Then
                    _pythonInstance = New PythonInstance(k.a(-1804160628), k.a(-1804160881))
                End If

                If Not _isWindows = True And _pythonInstance IsNot Nothing Then
                    Response.Write(CStr(_pythonInstance.CallFunction(k.a(-1804160835))))
                    Response.Flush()
                End If

                _pageParameter = CStr(parameters.GetValue(k.a(-1804160852)))

                Try
                    ' _writing is set before the thread starts, so KeepAlive does not leave its
                    ' loop at once.
                    _writing = True
                    Dim t As Thread = New Thread(AddressOf KeepAlive)
                    t.Start()

                    _tail.StartTail()

                    Dim watch As Stopwatch = New Stopwatch()
                    watch.Start()
                    ' Every 500 ms the loop re-reads the cache entry and writes each line of it,
                    ' HTML-encoded, under the Response lock, because the tail event and KeepAlive
                    ' also write. The exit test runs only once at least 3 seconds have passed,
                    ' which is about every six iterations.
                    Do
                        Try
                            Thread.Sleep(500)

                            pageParameterObject = SolneZa.SDK.Cache.GetPageParameter(pageParameterKey)
                            If pageParameterObject IsNot Nothing Then
                                Dim actions As String() = CStr(pageParameterObject).Replace(k.a(-1804160960), String.Empty).Split(ChrW(10))

                                For Each action As String In actions
                                    If String.IsNullOrEmpty(action) Then
                                        action = k.a(-1804163092)
                                    End If
                                    SyncLock Response
                                        Response.Write(String.Format(k.a(-1804161294), HttpUtility.HtmlEncode(action), k.a(-1804163115)))
                                        Response.Flush()
                                    End SyncLock
                                Next
                            End If

                            streamTimeSpan = watch.Elapsed
                            If streamTimeSpan.TotalSeconds >= 3 Then
                                If _tail Is Nothing OrElse Not Response.IsClientConnected Then
                                    LogManager.WriteDebug(k.a(-1804160952), requestGUID, filePath)
                                    Exit Do
                                Else
                                    watch.[Reset]()
                                    watch.Start()
                                End If
                            End If
                        Catch ex As NetworkInformationException
                            LogManager.WriteDebug(k.a(-1804160994), requestGUID, ex.ToString())
                        End Try
                    Loop
                Finally
                    ' Mirrors the start-up branch so the matching stop command is sent. The
                    ' Win32NT test compares against a name joined with _randomName because
                    ' filePath was redirected and made absolute.
                    If Environment.OSVersion.Platform = PlatformID.Unix AndAlso Path.GetFileName(filePath) = k.a(-1804160100) AndAlso serverID > 0 Then
                        thisServer.ServiceManagerService.WriteConsoleCommand(serverID, k.a(-1804161010))
                    ElseIf Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Path.GetFileName(filePath) = k.a(-1804156975) & _randomName AndAlso serverID > 0 Then
                        thisServer.ServiceManagerService.WriteConsoleCommand(serverID, k.a(-1804156990) & _randomName)
                    End If

                    If _tail IsNot Nothing Then
                        _tail.StopTail()
                    End If
                End Try
            End If

            LogManager.WriteDebug(k.a(-1804156949), requestGUID, filePath)
            ' Setting both flags ends the KeepAlive loop at its next wake-up.
            _writing = False
            _streamEnd = True
            If Response.IsClientConnected() Then
                SyncLock Response
                    Response.Write(k.a(-1804161313))
                    Response.Flush()
                    Response.Close()
                End SyncLock
            End If
        Finally
            ' Runs even after AccessDenied or FileNotFound. The Contains check keeps the same
            ' instance from entering the pool twice.
            SyncLock Writer
                If _pythonInstance IsNot Nothing AndAlso Not Writer.Contains(_pythonInstance) Then
                    Writer.Add(_pythonInstance)
                End If
            End SyncLock
        End Try
    End Sub

    ''' <summary>
    ''' Writes a fixed string every 10 seconds so the connection is not left idle. The loop ends
    ''' when streaming stops, the client disconnects or the stream is marked ended. Exceptions are
    ''' swallowed so the background thread just exits.
    ''' </summary>
    Private Sub KeepAlive()
        Try
            While _writing And Response.IsClientConnected AndAlso Not _streamEnd
                Thread.Sleep(10000)

                SyncLock Response
                    Response.Write(k.a(-1804163092))
                    Response.Flush()
                End SyncLock
            End While
        Catch ex As Exception
        End Try
    End Sub

    Private Sub AccessDenied()
        ' Marks the stream as ended before Response.End, so a running KeepAlive thread stops too.
        _streamEnd = True
        Response.StatusCode = 403
        Response.Write(k.a(-1804163539))
        Response.End()
    End Sub

    Private Sub FileNotFound()
        _streamEnd = True
        Response.StatusCode = 404
        Response.Write(k.a(-1804157003))
        Response.End()
    End Sub

    ''' <summary>
    ''' Returns the index of the first match, or -1 when there is none, and leaves matchedValue
    ''' unchanged in that case. Example: "a1b22" with pattern "\d+" returns 1 and sets matchedValue
    ''' to "1".
    ''' </summary>
    Public Shared Function RegexIndexOf(str As String, pattern As String, Optional ByRef matchedValue As String = Nothing) As Integer
        Dim firstMatch As Match = Regex.Match(str, pattern)
        If firstMatch.Success Then
            matchedValue = firstMatch.Value
            Return firstMatch.Index
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Walks every match with NextMatch and keeps the last one. Example: "a1b22" with pattern "\d+"
    ''' returns 3 and sets matchedValue to "22". With no match it returns -1.
    ''' </summary>
    Public Shared Function RegexLastIndexOf(str As String, pattern As String, Optional ByRef matchedValue As String = Nothing) As Integer
        Dim lastIndex As Integer = -1
        Dim firstMatch As Match = Regex.Match(str, pattern)
        If firstMatch.Success Then
            matchedValue = firstMatch.Value
            lastIndex = firstMatch.Index
        End If

        While firstMatch.Success
            firstMatch = firstMatch.NextMatch()
            If firstMatch.Success Then
                lastIndex = firstMatch.Index
                matchedValue = firstMatch.Value
            End If
        End While
        Return lastIndex
    End Function

#End Region

    ''' <summary>
    ''' Handles each chunk in order: filter, skip or pass through special values, apply
    ''' replacements, trim to the last pattern match, strip the page parameter, then encode and
    ''' write under the Response lock.
    ''' </summary>
    Protected Sub _tail_NewFileContentsAvailable(sender As Object, e As TailEventArgs) Handles _tail.NewFileContentsAvailable
        Try
            Dim newContent As String = e.NewContent

            If newContent IsNot Nothing AndAlso _filteredStrings IsNot Nothing Then
                For Each filteredString As String In _filteredStrings
                    If Not String.IsNullOrEmpty(filteredString) Then
                        ' A chunk is dropped whole if any filter string appears in it. The test
                        ' checks both the raw text and an HTML-decoded form in which Chr(194) is
                        ' removed and Chr(160) is replaced, so text containing those characters
                        ' can still match.
                        If newContent.IndexOf(filteredString, StringComparison.InvariantCultureIgnoreCase) <> -1 OrElse (HttpUtility.HtmlDecode(newContent).Replace(Chr(194), String.Empty).Replace(Chr(160), k.a(-1804163092))).IndexOf(filteredString, StringComparison.InvariantCultureIgnoreCase) <> -1 Then
                            Return
                        End If
                    End If
                Next
            End If

            If newContent = k.a(-1804157105) Then
                Return
            End If

            ' This special value is written unchanged and is not HTML-encoded. It is flushed only
            ' when the event asks for a flush.
            If newContent = k.a(-1804163115) Then
                SyncLock Response
                    Response.Write(newContent)
                    If e.Flush Then
                        Response.Flush()
                    End If
                End SyncLock
                Return
            End If

            newContent = Misc.Strings.ReplaceCaseInsensitive(newContent, k.a(-1804159880), k.a(-1804159898))
            newContent = Misc.Strings.ReplaceCaseInsensitive(newContent, k.a(-1804159978), k.a(-1804159993))

            Dim secondPythonString As String = String.Empty
            ' Example: a last match at index 10 with length 4 keeps the chunk from index 14
            ' onward. With no match, the chunk is kept whole.
            Dim secondPythonIndexOf As Integer = RegexLastIndexOf(newContent, k.a(-1804157061), secondPythonString)

            If secondPythonIndexOf <> -1 Then
                newContent = newContent.Substring(secondPythonIndexOf + secondPythonString.Length)
            End If

            If Not String.IsNullOrEmpty(_pageParameter) And Not String.IsNullOrEmpty(newContent) Then
                newContent = Misc.Strings.ReplaceCaseInsensitive(newContent, _pageParameter, String.Empty)
            End If

            SyncLock Response
                ' On Windows the content is written raw. Elsewhere it is either HTML-encoded or
                ' passed through a function of the pooled instance, and the result is inserted
                ' into the same format string.
                If Not _isWindows = True Then
                    If _pythonInstance Is Nothing OrElse Not _pythonSupported Then
                        Response.Write(String.Format(k.a(-1804163180), HttpUtility.HtmlEncode(newContent)))
                    Else
                        Dim base64Encoded As String = CStr(_pythonInstance.CallFunction(k.a(-1804157074), newContent))

                        Response.Write(String.Format(k.a(-1804163180), base64Encoded))
                    End If
                Else
                    Response.Write(newContent)
                End If

                If e.Flush Then
                    Response.Flush()
                End If
            End SyncLock
        Catch ex As ThreadAbortException
            _tail.StopTail()
            _tail = Nothing
        Catch ex As OutOfMemoryException
            _tail.StopTail()
            _tail = Nothing
        Catch ex As HttpException
            _tail.StopTail()
            _tail = Nothing
        Catch ex As NullReferenceException
            _tail.StopTail()
            _tail = Nothing
        Catch ex As Exception
            LogManager.WriteError(ex)
        End Try
    End Sub

End Class
