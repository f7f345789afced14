Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Security.Principal
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Web

<ComVisible(False)>
<AspNetHostingPermission(SecurityAction.LinkDemand, Level:=AspNetHostingPermissionLevel.Minimal)>
<AspNetHostingPermission(SecurityAction.InheritanceDemand, Level:=AspNetHostingPermissionLevel.Minimal)>
Friend NotInheritable Class ListenerWorkerRequest
	Inherits HttpWorkerRequest

#Region "Declarations"
	Private _debug As Boolean
	Private _host As IAppHost
	Private _identity As WindowsIdentity
	''' <summary>
	''' Gets a list of blacklisted extensions.
	''' </summary>
	Public _blockedExtensions() As String = {
		".ascx",
		".inc",
		".cs",
		".asax",
		".cshtml",
		".vb",
		".resx",
		".config",
		".settings",
		".designer",
		".sql",
		".ascx.designer.cs",
		".ascx.designer.vb",
		"",
		"",
		"",
		"",
		"",
		"",
		"",
		""
	}

	''' <summary>
	''' The response buffer to send to the browser.
	''' </summary>
	Private _responseBuffer() As Byte

	''' <summary>
	''' Gets the current size of the response buffer.
	''' </summary>
	Private _responseLength As Integer = -1

	''' <summary>
	''' A flag that gets set once the request has been initialized.
	''' </summary>
	Private _initialized As Boolean

	''' <summary>
	''' A reference to the current HttpListenerContext
	''' </summary>
	Private _context As HttpListenerContext

	''' <summary>
	''' Gets the relative path to the root of the application.
	''' </summary>
	Private _appVirtualPath As String

	''' <summary>
	''' Gets the full physical path to the root of the application.
	''' </summary>
	Private _appPhysicalPath As String

	''' <summary>
	''' Gets a list of index pages.
	''' </summary>
	Private _defaultDocuments() As String

	''' <summary>
	''' Gets an array of paths to always return a Forbidden status for.
	''' </summary>
	Private _forbiddenPaths() As String

	Private _directorySeparator As String = Path.DirectorySeparatorChar.ToString()

	''' <summary>
	''' A flag that stays set while the client is connected.
	''' </summary>
	Private _connected As Boolean = True

	''' <summary>
	''' A flag that gets set when a special body hack needs to occur.
	''' This is only applicable to chunked responses.
	''' </summary>
	Private _skipNextLineBreak As Boolean

	''' <summary>
	''' Gets the current status code of the response.
	''' </summary>
	Private _statusCode As Integer
#End Region

	Public Sub New(ByVal host As IAppHost, ByVal context As HttpListenerContext, ByVal appVirtualPath As String, ByVal appPhysicalPath As String, ByVal defaultDocuments() As String, ByVal forbiddenPaths() As String)
		If Me._debug Then
			Console.WriteLine("")
		End If

		If String.IsNullOrEmpty(appVirtualPath) Then
			Throw New ArgumentException("")
		End If

		If String.IsNullOrEmpty(appPhysicalPath) Then
			Throw New ArgumentException("")
		End If

		Me._host = host
		Me._context = context
		Me._appVirtualPath = appVirtualPath
		Me._appPhysicalPath = appPhysicalPath
		Me._defaultDocuments = defaultDocuments
		Me._forbiddenPaths = forbiddenPaths
		SendKnownResponseHeader(HttpWorkerRequest.HeaderServer, "")
		Me._initialized = True
	End Sub

	Public Function GetIdentity() As WindowsIdentity
		Return Me._identity
	End Function

	Public Sub SetIdentity(ByVal identity As WindowsIdentity)
		Me._identity = identity
	End Sub

	Public Function DispatchMessage(iMessageId As Integer, sCommandName As String, sArguments As String, isSpecial As Boolean) As Object
		If Me._debug Then
			Console.WriteLine("Console Output: OnVirtualMessage(MessageEventArgs)")
		End If

		Dim args As New MessageEventArgs(iMessageId, sCommandName, sArguments, isSpecial)
		Me._host.RaiseVirtualMessage(args)
		Return New Object() {args.Success, args.Response, args.Exception}
	End Function

#Region "Overrides"

	Public Overrides ReadOnly Property RootWebConfigPath As String
		Get
			Try
				Return HttpRuntime.MachineConfigurationDirectory & Path.DirectorySeparatorChar.ToString() & "web.config"
			Catch
			End Try
			Return Nothing
		End Get
	End Property

	Public Overrides ReadOnly Property MachineInstallDirectory As String
		Get
			Try
				Return HttpRuntime.AspInstallDirectory
			Catch
			End Try
			Return Nothing
		End Get
	End Property

	Public Overrides ReadOnly Property MachineConfigPath As String
		Get
			Try
				Return HttpRuntime.MachineConfigurationDirectory & Path.DirectorySeparatorChar.ToString() & "machine.config"
			Catch
			End Try
			Return Nothing
		End Get
	End Property

	Public Overloads Overrides Function GetUserToken() As IntPtr
		If Me._debug Then
			Console.WriteLine("Console Output: GetUserToken()")
		End If
		If Me.GetServerVariable("AUTH_TYPE").Equals("Windows") OrElse Me._host.IsAnonymousAccessEnabled() AndAlso Me._host.IsAnonymousPath(Me._context.Request.Url.PathAndQuery) Then
			Return IntPtr.Zero
		Else
			Return Me.GetIdentity().Token
		End If
	End Function

	Public Overloads Overrides Function GetVirtualPathToken() As IntPtr
		If Me._debug Then
			Console.WriteLine("Console Output: GetVirtualPathToken()")
		End If
		Return Me.GetUserToken()
	End Function

	Public Overloads Overrides Function MapPath(virtualPath As String) As String
		If Me._debug Then
			Console.WriteLine("Console Output: MapPath(String)")
		End If

		' MSDN documentation for MapPath. Note that I am not strictly adhering to this,
		' but providing this information in case someone else needs it.
		' Maps the virtual path, which can be absolute or relative, to a physical path.
		'
		' Relative paths are simply combined with the physical path of the current executing request.
		' We handle all paths as relative.

		If Not Me._initialized Then
			If Me._debug Then
				Console.WriteLine("Console Output: Returning null for MapPath(String)")
			End If
			' We do not want to call base here, simply return null like IIS does
			Return Nothing
		End If

		If virtualPath Is Nothing OrElse virtualPath.Length = 0 Then
			Throw New ArgumentNullException("path")
		End If

		' IIS doesn't throw an exception if the path contains invalid characters for file and path names.
		' For example, it treats asterisk and other ones as regular ones, no errors occur.
		' This does no harm because a file or directory with this name won't be accessed (they're 'invalid' names).
		' We do this check to make sure none of those characters are purposely put into the path in a way
		' that attempts to navigate outside the path specified.
		If virtualPath.IndexOfAny(New String(Path.GetInvalidFileNameChars()).Replace("/", String.Empty).Replace(":", String.Empty).ToCharArray()) <> -1 OrElse virtualPath.IndexOfAny(New String(Path.GetInvalidPathChars()).Replace("/", String.Empty).Replace(":", String.Empty).ToCharArray()) <> -1 Then
			Throw New HttpException(String.Format("Illegal characters in path {0}", virtualPath))
		End If

		Dim directoryChars As Char() = New Char() {"\"c, "/"c}

		Dim originalPath As String = virtualPath

		' First remove any trailing slashes on the AppRelativePath.
		' This is for text replacement, paths are converted to use \ later.
		Dim appPath As String = Me.NormalizePath(Me._appVirtualPath.TrimEnd(directoryChars))

		' Then we normalize the path as well
		virtualPath = Me.NormalizePath(virtualPath)

		' If the path is the application path or the root of the application, we return the Host directory that was passed in (the root path).
		If virtualPath.Equals(appPath) Then
			If Me._debug Then
				Console.WriteLine("Console Output: MapPath: Root Requested, return {0}", Me._appPhysicalPath.TrimEnd(directoryChars))
			End If
			' We must trim whatever is passed in (the root path) because the homeDirectory passed in may end with a Path.DirectorySeparatorChar
			Return Me._appPhysicalPath.TrimEnd(directoryChars)
		ElseIf virtualPath.Equals("\") Then
			If Me._debug Then
				Console.WriteLine("Console Output: MapPath: Root Requested, return {0}", Me._appPhysicalPath.TrimEnd(Path.DirectorySeparatorChar))
			End If
			' We must trim whatever is passed in (the root path) because the homeDirectory passed in may end with a Path.DirectorySeparatorChar
			Return Me._appPhysicalPath.TrimEnd(Path.DirectorySeparatorChar)
		End If

		If virtualPath.StartsWith("\") Then
			' Special case for a single "\" because that represents the path to appPath
			' while other paths will have the appPath removed. This makes those consistent.
			If virtualPath.Substring(1, 1).IndexOfAny(directoryChars) <> -1 Then
				virtualPath = appPath + virtualPath.Substring(1)

			End If
		End If

		' For relative paths, we combine it to the appPath.
		If Not virtualPath.StartsWith(appPath, StringComparison.OrdinalIgnoreCase) Then
			If System.Environment.OSVersion.Platform = PlatformID.Unix Then

				' This request must be relative to the current app, so map it to the app directory
				virtualPath = (appPath + virtualPath)
			Else

				' Usually on Windows then if a path starts with a drive letter and doesn't match
				' the site's root then it's some requesting windows drive access over our web server.
				' Throw access denied.
				Throw New HttpException((String.Format("Path {0} is not located under the base directory.", originalPath)))
			End If
		End If

		' At this point, we know whatever is incoming starts with appPath, so we are going
		' to simply remove it. For example, an incoming path of "/Website1/foo.aspx" will become "/foo.aspx"
		Dim virtualRoot As String = virtualPath.Substring(appPath.Length)

		' Remove leading path chars from virtualRoot so Path.Combine works
		If virtualRoot.Length > 0 AndAlso virtualRoot(0) = "/"c Then
			virtualRoot = virtualRoot.Substring(1)
		End If

		' Some asshat has a directory named "..\". 
		Dim physicalRoot As String = Path.GetFullPath(Path.Combine(Me._appPhysicalPath, Me.NormalizePath(virtualRoot.TrimStart(directoryChars))))
		Dim physicalBase As String = Path.GetFullPath(Me._appPhysicalPath).TrimEnd(directoryChars)

		' Ensure that the physicalRoot starts with the physicalPath. This is important to prevent access
		' to directories outside the root directory via a relative path like "..\..\somedir1"
		If Not physicalRoot.Equals(physicalBase, StringComparison.OrdinalIgnoreCase) AndAlso Not physicalRoot.StartsWith(physicalBase & Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase) Then
			Throw New HttpException("Invalid Path")
		End If

		If Me._debug Then
			Console.WriteLine("Console Output: MapPath: Root Requested, return {0}", physicalRoot)
		End If
		Return physicalRoot
	End Function

	Private Function NormalizePath(ByVal value As String) As String
		Dim originalValue As String = value
		If Me._debug Then
			Console.WriteLine("Console Output: TrimRoot({0})", value)
		End If
		value = value.Replace(":", Path.DirectorySeparatorChar.ToString())
		value = value.Replace("/", Path.DirectorySeparatorChar.ToString())
		While value.IndexOf("\.") <> -1 Or value.IndexOf("\..") <> -1
			value = value.Replace("\.", ":")
			value = value.Replace("\..", "/")
		End While

		If Me._debug Then
			Console.WriteLine("Console Output: TrimRoot({0}): Returning: {1}", originalValue, value)
		End If
		Return value
	End Function

	Public Overloads Overrides Sub EndOfRequest()
		If Me._debug Then
			Console.WriteLine("Console Output: EndOfRequest()")
		End If

		Try
			Me._context.Response.OutputStream.Close()
			Me._context.Response.Close()
			Me._connected = False
		Catch ex As HttpListenerException
			Me._connected = False
		Catch ex As InvalidOperationException
			' Yikes, this happens occasionally on page redirects,
			' more testing is necessary. The page redirects perfectly
			' fine on IIS.
			Me._connected = False
		Catch ex As SocketException
			' This can sometimes occur as well.
			Me._connected = False
		Catch ex As Exception
			Console.WriteLine(ex.ToString())
			Me._connected = False
			Throw ex
		End Try
	End Sub

	Public Overloads Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
		If Me._debug Then
			Console.WriteLine("Console Output: FlushResponse(Boolean)")
		End If

		If finalFlush AndAlso Me._responseLength > 0 Then
			Try
				Me._context.Response.OutputStream.Write(Me._responseBuffer, 0, Me._responseBuffer.Length)
			Catch ex As Exception
				Console.WriteLine(ex.ToString())
				Me._connected = False
			End Try
		End If

		Me._context.Response.OutputStream.Flush()
	End Sub

	Public Overloads Overrides Function GetHttpVerbName() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetHttpVerbName()")
		End If
		Return Me._context.Request.HttpMethod
	End Function

	Public Overloads Overrides Function GetHttpVersion() As String
		Dim version As String = String.Format("HTTP/{0}.{1}", Me._context.Request.ProtocolVersion.Major, Me._context.Request.ProtocolVersion.Minor)
		If Me._debug Then
			Console.WriteLine("Console Output: GetHttpVersion(): Returning {0}", version)
		End If
		Return version
	End Function

	Public Overloads Overrides Function GetLocalAddress() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetLocalAddress()")
		End If
		Return Me._context.Request.LocalEndPoint.Address.ToString()
	End Function

	Public Overloads Overrides Function GetLocalPort() As Integer
		If Me._debug Then
			Console.WriteLine("Console Output: GetLocalPort()")
		End If
		Return Me._context.Request.LocalEndPoint.Port
	End Function

	Public Overloads Overrides Function GetQueryString() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetQueryString()")
		End If
		Dim query As String = Me._context.Request.Url.Query

		If query.Length > 0 Then
			Return query.Substring(1)
		Else
			Return query
		End If
	End Function

	Public Overloads Overrides Function GetRawUrl() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetRawUrl()")
		End If
		Return Me._context.Request.RawUrl.TrimEnd("?"c)
	End Function

	Public Overloads Overrides Function GetRemoteAddress() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetRemoteAddress()")
		End If
		Return Me._context.Request.RemoteEndPoint.Address.ToString()
	End Function

	Public Overloads Overrides Function GetRemotePort() As Integer
		If Me._debug Then
			Console.WriteLine("Console Output: GetRemotePort()")
		End If
		Return Me._context.Request.RemoteEndPoint.Port
	End Function

	Public Overloads Overrides Function GetUriPath() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetUriPath(): Returning path {0}", Me._context.Request.Url.LocalPath)
		End If
		Return Me._context.Request.Url.LocalPath
	End Function

	Public Overloads Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
		If Me._debug Then
			Console.WriteLine("Console Output: SendKnownResponseHeader({0}: {1})", HttpWorkerRequest.GetKnownRequestHeaderName(index), value)
		End If

		If HttpWorkerRequest.GetKnownRequestHeaderName(index) = "Content-Type" Then
			Try
				' Hack for multi-file download manager so it doesn't throw an error.
				If Me.GetFilePathTranslated().EndsWith(".aspx", StringComparison.OrdinalIgnoreCase) Then
					value = "text/html"
				End If
			Catch
			End Try
		End If

		' Hack for OpenSUSE 13.1, it doesn't play nice with 304s for maintence pages even though it receives it without issue for other pages.
		If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso index = HttpWorkerRequest.HeaderContentLength AndAlso Me._statusCode = 304 Then
			value = "Thu, 01 Jan 1970 00:00:00 GMT"
		End If

		' Multiple cookies have to be added rather than replaced
		If index = HttpWorkerRequest.HeaderSetCookie Then
			If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then
				Me._context.Response.Headers.Add(HttpWorkerRequest.GetKnownResponseHeaderName(index), value)
				Return
			End If

			If Not String.IsNullOrEmpty(Me._context.Response.Headers(HttpWorkerRequest.GetKnownResponseHeaderName(index))) Then
				Me._context.Response.Headers.Add(HttpWorkerRequest.GetKnownResponseHeaderName(index), value)
				Return
			End If
		End If

		If index = HttpWorkerRequest.HeaderContentLength And System.Environment.OSVersion.Platform = PlatformID.Win32NT Then
			Return
		End If

		If index <> HttpWorkerRequest.HeaderTransferEncoding Then
			Me._context.Response.Headers(HttpWorkerRequest.GetKnownResponseHeaderName(index)) = value
			Return
		End If

		Me._context.Response.SendChunked = value.ToLower().Equals("")
	End Sub

	Public Overloads Overrides Sub SendUnknownResponseHeader(ByVal sName As String, ByVal sValue As String)
		If Me._debug Then
			Console.WriteLine("Console Output: SendUnknownResponseHeader({0}: {1})", sName, sValue)
		End If

		Me._context.Response.Headers(sName) = sValue
	End Sub

	Public Overloads Overrides Sub SendCalculatedContentLength(ByVal contentLength As Long)
		If Me._debug Then
			Console.WriteLine("Console Output: SendCalculatedContentLength(Long)")
		End If
		If System.Environment.OSVersion.Platform = PlatformID.Unix Then
			' Doesn't play nice with "Version" header
			Return
		End If

		Me._context.Response.ContentLength64 = contentLength
	End Sub

	Public Overloads Overrides Sub SendCalculatedContentLength(ByVal contentLength As Integer)
		If Me._debug Then
			Console.WriteLine("Console Output: SendCalculatedContentLength(Long)")
		End If
		If System.Environment.OSVersion.Platform = PlatformID.Unix Then Return

		Me._context.Response.ContentLength64 = contentLength
	End Sub

	Public Overloads Overrides Function HeadersSent() As Boolean
		If Me._debug Then
			Console.WriteLine("Console Output: HeadersSent()")
		End If
		Return MyBase.HeadersSent()
	End Function

	Public Overloads Overrides Sub SendResponseFromMemory(ByVal aBuffer() As Byte, ByVal iLength As Integer)

		Try
			If Me._debug Then
				Console.WriteLine("Console Output: SendResponseFromMemory(Byte, Integer)")
			End If
			If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso Me._statusCode = 304 Then
				Return
			End If

			If Not Me._connected Then
				Thread.CurrentThread.Abort()
			End If

			' Iterators/array length holders etc
			Dim i As Integer
			Dim iCount As Integer
			Dim sArrayAsString As String
			Dim bStartsWith As Boolean

			Dim iEndOfBufferCheck1 As Integer = 13
			Dim iEndOfBufferCheck2 As Integer = 10


			' Hack for OpenSuse with Mono
			If System.Environment.OSVersion.Platform = PlatformID.Unix Then
				' No reason to do this on OSes that aren't Windows.
				iEndOfBufferCheck1 = 0
				iEndOfBufferCheck2 = 0
			End If

			' Rwally dirty code to try and handle flushing for headers
			' from modules such as the Asp.net 3.5 MVC routing.
			If aBuffer.Length > 2 AndAlso aBuffer(aBuffer.Length - 2) = iEndOfBufferCheck1 AndAlso aBuffer(aBuffer.Length - 1) = iEndOfBufferCheck2 AndAlso (Me._context.Response.SendChunked Or System.Environment.OSVersion.Platform = PlatformID.Unix) Then
				sArrayAsString = String.Empty

				' Enumerate and loop
				For i = 0 To aBuffer.Length - 1 - 2
					iCount = aBuffer(i)

					sArrayAsString &= ChrW(iCount).ToString()
				Next

				' Test if it can convert
				Dim chunkLength As Integer

				If Integer.TryParse(sArrayAsString, System.Globalization.NumberStyles.HexNumber, Nothing, chunkLength) Then
					' Set our buffer to the current length and just return
					Me._responseBuffer = aBuffer
					Me._responseLength = chunkLength
					Return
				End If
			End If

			' The _responseLength will be -1 if we are not chunking
			' The assumption here is that ASP.NET always calls FlushCachedResponse before
			' ending the response, even when chunking.  Otherwise we'll be throwing away
			' data from the end of the response.
			If Me._responseLength <> -1 AndAlso Me._responseLength <> aBuffer.Length Then
				' Not always the same length
				' Ok, we are starting to write data after
				' an old response. We should check the buffer
				' to see if these numbers match and if
				' they do not, then we will write the new
				' response
				' So, first we check if our buffer matches
				bStartsWith = False
				Dim aBufferAsString() As Byte = Encoding.Default.GetBytes(Me._responseLength.ToString(""))

				For i = 0 To Me._responseBuffer.Length - 1
					' Good good
					If Me._responseBuffer.Length > i + 1 AndAlso (Me._responseBuffer(i) = 13 And Me._responseBuffer(i + 1) = 10) OrElse aBufferAsString.Length <= i Then
						Exit For
					End If

					If aBufferAsString(i) = Me._responseBuffer(i) Then
						'Buffer seems to match a hex length
						bStartsWith = True
					Else
						bStartsWith = False
						' The length is still the same, highly likely
						' we are writing new data in from a new response
						' Stop looping.
						Exit For
					End If
				Next

				' Ok, have we started writing new data?
				If Not bStartsWith Then Me._context.Response.OutputStream.Write(Me._responseBuffer, 0, Me._responseBuffer.Length)
				' Nope, same response, carry on.
			End If

			' Rest our buffer now since we dont need it. 
			Me._responseLength = -1
			Me._responseBuffer = Nothing

			' Do we want to force it?
			Dim bSafeCopy As Boolean = True

			If Me._skipNextLineBreak AndAlso aBuffer.Length = 2 AndAlso aBuffer(0) = 13 AndAlso aBuffer(1) = 10 Then
				' Dont steam
				bSafeCopy = False
				Me._skipNextLineBreak = False
			End If

			' Write it all out if our response is not chunked and we have nothing
			If bSafeCopy Then
				Me._context.Response.OutputStream.Write(aBuffer, 0, iLength)

				' This is a bit of a hack... 
				If Me._context.Response.SendChunked Then
					Me._skipNextLineBreak = True
				End If
			End If
		Catch ex As HttpListenerException
			' This occurs when trying to output to a closed http listener
			Me._connected = False
		Catch ex As SocketException
			' This occurs when trying to output to a closed socket
			Me._connected = False
		Catch ex As ThreadAbortException
			Me._connected = False
		Catch ex As Exception
		End Try
	End Sub

	Public Overloads Overrides Sub SendStatus(ByVal iStatusCode As Integer, ByVal sStatusDescription As String)
		If sStatusDescription Is Nothing Then
			sStatusDescription = String.Empty
		End If

		If Me._debug Then
			Console.WriteLine("Console Output: SendStatus({0} {1})", iStatusCode.ToString(), sStatusDescription)
		End If

		Me._context.Response.StatusCode = iStatusCode
		Me._context.Response.StatusDescription = sStatusDescription
		Me._statusCode = iStatusCode
	End Sub

	Public Overloads Overrides Sub SendResponseFromFile(ByVal handle As IntPtr, ByVal offset As Long, ByVal length As Long)
		If Me._debug Then
			Console.WriteLine("Console Output: SendResponseFromFile({0}. {1}, {2})", handle.ToString(), offset.ToString(), length.ToString())
		End If
		' Hold it. Is this a remove stat?
		If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso Me._statusCode = 304 Then
			Return
		End If

		' Ok, cool, send it all
		Using sfFile As New Microsoft.Win32.SafeHandles.SafeFileHandle(handle, False)
			Using fsFile As New FileStream(sfFile, FileAccess.Read)
				Me.StreamFile(fsFile)
			End Using
		End Using
	End Sub

	Public Overloads Overrides Sub SendResponseFromFile(ByVal sFilename As String, ByVal offset As Long, ByVal length As Long)
		If Me._debug Then
			Console.WriteLine("Console Output: SendResponseFromFile({0}. {1}, {2})", sFilename, offset.ToString(), length.ToString())
		End If
		' Hold it. Is this a remove stat?
		If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso Me._statusCode = 304 Then
			Return
		End If

		' Ok, cool, send it all
		Using fsFile As New FileStream(sFilename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
			Me.StreamFile(fsFile)
			fsFile.Close()
		End Using
	End Sub

	Private Sub StreamFile(ByVal stream As Stream)
		If Me._debug Then
			Console.WriteLine("Console Output: StreamFile()")
		End If

		' Declarations
		Dim bytesRead As Integer = 0
		Dim BufferSize As Integer = 20480
		Dim aBuffer(BufferSize - 1) As Byte

		' Get the actual size of the file
		Dim Length As Long = stream.Length

		' Set the calculated size for now
		SendCalculatedContentLength(Length)

		' Strange hack so mono browsers get their shit
		If System.Environment.OSVersion.Platform = PlatformID.Unix AndAlso Not HeadersSent() Then
			Me._context.Response.KeepAlive = False
		End If

		Dim iLastByte As Long = Length - 1

		SendKnownResponseHeader(HttpWorkerRequest.HeaderAcceptRanges, "bytes")
		Dim stringHeader As String = Me.GetKnownRequestHeader(HttpWorkerRequest.HeaderRange)

		If stringHeader Is Nothing Then
			stream.Position = 0
			Me.SendKnownResponseHeader(HttpWorkerRequest.HeaderContentRange, "bytes 0-" & iLastByte.ToString() & "/" & stream.Length.ToString())
		Else
			'// The rangeString is "bytes=0-1023"
			Dim rangeindex As Integer = stringHeader.IndexOf("bytes=") + 6

			' Replace the string range
			stringHeader = stringHeader.Substring(rangeindex)
			' Get all the real property values
			Dim strStart As String = stringHeader.Split("-".ToCharArray())(0)
			Dim strLastPosition As String = stringHeader.Split("-".ToCharArray())(1)
			Dim iRangeStart As Long = 0
			Dim iNewLastBytePosition As Long = 0

			' Set our start
			If Long.TryParse(strStart, iRangeStart) Then
				stream.Position = iRangeStart
			End If

			' Try and parse the last byte position
			If Long.TryParse(strLastPosition, iNewLastBytePosition) Then
				Length = iNewLastBytePosition - iRangeStart + 1
			Else
				iNewLastBytePosition = stream.Length - 1
				strLastPosition = iNewLastBytePosition.ToString()
				Length = iNewLastBytePosition - iRangeStart + 1
			End If

			Me.SendKnownResponseHeader(HttpWorkerRequest.HeaderContentRange, "bytes " & strStart.ToString() & "-" & strLastPosition.ToString() & "/" & stream.Length.ToString())
		End If

		Try
			' I have been informed that this can cause high CPU loads.
			' This is because of the return sleep. If the CPU is high on
			' your server I suggest extending the sleep here a little...
			' Start the while which slowly loop's and writes in the file, 
			' until the file length hits 0 (Which we update down below)
			Do While Length > 0 And (System.Environment.OSVersion.Platform = PlatformID.Unix OrElse IsClientConnected())

				' We need to read the data into our buffer
				' Update the amount of bytes read
				bytesRead = stream.Read(aBuffer, 0, CInt(Math.Min(BufferSize, Length)))
				If bytesRead = 0 Then
					Exit Do
				End If

				' Write it to the reponse output stream
				Me._context.Response.OutputStream.Write(aBuffer, 0, bytesRead)

				' Minus off the buffersize since we have read it and are
				' got the data to return, no need to re-run this again
				Length -= bytesRead

				' Renew the buffer
				aBuffer = New Byte(BufferSize - 1) {}

				' Don't block threads
				Thread.Sleep(1)

			Loop
		Catch ex As HttpListenerException
			Me._connected = False
		Catch ex As SocketException
			Me._connected = False
		Catch ex As Exception
			Console.WriteLine(ex.ToString())
			Throw ex
		End Try

		If Me._debug Then
			Console.WriteLine("Console Output: StreamFile Completed")
		End If
	End Sub

	Public Overloads Overrides Function IsClientConnected() As Boolean
		Dim found As Boolean = False

		If Me._debug Then
			Console.WriteLine("Console Output: IsClientConnected() > {0}", Me._context.Request.RemoteEndPoint.ToString())
		End If
		' This could perhaps be improved?
		If Me._connected Then
			If System.Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Me._context.Request.RemoteEndPoint.AddressFamily = AddressFamily.InterNetworkV6 Then
				Return True
			End If

			For Each connection As TcpConnectionInformation In IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpConnections()

				' Debugging purposes: Show local and remote eps
				If Me._debug Then
					Console.WriteLine("Console Output: Scanned: {0} > {1}", connection.LocalEndPoint.ToString(), connection.RemoteEndPoint.ToString())
				End If

				If connection.RemoteEndPoint.Equals(Me._context.Request.RemoteEndPoint) Then
					found = True

					' BAD HACK. A BETTER FIX IS NEEDED
					If System.Environment.OSVersion.Platform = PlatformID.Unix Then

						' Display mono debugging
						If Me._debug Then
							Console.WriteLine("Console Output: Mono: {0} > {1}", Me._context.Request.RemoteEndPoint, connection.State.ToString())
						End If
						If connection.State = TcpState.CloseWait Then
							' The cookie crumbles!
							Me._connected = False
							Exit For
						Else
							' Set connected to true.
							Me._connected = True
							Exit For
						End If
					Else
						' Has to be established. We only want to drop connections
						' If the state is anything else.
						If connection.State = TcpState.Established Then
							Exit For
						Else
							' Set connected to false.
							Me._connected = False
							Exit For
						End If
					End If
				End If
			Next
		End If

		If Not found Then Me._connected = False

		If Me._debug Then
			Console.WriteLine("Console Output: IsClientConnected() > {0}", Me._connected)
		End If
		Return Me._connected
	End Function

	Public Overloads Overrides Sub CloseConnection()
		If Me._debug Then
			Console.WriteLine("Console Output: CloseConnection()")
		End If
		Me.FlushResponse(True)
		Me._context.Response.OutputStream.Close()
		Me._connected = False
	End Sub

	Public Overloads Overrides Function GetAppPath() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetAppPath()")
		End If
		Dim appPath As String = Me._appVirtualPath.TrimEnd(New Char() {"/"c})
		If appPath = String.Empty Then
			If Me._debug Then
				Console.WriteLine("Console Output: GetAppPath(): Returning root: /")
			End If
			Return "/"
		Else

			' Housekeeping
			If Me._debug Then
				Console.WriteLine("Console Output: GetAppPath(): Returning path {0}", appPath)
			End If
			Return appPath
		End If
	End Function

	Public Overloads Overrides Function GetAppPathTranslated() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetAppPathTranslated()")
		End If
		Return Me._appPhysicalPath
	End Function

	Public Overloads Overrides Function ReadEntityBody(ByVal buffer() As Byte, ByVal size As Integer) As Integer
		If Me._debug Then
			Console.WriteLine("Console Output: ReadEntityBody(Byte, Integer)")
		End If
		Return Me._context.Request.InputStream.Read(buffer, 0, size)
	End Function

	Public Overloads Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetUnknownRequestHeader(String)")
		End If
		Return Me._context.Request.Headers(name)
	End Function

	Public Overloads Overrides Function GetUnknownRequestHeaders() As String()()
		If Me._debug Then
			Console.WriteLine("Console Output: GetUnknownRequestHeaders()")
		End If

		Dim headers As NameValueCollection = Me._context.Request.Headers
		Dim count As Integer = headers.Count

		Dim list As New List(Of String())(count)

		For i As Integer = 0 To count - 1
			Dim key As String = headers.GetKey(i)

			If HttpWorkerRequest.GetKnownRequestHeaderIndex(key) = -1 Then
				Dim values As String = headers.[Get](i)

				list.Add(New String() {key, values})

				If Me._debug Then
					Console.WriteLine("Console Output: UnknownRequestHeader: {0} = {1}", key, values)
				End If
			End If
		Next

		Dim unknownHeaders As String()() = list.ToArray()

		If Me._debug Then
			Console.WriteLine("Console Output: GetUnknownRequestHeaders(): Returning {0} entries", unknownHeaders.Length)
		End If
		Return unknownHeaders
	End Function

	Public Overloads Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetKnownRequestHeader({0}): {1}", HttpWorkerRequest.GetKnownRequestHeaderName(index).ToString(), Me._context.Request.Headers(HttpWorkerRequest.GetKnownRequestHeaderName(index)))
		End If

		If index = HttpWorkerRequest.HeaderUserAgent Then
			Return Me._context.Request.UserAgent
		End If

		Return Me._context.Request.Headers(HttpWorkerRequest.GetKnownRequestHeaderName(index))
	End Function

	Public Overloads Overrides Function IsSecure() As Boolean
		If Me._debug Then
			Console.WriteLine("Console Output: IsSecure()")
		End If
		Return Me._context.Request.IsSecureConnection
	End Function

	Public Overloads Overrides Function GetServerVariable(ByVal name As String) As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetServerVariable({0})")
		End If

		If name Is Nothing Then

			' We don't want to return a null value
			Return String.Empty
		End If

		Select Case name
			Case "AUTH_USER", "REMOTE_USER"

				If Me._context.User IsNot Nothing AndAlso TypeOf Me._context.User.Identity Is WindowsIdentity Then
					Return Me._context.User.Identity.Name
				Else
					Return String.Empty
				End If

			Case "AUTH_TYPE"

				If Me._context.User IsNot Nothing Then
					Return Me._context.User.Identity.AuthenticationType
				Else
					Return String.Empty
				End If

			Case "HTTPS"

				If Not Me._context.Request.IsSecureConnection Then
					Return "off"
				Else
					Return "on"
				End If

			Case "HTTP_X_FORWARDED"
				Return If(Me._context.Request.Headers("X-Forwarded"), String.Empty)

			Case Else

				' All other variables will return string.Empty for now.
				Return String.Empty
		End Select
	End Function

	Public Overloads Overrides Function GetServerName() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetServerName()")
		End If
		Return Me._context.Request.Url.Host
	End Function

	Public Overloads Overrides Function GetFilePath() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetFilePath()")
		End If

		' This function takes the path from ASP.NET and then removes the path info,
		' do not add additional information to the URL if the path does not
		' point to an existing file or directory or is a special ASP.NET path.

		Dim sFilePath As String = Me._context.Request.Url.LocalPath
		Dim iSearchFrom As Integer = sFilePath.Length - 1

		If IsSpecialAspNetPath(sFilePath) Then
			SendStatus(403, "")
			Dim aSpecialContent() As Byte = Encoding.Default.GetBytes(ErrorPages.GetForbiddenPage())
			StreamFile(New MemoryStream(aSpecialContent))
			If Me._debug Then
				Console.WriteLine("Console Output: Called a banned file or folder, .")
			End If
			Return Nothing
		End If

		While iSearchFrom > -1
			' look for extension, may contain path info or multiple extension
			' sets.
			iSearchFrom = sFilePath.LastIndexOf("."c, iSearchFrom)
			Dim iPathInfoIndex As Integer = If((iSearchFrom > -1), sFilePath.IndexOf("/"c, iSearchFrom), 0)

			If iSearchFrom > -1 AndAlso iPathInfoIndex > -1 Then

				' found an extension.  Check to see if a file exists, removing
				' path info along the way.
				Dim sTestPath As String = sFilePath.Substring(0, iPathInfoIndex)

				' If a real file exists, assume it's the file.
				If File.Exists(Me.TranslatePath(sTestPath)) Then
					sFilePath = sTestPath
					Exit While
				End If
			End If

			' move to next extension
			iSearchFrom -= 1
		End While

		' See if this is a directory. If it is, test for a default file name
		'  and append it.
		'
		Dim sTestPhysicalPath As String = Me.TranslatePath(sFilePath)

		If sTestPhysicalPath.EndsWith(Path.DirectorySeparatorChar.ToString()) AndAlso Directory.Exists(sTestPhysicalPath) Then

			' Does this directory excists?
			For Each sDefaultName As String In Me._defaultDocuments

				If File.Exists(sTestPhysicalPath & sDefaultName) Then

					' append a trailing slash if it is not present.  This is
					' consistent with IIS behavior.
					If Not sFilePath.EndsWith("/") Then

						' Needs to be set to forward slash
						sFilePath &= "/"
					End If
					If Me._debug Then
						Console.WriteLine("Console Output: Appened Default Page(s) For The Directory.", sFilePath & sDefaultName)
					End If
					Return sFilePath & sDefaultName
				End If
			Next
		End If


		' Exit out immediately if we have a banned extension being requested.
		Dim ext As String = Path.GetExtension(sFilePath)

		For Each sEntry As String In Me._blockedExtensions

			If ext.Equals(sEntry, StringComparison.OrdinalIgnoreCase) Then
				SendStatus(403, "")
				Dim aBannedContent() As Byte = Encoding.Default.GetBytes(ErrorPages.GetForbiddenPage())
				StreamFile(New MemoryStream(aBannedContent))
				If Me._debug Then
					Console.WriteLine("Console Output: Banned A Request For A banned File Extension")
				End If
				Return Nothing
			End If
		Next


		' If the path does not point to a file (or configured directory), 404 file not found/path
		' access denied unless default documents are turned off through management console
		'
		If System.Environment.OSVersion.Platform <> PlatformID.Unix AndAlso System.Environment.Version.Major < 4 Then
			If Directory.Exists(Me.TranslatePath(sFilePath)) Then
				SendStatus(403, "")
				Dim aDirectoryContent() As Byte = Encoding.Default.GetBytes(ErrorPages.GetForbiddenPage())
				StreamFile(New MemoryStream(aDirectoryContent))
				If Me._debug Then
					Console.WriteLine("Console Output: Banned Request To Browse A Directory To Prevent Anonymous File, Directory and IIS config Access")
				End If
				Return Nothing
			End If

			' We are checking extensions down here which are commonly used to identify
			' files which are probably JS/SS related. (Not going to bother totally blacklisting
			' these since they're harmless anyway)
			' 
			' The extensions being checked here are: 
			'   js - Javascript file
			'   css - CSS file
			'   coffee - CoffeeScript file (Turn into Javascript)
			'   xaml - Microsoft WPF interface definition file. (Not blacklisting due to some .NET bindings using them)
			If Not Path.GetExtension(sFilePath).Equals(".js", StringComparison.OrdinalIgnoreCase) AndAlso Not Path.GetExtension(sFilePath).Equals(".css", StringComparison.OrdinalIgnoreCase) AndAlso Not Path.GetExtension(sFilePath).Equals(".coffee", StringComparison.OrdinalIgnoreCase) AndAlso Not Path.GetExtension(sFilePath).Equals(".xaml", StringComparison.OrdinalIgnoreCase) AndAlso Not File.Exists(Me.TranslatePath(sFilePath)) AndAlso Not Directory.Exists(Me.TranslatePath(sFilePath)) Then
				' This is it. False.
				SendStatus(404, "")
				Dim aNotFoundContent() As Byte = Encoding.Default.GetBytes(ErrorPages.GetNotFoundPage())
				StreamFile(New MemoryStream(aNotFoundContent))
				If Me._debug Then
					Console.WriteLine("Console Output: Banned Request For Invalid File Or Path")
				End If
				Return Nothing
			End If
		End If

		If Me._debug Then
			Console.WriteLine("Console Output: GetFilePath(): Returning path {0}", sFilePath)
		End If
		Return sFilePath
	End Function

	Public Overloads Overrides Function GetFilePathTranslated() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetFilePathTranslated()")
		End If
		Return Me.TranslatePath(Me.GetFilePath())
	End Function

	Private Function TranslatePath(ByVal filePath As String) As String
		If Me._debug Then
			Console.WriteLine("Console Output: TranslatePath({0})", filePath)
		End If

		If filePath.IndexOf(Me._appVirtualPath) = -1 Then
			If Me._debug Then
				Console.WriteLine("Console Output: Return path for null because it is outside the application root")
			End If
			Return Nothing
		End If

		' removes the redundant ../ thingy from path. likez:\x\y\..\r\f\..\g -> z:\x\r\g
		filePath = Regex.Replace(filePath, "[\\/][^\\/]+[\\/]\.\.", String.Empty)

		' now make relative to application root
		filePath = filePath.Substring(Me._appVirtualPath.Length)

		' Convert to relative physical path
		filePath = filePath.Replace("/", Path.DirectorySeparatorChar.ToString()).TrimStart(Path.DirectorySeparatorChar)

		Dim mappedPath As String = Path.Combine(Me._appPhysicalPath, filePath)

		' only append the separator if the directory exists
		If Directory.Exists(mappedPath) AndAlso Not mappedPath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
			mappedPath &= Path.DirectorySeparatorChar.ToString()
		End If

		If Me._debug Then
			Console.WriteLine("Console Output: Return mapped path {0}", mappedPath)
		End If
		Return mappedPath
	End Function

	Public Overloads Overrides Function GetPathInfo() As String
		If Me._debug Then
			Console.WriteLine("Console Output: GetPathInfo()")
		End If

		Dim sFilePath As String = Me._context.Request.Url.LocalPath
		Dim iSearchFrom As Integer = sFilePath.Length - 1

		While iSearchFrom > -1
			' look for extension, may contain path info or multiple extension sets
			iSearchFrom = sFilePath.LastIndexOf("."c, iSearchFrom)
			Dim iPathInfoIndex As Integer = If(iSearchFrom > -1, sFilePath.IndexOf("/"c, iSearchFrom), 0)
			If iSearchFrom > -1 AndAlso iPathInfoIndex > -1 Then
				' found an extension.  Check to see if a file exists, removing path info along the way.
				Dim sTestPath As String = sFilePath.Substring(0, iPathInfoIndex)

				' If a real file exists, assume it's the file.
				If File.Exists(Me.TranslatePath(sTestPath)) Then
					Return sFilePath.Substring(iPathInfoIndex)
				End If
			End If

			' move to next extension
			iSearchFrom -= 1
		End While

		Return String.Empty
	End Function

	Private Function IsSpecialAspNetPath(ByVal filePath As String) As Boolean
		If Me._debug Then
			Console.WriteLine("Console Output: IsSpecialAspNetPath")
		End If
		For Each sSpecialPath As String In Me._forbiddenPaths

			If filePath.IndexOf(sSpecialPath, StringComparison.OrdinalIgnoreCase) <> -1 Then
				If Me._debug Then
					Console.WriteLine("Console Output: IsSpecialAspNetPath returning {0}", True)
				End If
				Return True
			End If
		Next
		If Me._debug Then
			Console.WriteLine("Console Output: IsSpecialAspNetPath returning {0}", False)
		End If
		Return False
	End Function
#End Region
#Region "Custom"
	Private Sub DebugPrint()
		For Each key As String In Me._context.Request.Headers.AllKeys
			Console.Write("{0}", key)
			Console.Write(": ")
			Console.WriteLine("{0}", Me._context.Request.Headers(key))
		Next
		Console.WriteLine()
		Console.WriteLine()
	End Sub
#End Region
End Class
