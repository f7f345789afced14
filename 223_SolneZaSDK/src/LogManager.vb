#Region " Imports "

Imports System.IO
Imports System.Text
Imports SolneZa.Interfaces
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Misc
Imports SolneZa.Helper
Imports System.Web

#End Region

''' <summary>
''' The LogManager class handles writing data to the log files.
''' </summary>
Public Class LogManager

#Region " Members "

	''' <summary>
	''' Created on the first write inside debugLogLock and reused for the life of the AppDomain.
	''' The type comes from the "LogProvider" app setting.
	''' </summary>
	Private Shared logProvider As ILogProvider
	Public Shared ReadOnly DebugColor As ConsoleColor = ConsoleColor.Magenta
	Public Shared ReadOnly ErrorColor As ConsoleColor = ConsoleColor.Red
	Public Shared ReadOnly InformationColor As ConsoleColor = ConsoleColor.White
	Public Shared ReadOnly SecurityColor As ConsoleColor = ConsoleColor.Yellow
	Public Shared ReadOnly OtherColor As ConsoleColor = ConsoleColor.Green
	Public Shared ReadOnly ConsoleColor As ConsoleColor = ConsoleColor.Gray
	''' <summary>
	''' Serializes appends to console.log so concurrent writers in this process do not collide
	''' when they open the file.
	''' </summary>
	Private Shared logFileLock As Object = New Object()
	Private Shared LogExtension As String = ".log"
	''' <summary>
	''' Guards creation of logProvider and the log directory check. Despite its name, it covers
	''' every log type.
	''' </summary>
	Private Shared debugLogLock As New Object

#End Region

#Region " Serialized Append Delegate "

	''' <summary>
	''' Matches the WriterConsoleMessages signature. WriteEntryToFile invokes it synchronously
	''' on the caller's thread.
	''' </summary>
	Private Delegate Sub DelegateMethod(ByVal path As String, ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logType As LogType)

#End Region

#Region " Cross AppDomain Logging "

	''' <summary>
	''' Runs in the default AppDomain when a secondary domain forwards a log call. Every
	''' argument it receives must be serializable.
	''' </summary>
	<Serializable()> _
	Private NotInheritable Class CrossAppDomain

		Public Shared Function WriteToLog(ByVal a As Object) As Object

			Dim args As Object() = DirectCast(a, Object())
			' Argument order must match the array built in WriteToLog: source, data, append,
			' logType, logName.
			LogManager.WriteToLog(CStr(args(0)), CStr(args(1)), CBool(args(2)), CType(CInt(args(3)), LogType), CStr(args(4)))
			Return Nothing

		End Function

	End Class

#End Region

#Region " User Logging "

	''' <summary>
	''' Write an entry to the UserLog.
	''' </summary>
	''' <param name="action">The action the user performed to make the log.</param> 
	Public Shared Sub WriteUserWebActivity(ByVal action As String)

		' Used when no session is authenticated, so anonymous requests are still logged.
		Dim userName As String = "No User"

		If (Session.IsAuthenticated()) Then
			userName = Session.GetCurrentUser().UserName
		End If

		' Only valid inside an ASP.NET request. HttpContext.Current is Nothing anywhere else.
		WriteUserActivity("User", userName, Utility.GetWebClientIp(), HttpContext.Current.Request.RawUrl, action)

	End Sub

	''' <summary>
	''' Write an entry to the UserLog.
	''' </summary>
	''' <param name="logPrefix">The type of log.</param>
	''' <param name="userName">The user's name that clicked the option.</param> 
	''' <param name="clientIP">The client IP from the user's browser.</param>
	''' <param name="path">The current location where the user clicked the option from.</param>
	''' <param name="action">The action the user performed to make the log.</param> 
	Public Shared Sub WriteUserActivity(ByVal logPrefix As String, ByVal userName As String, ByVal clientIP As String, ByVal path As String, ByVal action As String)

		' Log name example: logPrefix "User" and userName "admin" give "User\activityadmin".
		' The backslash puts each prefix in its own subfolder once the name is combined with
		' the log path.
		WriteToLog(String.Empty, String.Format("[User: {0}] [IP: {1}] [Path: {2}] [Action: {3}]", "", clientIP, path, action), True, LogType.UserActivity, String.Format("{0}\{1}{2}", logPrefix, LogType.UserActivity.ToString.ToLower, userName))

	End Sub

#End Region

#Region " Other Logging "

	''' <summary>
	''' Writes an error message to the Error log (errors.log)
	''' </summary>
	''' <param name="ex">The exception which contains the message and the source.</param>
	Public Shared Sub WriteError(ByVal ex As Exception)

		' Check to see if the message is not a "Thread was being aborted" exception
		If (String.IsNullOrEmpty(ex.Message) OrElse ex.Message <> "Thread was being aborted") Then

			If (String.IsNullOrEmpty(ex.Message) OrElse ex.Message.IndexOf("Thread was being aborted") = -1 OrElse ex.Message.IndexOf("executed response.end during web service execution") = -1) Then

				' Check to see if it's a remote exception and if we should log it
				If (Not (TypeOf ex Is SDK.Remote.RemoteException) OrElse DirectCast(ex, SDK.Remote.RemoteException).WriteToLog) Then

					' Source may be Nothing. WriteToLog turns Nothing into an empty prefix.
					Dim logSource As String = ex.Source

					' Reflection calls wrap the real failure. Unwrap one level so the log
					' shows the thrown exception, and keep the outer source when the inner one
					' has none.
					If (TypeOf ex Is System.Reflection.TargetInvocationException Or TypeOf ex Is System.Reflection.TargetException Or TypeOf ex Is System.Reflection.TargetParameterCountException) Then
						' An exception may have been captured, get the real exception
						If (ex.InnerException IsNot Nothing) Then
							ex = ex.InnerException
							If (ex.Source IsNot Nothing) Then
								logSource = ex.Source
							End If
						End If
					End If

					WriteToLog(logSource, ex.ToString, True, LogType.[Error])

					' If the exception is a TA exception, write the inner exception stack too
					If (TypeOf ex Is Threading.ThreadAbortException AndAlso ex.InnerException IsNot Nothing) Then
						' The entry is written a second time with every nested inner exception
						' appended between the TA markers. Such exceptions therefore appear
						' twice in the log.
						Dim innerExceptions As String = Environment.NewLine + "TA Inner Exceptions:" + Environment.NewLine
						Dim currentException As Exception = ex.InnerException
						Do
							innerExceptions &= currentException.ToString() + Environment.NewLine
							currentException = currentException.InnerException
						Loop While (currentException IsNot Nothing)
						innerExceptions += "End TA Inner Exceptions"
						WriteToLog(logSource, (ex.ToString + innerExceptions), True, LogType.[Error])
					End If

				End If


			End If

		End If

	End Sub

	''' <summary>
	''' Writes an error message to the Error log (errors.log)
	''' </summary>
	''' <param name="ex">The exception which contains the message and the source.</param>
	Public Shared Sub WriteError(ByVal ex As Exception, ByVal [file] As String)

		' Only a message exactly equal to this text is skipped. ex must not be Nothing.
		If (ex.Message <> "Thread was being aborted") Then

			' Check to see if it's a remote exception and if we should log it
			If (Not (TypeOf ex Is SDK.Remote.RemoteException) OrElse DirectCast(ex, SDK.Remote.RemoteException).WriteToLog) Then

				Dim logSource As String = ex.Source

				If (TypeOf ex Is System.Reflection.TargetInvocationException Or TypeOf ex Is System.Reflection.TargetException Or TypeOf ex Is System.Reflection.TargetParameterCountException) Then
					' An exception may have been captured, get the real exception
					If (ex.InnerException IsNot Nothing) Then
						ex = ex.InnerException
						If (ex.Source IsNot Nothing) Then
							logSource = ex.Source
						End If
					End If
				End If

				' [file] becomes the log name.
				WriteToLog(logSource, ex.ToString, True, LogType.[Error], [file])

				' If the exception is a TA exception, write the inner exception stack too
				If (TypeOf ex Is Threading.ThreadAbortException AndAlso ex.InnerException IsNot Nothing) Then
					Dim innerExceptions As String = Environment.NewLine + "TA Inner Exceptions:" + Environment.NewLine
					Dim currentException As Exception = ex.InnerException
					Do
						innerExceptions &= currentException.ToString() + Environment.NewLine
						currentException = currentException.InnerException
					Loop While (currentException IsNot Nothing)
					innerExceptions += "End TA Inner Exceptions"
					WriteToLog(logSource, (ex.ToString + innerExceptions), True, LogType.[Error])
				End If

			End If

		End If

	End Sub

	''' <summary>
	''' Writes an error message to the Error log (errors.log)
	''' </summary>
	''' <param name="ex">The exception which contains the message and the source.</param>
	''' <param name="args">The arguments which need to be added to the message.</param>
	Public Shared Sub WriteError(ByVal ex As Exception, ByVal ParamArray args() As Object)

		If (ex.Message <> "Thread was being aborted") Then

			' Check to see if it's a remote exception and if we should log it
			If ((Not TypeOf ex Is SDK.Remote.RemoteException) OrElse DirectCast(ex, SDK.Remote.RemoteException).WriteToLog) Then

				Dim logSource As String = ex.Source

				If (TypeOf ex Is System.Reflection.TargetInvocationException Or TypeOf ex Is System.Reflection.TargetException Or TypeOf ex Is System.Reflection.TargetParameterCountException) Then
					' An exception may have been captured, get the real exception
					If (ex.InnerException IsNot Nothing) Then
						ex = ex.InnerException
						If (ex.Source IsNot Nothing) Then
							logSource = ex.Source
						End If
					End If
				End If

				Dim paramMessages As String
				Dim i As Integer

				' With no args the entry is just the exception. Otherwise each arg follows on
				' its own line, and Nothing is written as "NULL".
				If (args Is Nothing OrElse args.Length = 0) Then
					WriteToLog(logSource, ex.ToString, True, LogType.[Error])
				Else
					Dim currentParam As String
					Dim exceptionPlusArgs As String = "{0}" & vbCrLf & "{1}"
					paramMessages = String.Empty
					For i = 0 To args.Length - 1
						If (args(i) Is Nothing) Then
							currentParam = "NULL"
						Else
							currentParam = args(i).ToString()
						End If
						If (String.IsNullOrEmpty(paramMessages)) Then
							paramMessages = currentParam
						Else
							' Example: args {"a", Nothing, 5} give "a" & vbCrLf & "NULL" &
							' vbCrLf & "5".
							paramMessages = String.Format("{0}" & vbCrLf & "{1}", paramMessages, currentParam)
						End If
					Next
					WriteToLog(logSource, String.Format(exceptionPlusArgs, ex.ToString, paramMessages), True, LogType.[Error])
				End If

				' If the exception is a TA exception, write the inner exception stack too
				If (TypeOf ex Is Threading.ThreadAbortException AndAlso ex.InnerException IsNot Nothing) Then
					Dim innerExceptions As String = Environment.NewLine + "TA Inner Exceptions:" + Environment.NewLine
					Dim currentException As Exception = ex.InnerException
					Do
						innerExceptions &= currentException.ToString() + Environment.NewLine
						currentException = currentException.InnerException
					Loop While (currentException IsNot Nothing)
					innerExceptions += "End TA Inner Exceptions"
					WriteToLog(logSource, (ex.ToString + innerExceptions), True, LogType.[Error])
				End If

			End If

		End If

	End Sub

	''' <summary>
	''' Writes an error message to the Error log (errors.log)
	''' </summary>
	''' <param name="ex">The exception which contains the message and the source.</param>
	''' <param name="method">The method that has thrown the exception.</param>
	''' <param name="args">The arguments which need to be added to the message.</param>
	''' <param name="logType">The type of log to use.</param>
	Public Shared Sub WriteError(ByVal ex As Exception, ByVal method As System.Reflection.MethodBase, ByVal args() As Object, ByVal logType As LogType)

		If (ex.Message <> "Thread was being aborted") Then

			' Check to see if it's a remote exception and if we should log it
			If ((Not TypeOf ex Is SDK.Remote.RemoteException) OrElse DirectCast(ex, SDK.Remote.RemoteException).WriteToLog) Then

				' The source is the formatted call. It is replaced only when a reflection
				' wrapper is unwrapped and the inner exception has a Source.
				Dim logSource As String = MethodToString(method, args)

				If (TypeOf ex Is System.Reflection.TargetInvocationException Or TypeOf ex Is System.Reflection.TargetException Or TypeOf ex Is System.Reflection.TargetParameterCountException) Then
					' An exception may have been captured, get the real exception
					If (ex.InnerException IsNot Nothing) Then
						ex = ex.InnerException
						If (ex.Source IsNot Nothing) Then
							logSource = ex.Source
						End If
					End If
				End If

				WriteToLog(logSource, ex.ToString, True, logType)

				' If the exception is a TA exception, write the inner exception stack too
				If (TypeOf ex Is Threading.ThreadAbortException AndAlso ex.InnerException IsNot Nothing) Then
					Dim innerExceptions As String = Environment.NewLine + "TA Inner Exceptions:" + Environment.NewLine
					Dim currentException As Exception = ex.InnerException
					Do
						innerExceptions &= currentException.ToString() + Environment.NewLine
						currentException = currentException.InnerException
					Loop While (currentException IsNot Nothing)
					innerExceptions += "End TA Inner Exceptions"
					WriteToLog(logSource, (ex.ToString + innerExceptions), True, LogType.[Error])
				End If

			End If

		End If

	End Sub

	''' <summary>
	''' Writes a debug message to the Error log (errors.log)
	''' </summary>
	''' <param name="message">The message to write to the log.</param>
	''' <param name="args">The arguments which need to be added to the message.</param>
	Public Shared Sub WriteDebug(ByVal message As String, ByVal ParamArray args() As Object)

		' When debug is off nothing is formatted, so a malformed format string raises nothing.
		If (Utility.IsDebugEnabled()) Then

			If (args Is Nothing OrElse args.Length = 0) Then
				Write(message, LogType.Debug)
			Else
				' message is treated as a format string only when args are given. Braces in a
				' message without args stay as written.
				Write(String.Format(message, args), LogType.Debug)
			End If

		End If

	End Sub

	''' <summary>
	''' Writes an error message to the Error log (errors.log)
	''' </summary>
	''' <param name="message">The message to write to the log.</param>
	''' <param name="logType">The type of log to use.</param>
	Public Shared Sub Write(ByVal message As String, Optional ByVal logType As LogType = LogType.Information)

		WriteToLog(String.Empty, message, True, logType)

	End Sub

	''' <summary>
	''' Writes an error message to the Error log (errors.log)
	''' </summary>
	''' <param name="message">The message to write to the log.</param>
	''' <param name="args">The arguments which need to be added to the message.</param>
	''' <param name="logType">The type of log to use.</param>
	Public Shared Sub Write(ByVal message As String, ByVal args() As Object, ByVal logType As LogType)

		' The arguments follow the message on the next line, joined by PrepareMessage.
		WriteToLog(String.Empty, If(args Is Nothing OrElse args.Length = 0, message, message & vbCrLf & PrepareMessage(args)), True, logType)

	End Sub

	''' <summary>
	''' Writes an error message to the Error log (errors.log)
	''' </summary>
	''' <param name="message">The message to write to the log.</param>
	''' <param name="method">The method that has raised the exception.</param>
	''' <param name="args">The arguments which need to be added to the message.</param>
	''' <param name="logType">The type of log to use.</param>
	Public Shared Sub Write(ByVal message As String, ByVal method As System.Reflection.MethodBase, ByVal args() As Object, ByVal logType As LogType)

		WriteToLog(MethodToString(method, args), message, True, logType)

	End Sub

	''' <summary>
	''' Formats a method call with its arguments.
	''' </summary>
	''' <param name="method">The method that has raised the exception.</param>
	''' <param name="args">The arguments which need to be added to the message.</param>
	Public Shared Function MethodToString(ByVal method As System.Reflection.MethodBase, ByVal args() As Object) As String

		' method must not be Nothing. Example: args Nothing gives "NS.Foo.Bar(id, name)", and
		' args {5, Nothing} gives "NS.Foo.Bar(5, NULL)".
		MethodToString = method.ReflectedType.ToString() & "." & method.Name & "("

		Dim i As Integer
		' An empty, non-Nothing args array gives "()" even when the method has parameters.
		If (args Is Nothing) Then
			Dim param() As System.Reflection.ParameterInfo = method.GetParameters()
			For i = 0 To param.Length - 1
				If (i > 0) Then MethodToString &= ", "
				MethodToString &= param(i).Name
			Next
			MethodToString &= ")"
		Else
			For i = 0 To args.Length - 1
				If (i > 0) Then MethodToString &= ", "

				If (args(i) Is Nothing) Then
					MethodToString &= "NULL"
				Else
					MethodToString &= args(i).ToString()
				End If

			Next
			MethodToString &= ")"
		End If

	End Function

	Private Shared Function PrepareMessage(ByVal args As Object()) As String

		' Compose message

		Dim message As String = String.Empty

		If (args IsNot Nothing) Then

			For count As Integer = 0 To args.Length - 1

				If (count > 0) Then message &= ", "

				message &= If(args(count) Is Nothing, "NULL", args(count).ToString)

			Next

		End If

		Return message

	End Function

	Private Shared Function Now() As String

		Return DateAndTime.Now.ToString("MM/dd/yyyy hh:mm:ss")

	End Function

	Private Shared Sub WriteToLog(ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logType As SolneZa.Interfaces.Logging.LogType)

		' The log name defaults to the enum name, e.g. LogType.Error gives "Error".
		WriteToLog(source, data, append, logType, logType.ToString())

	End Sub

	''' <summary>
	''' Writes the specified data to a log file.
	''' </summary>
	''' <param name="source">The source of the log.</param>
	''' <param name="data">The data to write.</param>
	''' <param name="append">A value indicating if we should append to the log file or create a new one.</param>
	''' <param name="logName">The name of the file.</param>
	Public Shared Sub WriteToLog(ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logName As String)

		' Named logs are always written as LogType.Other.
		WriteToLog(source, data, append, LogType.Other, logName)

	End Sub

	Public Shared Sub WriteToLog(ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logType As SolneZa.Interfaces.Logging.LogType, ByVal logName As String)

		' Everything is inside an empty Catch, so logging never throws to the caller. A failed
		' entry is silently dropped.
		Try

			' In a non-default AppDomain outside web hosting, the entry is sent to the default
			' domain and nothing is written locally.
			If (Not AppDomainManager.IsDefaultAppDomain() AndAlso Not Utility.IsWebEnvironment() AndAlso Not Utility.IsWebServiceEnvironment() AndAlso AppDomainManager.Messenger IsNot Nothing) Then

				Dim commandProxy As Proxies.CommandProxy = New Proxies.CommandProxy(AddressOf CrossAppDomain.WriteToLog)
				' The array order must match CrossAppDomain.WriteToLog.
				AppDomainManager.Messenger.ExecuteCommandInDefaultAppDomain(commandProxy, New Object() {source, data, append, logType, logName})
				Return

			End If

			Dim logPath As String = Utility.GetLogPath()

			SyncLock debugLogLock

				' Created under the lock so concurrent first writes make a single provider
				' instance.
				If (logProvider Is Nothing) Then

					Dim logProviderType As String = Utility.AppSettings.Get("LogProvider")

					If (String.IsNullOrEmpty(logProviderType)) Then
						' A name without an assembly only resolves types in the calling
						' assembly or mscorlib, as Type.GetType requires.
						logProviderType = "SolneZa.SDK.Logging.FileLogProvider"
					End If

					Dim configuration As New LogConfiguration

					Dim providerType As Type = Type.GetType(logProviderType)

					If (providerType Is Nothing) Then
						' Caught by this method's Catch. The entry is lost, logProvider stays
						' Nothing, and the next call tries again.
						Throw New Exception("Log Provider not found: " + logProviderType)
					End If

					' Only a public parameterless constructor is found with these flags.
					logProvider = DirectCast(System.Activator.CreateInstance(providerType, System.Reflection.BindingFlags.Default, Nothing, New Object() {}, Nothing), ILogProvider)

					' ReSharper disable once RedundantDelegateCreation
					logProvider.WriteErrorNotification = New ILogProvider.WriteErrorCallBack(AddressOf WriteErrorNotification)

					' Must be set before Initialize.
					configuration.LogPath = logPath

					logProvider.Initialize(configuration)

				End If

				If (Not Directory.Exists(logPath)) Then
					' Runs only when logPath itself is missing. It then creates the path plus
					' any subfolder contained in logName.
					Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(logPath, logName)))
				End If

			End SyncLock

			' The console, page trace and console.log writes below happen in addition to the
			' provider write.
			logProvider.WriteToLogAsync(source, data, append, logType, logName)

			If (source Is Nothing) Then
				source = String.Empty
			End If

			' Example: source "Foo" becomes "Foo: ", while an empty source stays empty.
			If (source <> String.Empty) Then
				source &= ": "
			End If

			' Check if this is a web environment and if debug is enabled
			If (Utility.IsWebEnvironment() AndAlso Utility.IsDebugEnabled()) Then

				' Write data to a Trace on the screen
				If (Not HttpContext.Current.CurrentHandler Is Nothing AndAlso HttpContext.Current.Request.ContentType.IndexOf("/xml") = -1) Then
					' Database, Remote and Activity entries are never echoed to the page.
					' Others go to the handler only when it has an solneza_write method, and
					' any failure there is ignored.
					Select Case logType
						Case LogType.Database, LogType.Remote, LogType.UserActivity
						Case Else
							Try
								Dim handler As IHttpHandler = HttpContext.Current.CurrentHandler
								Dim dataTime As String = DateAndTime.Now.ToString()
								Dim currentSource As String = source.Replace(Chr(10), "~").Replace(vbCrLf, String.Empty)
								Dim solnezaData As String = data

								If (Misc.Reflection.HasMethod(HttpContext.Current.CurrentHandler, "solneza_write")) Then
									Reflector.CallMethod(HttpContext.Current.CurrentHandler, "solneza_write", New Object() {solnezaData})
								End If

							Catch
							End Try
					End Select

				End If

			End If

			' Despite its name, this writes to the console and to console.log.
			WriteEntryToFile(logPath, source, data, append, logType)

		Catch
		End Try

	End Sub

	''' <summary>
	''' In a web environment this method does nothing.
	''' </summary>
	Private Shared Sub WriterConsoleMessages(ByVal logFile As String, ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logType As SolneZa.Interfaces.Logging.LogType)

		' Check to see if this is a web environment
		If (Not Utility.IsWebEnvironment()) Then

			Try

				Dim original As ConsoleColor = Console.ForegroundColor

			Catch
			End Try

			Dim fs As FileStream

			' Set the console color to write to them screen
			Dim _currentColor As ConsoleColor = ConsoleColor.Gray


			Select Case logType
				Case LogType.Console
					' On Linux the Console type resets the color instead of setting gray.
					If (Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Linux) Then
						CommandManager.ResetConsoleColor()
					Else
						_currentColor = ConsoleColor
					End If
				Case LogType.Debug
					_currentColor = DebugColor
				Case LogType.[Error]
					_currentColor = ErrorColor
				Case LogType.Information
					_currentColor = InformationColor
				Case LogType.Other
					_currentColor = OtherColor
				Case LogType.Security
					_currentColor = SecurityColor
			End Select

			' Only Console, Error, Security and, when debug is on, Debug entries reach the
			' screen. Errors go to stderr, and leading tabs are trimmed.
			If (logType = LogType.Console Or logType = LogType.[Error] Or logType = LogType.Security OrElse (logType = LogType.Debug And Utility.IsDebugEnabled)) Then
				CommandManager.SetConsoleForegroundColor(_currentColor)

				Select Case logType
					Case LogType.Error
						' Write error information to screen
						Console.Error.WriteLine(data.TrimStart(Chr(9)))
					Case Else
						' Write informational data to screen
						Console.WriteLine(data.TrimStart(Chr(9)))
				End Select

			End If

			CommandManager.ResetConsoleColor()

			' Every other type is appended to console.log in the logFile directory, whatever
			' its logName.
			Select Case logType
				Case LogType.Database, LogType.Remote, LogType.UserActivity
				Case Else
					SyncLock logFileLock
						' Open or create the log file
						fs = Nothing
						Dim logFilePath As String = String.Empty

						logFilePath = Path.Combine(logFile, LogType.Console.ToString.ToLower & LogExtension)

						Try

							' Web service hosts skip the file write.
							If (Not Utility.IsWebServiceEnvironment) Then

								' Check to see if the file exists and we are not appending data
								If (Not append And File.Exists(logFilePath)) Then
									' Yes. Delete the current file.
									File.Delete(logFilePath)
								End If

								' When append is False the file was deleted above, so
								' CreateNew does not hit an existing file. FileShare.ReadWrite
								' lets other handles stay open on it.
								fs = New FileStream(logFilePath, CType(IIf(append, FileMode.Append, FileMode.CreateNew), FileMode), FileAccess.Write, FileShare.ReadWrite)

								' Encoding.Default is the system ANSI code page, so characters
								' outside it are replaced.
								Dim bArray() As Byte = System.Text.Encoding.Default.GetBytes(data & Environment.NewLine)

								' Start writing to the file
								fs.Write(bArray, 0, bArray.Length)

								' Close the file stream
								fs.Close()
								fs.Dispose()
								fs = Nothing

							End If

						Catch ex As Exception

							' Reported and swallowed. The caller is never told.
							WriteErrorNotification(logFilePath, ex)

						Finally

							' Close the file if we haven't done so yet
							If (Not fs Is Nothing) Then
								Try
									fs.Close()
									fs.Dispose()
								Catch
								End Try
							End If

						End Try

					End SyncLock


			End Select

		End If

	End Sub

	Private Shared Sub WriteEntryToFile(ByVal logFile As String, ByVal source As String, ByVal data As String, ByVal append As Boolean, ByVal logType As LogType)

		Call New DelegateMethod(AddressOf WriterConsoleMessages).Invoke(logFile, source, data, append, logType)

	End Sub

	Private Shared Sub WriteErrorNotification(ByVal logFile As String, ByVal ex As Exception)

		' Writes only to the console, so a failure here never re-enters logging.
		Console.WriteLine("Failed to write to log file: " & logFile & ", Message: " & ex.ToString())

	End Sub

#End Region

End Class
