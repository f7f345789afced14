' Static helpers that rewrite, compare and match paths for a chosen target operating system, plus
' host-side utilities for hashing, reading, copying and PATH lookup. FixAbsolutePath,
' FixAbsoluteFilePath and FixRelativePath turn mixed separators into the target separator and
' settle the trailing separator. The two absolute variants also resolve "." and ".." through
' FixAbsoluteInternal, and the relative-path conversion and CombinePath build on all three.
' Wildcard patterns become anchored, case-insensitive regexes, and the path matchers apply them
' one segment at a time. Functions without an operatingSystem argument follow the host's own
' System.IO rules.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports SolneZa.Helper
Imports SolneZa.SDK.Objects

Namespace Misc
	Partial Public Class FileSystem

		''' <summary>
		''' Filled once from the host runtime, so these characters reflect the machine running the
		''' code, not the operatingSystem passed to the path functions; IsValidPath,
		''' HasInvalidFileSystemCharacters and RemoveInvalidFileSystemCharacters all read it.
		''' </summary>
		Public Shared ReadOnly InvalidPathChars As Char() = System.IO.Path.GetInvalidPathChars()
		''' <summary>
		''' Host-dependent like InvalidPathChars; on Windows it includes ':' and both separators, so
		''' checks against it suit single names rather than whole paths.
		''' </summary>
		Public Shared ReadOnly InvalidFileNameChars As Char() = System.IO.Path.GetInvalidFileNameChars()

		Public Shared Function GetFileSizeFromBytes(fileLength As Long) As String
			' CULng throws OverflowException for a negative length, so only non-negative sizes
			' reach the ULong overload.
			Return GetFileSizeFromBytes(CULng(fileLength))
		End Function

		''' <summary>
		''' Divides by 1024 at most three times and formats with one or two decimals in the current
		''' culture; for example 1536 gives "1.5 KB", 5,000,000 gives 4882.81 KB and then "4.77 MB",
		''' and 512 stays "512 bytes".
		''' </summary>
		Public Shared Function GetFileSizeFromBytes(fileLength As ULong) As String
			Dim fileSizeText As String = fileLength.ToString() & " bytes"
			Dim fileSize As Double = fileLength
			If fileSize >= 1024 Then
				fileSize = fileSize / 1024
				fileSizeText = fileSize.ToString("#,##0.0#") & " KB"
			End If
			If fileSize >= 1024 Then
				fileSize = fileSize / 1024
				fileSizeText = fileSize.ToString("#,##0.0#") & " MB"
			End If
			' GB is the largest unit, so bigger sizes only grow the number, e.g. 2 TB shows
			' "2,048.0 GB".
			If fileSize >= 1024 Then
				fileSize = fileSize / 1024
				fileSizeText = fileSize.ToString("#,##0.0#") & " GB"
			End If

			Return fileSizeText
		End Function

		''' <summary>
		''' Used in conjunction with the FileManager list to convert path to a relative state to be displayed to the client.
		''' </summary>
		Public Shared Function AbsoluteToRelativePath(rootpath As String, path As String, operatingSystem As OperatingSystem) As String
			' Both sides are normalized first so their separators and trailing separator agree;
			' e.g. on Windows root "C:\data" and path "c:\Data\logs" become "C:\data\" and
			' "c:\Data\logs\", giving "logs\".
			rootpath = FixAbsolutePath(rootpath, operatingSystem)
			path = FixAbsolutePath(path, operatingSystem)

			Dim ret As String
			' IndexOf returning 0 makes this a prefix test, case-insensitive only for Windows; a
			' path outside the root throws instead of returning a partial result.
			If (path.IndexOf(rootpath, CType(IIf(operatingSystem = OperatingSystem.Windows, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal), StringComparison)) = 0) Then
				ret = path.Substring(rootpath.Length())
			Else
				Throw New InvalidOperationException(String.Format("The path ""{0}"" could not be made relative to ""{1}""", path, rootpath))
			End If
			Return ret
		End Function

		Public Shared Function AbsoluteToRelativeFilePath(rootpath As String, path As String, operatingSystem As OperatingSystem) As String
			rootpath = FixAbsolutePath(rootpath, operatingSystem)
			' The file path is normalized without a trailing separator while the root keeps one,
			' so on Linux root "/srv" and "/srv/a/b.txt" give "a/b.txt".
			path = FixAbsoluteFilePath(path, operatingSystem)
			Dim ret As String

			If (path.IndexOf(rootpath, CType(IIf(operatingSystem = OperatingSystem.Windows, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal), StringComparison)) = 0) Then
				ret = path.Substring(rootpath.Length())
			Else
				Throw New InvalidOperationException(String.Format("The path ""{0}"" could not be made relative to ""{1}""", path, rootpath))
			End If
			Return ret
		End Function

		''' <summary>
		''' Used by file manager classes to adjust a path to fit with the OS
		''' </summary>
		Public Shared Function FixRelativePath(value As String, operatingSystem As OperatingSystem) As String
			' Nothing stays Nothing and whitespace-only input becomes an empty string; otherwise
			' the result uses only the target separator, has no leading separator and ends with
			' one.
			If value Is Nothing Then
				Return Nothing
			ElseIf value.Trim().Equals(String.Empty) Then
				Return String.Empty
			Else
				If operatingSystem = OperatingSystem.Windows Then
					Do
						value = value.Replace("/"c, "\"c)
						value = value.Replace("\/", "\")
						' Leading separators are stripped so the result can be appended to an
						' absolute path that already ends with a separator; e.g. "/docs/x" becomes
						' "docs\x\".
						If value.StartsWith("\") Then value = value.Substring(1)
					Loop While Not (value.IndexOf("/", StringComparison.Ordinal) = -1 And value.IndexOf("\/", StringComparison.Ordinal) = -1 And Not value.StartsWith("\"))
					If Not value.EndsWith("\") Then
						value += "\"
					End If
				Else
					Do
						value = value.Replace("\"c, "/"c)
						value = value.Replace("/\", "/")
						If value.StartsWith("/") Then value = value.Substring(1)
					Loop While Not (value.IndexOf("\", StringComparison.Ordinal) = -1 And value.IndexOf("/\", StringComparison.Ordinal) = -1 And Not value.StartsWith("/"))
					If Not value.EndsWith("/") Then value += "/"
				End If
				' The final TrimStart turns a value made only of separators into an empty string,
				' e.g. "/" becomes "" instead of "\".
				Return value.TrimStart("\"c, "/"c)
			End If
		End Function

		Public Shared Function FixRelativeFilePath(value As String, operatingSystem As OperatingSystem) As String
			' Same normalization as FixRelativePath but without the trailing separator, e.g.
			' "/logs/a.txt" on Windows gives "logs\a.txt".
			Return FixRelativePath(value, operatingSystem).TrimEnd("\"c, "/"c)
		End Function

		''' <summary>
		''' Keeps any leading separator or drive, ends with the target separator and resolves dot
		''' segments; e.g. on Windows "C:/a/./b" becomes "C:\a\.\b\" and then "C:\a\b\".
		''' </summary>
		Public Shared Function FixAbsolutePath(value As String, operatingSystem As OperatingSystem) As String
			If value Is Nothing Then
				Return Nothing
			ElseIf value.Trim().Equals(String.Empty) Then
				Return String.Empty
			Else
				If operatingSystem = OperatingSystem.Windows Then
					Do
						value = value.Replace("/"c, "\"c)
						value = value.Replace("\/", "\")
					Loop While Not (value.IndexOf("/", StringComparison.Ordinal) = -1 And value.IndexOf("\/", StringComparison.Ordinal) = -1)
					If Not value.EndsWith("\") Then
						value += "\"
					End If
				Else
					Do
						value = value.Replace("\"c, "/"c)
						value = value.Replace("/\", "/")
					Loop While Not (value.IndexOf("\", StringComparison.Ordinal) = -1 And value.IndexOf("/\", StringComparison.Ordinal) = -1)
					If Not value.EndsWith("/") Then
						value += "/"
					End If
				End If
				' The trailing separator added above tells FixAbsoluteInternal to keep one after
				' rebuilding.
				Return FixAbsoluteInternal(value, operatingSystem)
			End If
		End Function

		Public Shared Function FixAbsoluteFilePath(value As String, operatingSystem As OperatingSystem) As String
			If value Is Nothing Then
				Return Nothing
			ElseIf value.Trim().Equals(String.Empty) Then
				Return String.Empty
			Else
				If operatingSystem = OperatingSystem.Windows Then
					Do
						value = value.Replace("/"c, "\"c)
						value = value.Replace("\/", "\")
					Loop While Not (value.IndexOf("/", StringComparison.Ordinal) = -1 And value.IndexOf("\/", StringComparison.Ordinal) = -1)
				Else
					Do
						value = value.Replace("\"c, "/"c)
						value = value.Replace("/\", "/")
					Loop While Not (value.IndexOf("\", StringComparison.Ordinal) = -1 And value.IndexOf("/\", StringComparison.Ordinal) = -1)
				End If
				' Trailing separators are removed before dot resolution, so FixAbsoluteInternal
				' adds none back and the result names a file rather than a folder.
				value = value.TrimEnd("\"c).TrimEnd("/"c)
				Return FixAbsoluteInternal(value, operatingSystem)
			End If
		End Function

		''' <summary>
		''' Splits on the target separator, blanks "." segments and each ".." together with the
		''' nearest earlier non-empty segment, then rejoins what is left; empty segments from
		''' doubled separators are dropped.
		''' </summary>
		Private Shared Function FixAbsoluteInternal(value As String, operatingSystem As OperatingSystem) As String
			If value Is Nothing Then
				Throw New ArgumentNullException("value")
			End If
			Dim sep As Char = CChar(IIf(operatingSystem = OperatingSystem.Windows, "\", "/"))
			Dim parts As String() = value.Split(sep)
			For i As Integer = 0 To parts.Length - 1
				Dim part As String = parts(i).Trim()
				If part = "." Then
					parts(i) = Nothing
				ElseIf part = ".." Then
					' A ".." in the first segment has nothing to remove and throws; the walk back
					' below stops at index 0, so that segment is removed even when it is empty.
					If i > 0 Then
						parts(i) = Nothing
						Dim j As Integer = i - 1
						While j > 0 AndAlso String.IsNullOrEmpty(parts(j))
							j -= 1
						End While
						parts(j) = Nothing
					Else
						Throw New Exception("The path passed was invalid.")
					End If
				End If
			Next i

			Dim sb As New StringBuilder()
			For Each part As String In parts
				If Not String.IsNullOrEmpty(part) Then
					' Linux gets a separator before every segment to restore the root, Windows
					' only between segments; e.g. "/a/b/../c/" yields "/a/c/" and "C:\a\..\b\"
					' yields "C:\b\".
					If sb.Length > 0 Or operatingSystem = OperatingSystem.Linux Then
						sb.Append(sep)
					End If
					sb.Append(part)
				End If
			Next part

			' The trailing separator survives only if the input had one, which is what separates
			' the FixAbsolutePath and FixAbsoluteFilePath results.
			If value.EndsWith(CStr(sep)) Then
				sb.Append(sep)
			End If

			Return sb.ToString()
		End Function

		Public Shared Function IsValidPath(value As String, operatingSystem As OperatingSystem) As Boolean
			Return IsValidPath(value, False, operatingSystem)
		End Function

		''' <summary>
		''' Nothing or empty is valid only for a relative path; Windows absolute paths need three or
		''' more characters and a single ':' at index 1, so "C:\x" passes while "C:" and "C:\a:b"
		''' fail.
		''' </summary>
		Public Shared Function IsValidPath(value As String, relativePath As Boolean, operatingSystem As OperatingSystem) As Boolean
			If value Is Nothing Then
				Return relativePath
			ElseIf value.Equals(String.Empty) Then
				Return relativePath
			Else
				If operatingSystem = OperatingSystem.Windows And Not relativePath And value.Length < 3 Then
					Return False
				ElseIf operatingSystem = OperatingSystem.Windows And Not relativePath And value.Length > 2 AndAlso Not value.Substring(1, 1).Equals(":") Then
					Return False
				ElseIf operatingSystem = OperatingSystem.Windows And Not relativePath And (value.IndexOf(":") <> 1 Or value.LastIndexOf(":") <> 1) Then
					Return False
				Else
					' Linux absolute paths must start with "/", relative ones must not, and
					' neither may contain a backslash.
					If operatingSystem = OperatingSystem.Linux Then
						If Not relativePath And Not value.StartsWith("/") Then
							Return False
						ElseIf relativePath And value.StartsWith("/") Then
							Return False
						ElseIf value.IndexOf("\") <> -1 Then
							Return False
						End If
					End If
					' Relative paths on either system may not carry a drive prefix or, once longer
					' than one character, a leading separator; a lone "\" on Windows still passes.
					If relativePath And value.Length > 2 AndAlso value.Substring(1, 1).Equals(":") Then
						Return False
					ElseIf relativePath And value.Length > 1 AndAlso (value.StartsWith("\") Or value.StartsWith("/")) Then
						Return False
					Else
						' Separators are skipped here because the earlier checks already rule on
						' them.
						For Each c As Char In InvalidPathChars
							If c.ToString() <> "/" And c.ToString() <> "\" AndAlso
								value.IndexOf(c) <> -1 Then
								Return False
							End If
						Next
						Return True
					End If
				End If
			End If
		End Function

		''' <summary>
		''' Nothing and whitespace-only input return False; the file-name set is checked too, so on
		''' a host that forbids separators in names a full path reports True.
		''' </summary>
		Public Shared Function HasInvalidFileSystemCharacters(value As String) As Boolean
			If value Is Nothing Then
				Return False
			ElseIf value.Trim().Equals(String.Empty) Then
				Return False
			Else
				If value.IndexOfAny(InvalidPathChars) <> -1 Then
					Return True
				ElseIf value.IndexOfAny(InvalidFileNameChars) <> -1 Then
					Return True
				Else
					Return False
				End If
			End If
		End Function

		''' <summary>
		''' Each invalid character becomes "_", so the length is kept; on Windows "a:b" becomes
		''' "a_b".
		''' </summary>
		Public Shared Function RemoveInvalidFileSystemCharacters(value As String) As String
			If String.IsNullOrEmpty(value) Then
				Return value
			End If

			For Each invalidPathChar As Char In InvalidPathChars
				value = value.Replace(invalidPathChar.ToString(), "_")
			Next

			For Each invalidFileNameChar As Char In InvalidFileNameChars
				value = value.Replace(invalidFileNameChar.ToString(), "_")
			Next

			Return value
		End Function

		Public Shared Function IsFileMatch(pattern As String, fileName As String, operatingSystem As OperatingSystem) As Boolean
			' Backslash is escaped first so later escapes are not doubled, and "." is escaped
			' before "*" becomes ".*"; e.g. "*.txt" yields "^.*\.txt$", which matches "Notes.TXT".
			Dim checkFileName As New Regex("^" &
				pattern.Replace("\", "\\").Replace("^", "\^").Replace("$", "\$").Replace("+", "\+").Replace("(", "\(").Replace(")", "\)").Replace(".", "\.").Replace("*", ".*").Replace("?", ".") & "$",
				RegexOptions.IgnoreCase)
			If checkFileName.IsMatch(fileName) Then
				Return True
			End If

			Return False
		End Function

		Public Shared Function GetRegExFromFilters(filters As String, operatingSystem As OperatingSystem) As String
			Dim expression As String
			Dim windowsSeperator As String = GetOperatingSystemDirectorySeparator(operatingSystem)
			Dim posixSeperator As String = GetOperatingSystemDirectorySeparator(operatingSystem)
			' Doubled on Windows so the separator is a literal backslash inside the regex.
			If posixSeperator = "\" Then
				posixSeperator = posixSeperator & posixSeperator
			End If
			' Every "\" and "/" in the filters is rewritten to the target separator, so either
			' style may be written.
			If windowsSeperator <> "\" Then
				filters = filters.Replace("\", windowsSeperator)
			End If
			If windowsSeperator <> "/" Then
				filters = filters.Replace("/", windowsSeperator)
			End If

			Dim sb As New StringBuilder()
			' Filters are separated by ";" and each non-empty one becomes an alternative joined
			' with "|"; when no filter is usable the result is an empty string.
			For Each filter As String In filters.Split(";"c)
				expression = filter
				expression = expression.Trim()
				If Not String.IsNullOrEmpty(expression) Then
					Dim subDirectoryAllowed As Boolean = False
					Dim regx0 As String
					' Measured before the option is split off: a filter without a separator
					' matches a file name at the end of any path.
					Dim dontMatchSubfolder As Boolean = (expression.IndexOf(windowsSeperator) = -1)
					If expression.IndexOf(" ") <> -1 Then
						Dim split As String() = expression.Split(" "c)
						Dim right As String = split(1)
						If right.StartsWith("-") Then
							expression = split(0)
							subDirectoryAllowed = (right.IndexOf("s", StringComparison.InvariantCultureIgnoreCase) <> -1)
						End If
					End If

					expression = expression.Replace(windowsSeperator, posixSeperator). _
						Replace("$", "\$"). _
						Replace(".", "\."). _
						Replace("[", "\["). _
						Replace("+", "\+"). _
						Replace("(", "\("). _
						Replace(")", "\)")
					If dontMatchSubfolder Then
						regx0 = ".*" & posixSeperator & "?" & expression.Replace("*", ".*").Replace("?", ".") & "$"
					ElseIf subDirectoryAllowed Then
						regx0 = "^" & expression.Replace("*", ".*").Replace("?", ".") & "$"
					Else
						' Otherwise "*" is limited to letters, digits, space, hyphen, underscore,
						' dot and the separator, e.g. "^logs/[a-zA-Z0-9 \-_./]*\.txt$" on Linux.
						regx0 = "^" & expression.Replace("*", String.Format("[a-zA-Z0-9 \-_.{0}]*", posixSeperator)).Replace("?", ".") & "$"
					End If
					If sb.Length > 0 Then
						sb.Append("|"c)
					End If
					sb.Append(regx0)
				End If
			Next filter
			Return sb.ToString()
		End Function

		Public Shared Function IsFilePathMatch(pathPattern As String, path As String, operatingSystem As OperatingSystem, directorySeparator As Char, matchRecursive As Boolean) As Boolean
			Dim pathParts As String() = path.Split(directorySeparator)
			Dim pathPatternParts As String() = pathPattern.Split(directorySeparator)
			Dim isMatch As Boolean = False

			If matchRecursive And pathParts.Length > pathPatternParts.Length Then
				Dim starIndex As Integer = pathPatternParts.Length - 1
				ReDim Preserve pathPatternParts(pathParts.Length - 1)
				' Move the star
				pathPatternParts(pathParts.Length - 1) = pathPatternParts(starIndex)
				pathPatternParts(starIndex) = Nothing
				' Fill in nulls with stars
				For i As Integer = 0 To pathPatternParts.Length - 1
					If Not (pathPatternParts(i) IsNot Nothing) Then
						pathPatternParts(i) = "*"
					End If
				Next
			End If

			' Segment counts must be equal; each pair goes through the single-pattern IsFileMatch,
			' the first mismatch ends the loop, and isMatch is set only when the last pair also
			' matches.
			If pathParts.Length = pathPatternParts.Length Then
				For i As Integer = 0 To pathParts.Length - 1
					If Not IsFileMatch(pathPatternParts(i), pathParts(i), operatingSystem) Then
						Exit For
					ElseIf i = pathParts.Length - 1 Then
						isMatch = True
					End If
				Next
			End If
			Return isMatch
		End Function

		''' <summary>
		''' Nothing or an empty array returns False; the first pattern that matches ends the search.
		''' </summary>
		Public Shared Function IsFileMatch(patterns As String(), fileName As String, operatingSystem As OperatingSystem) As Boolean
			If patterns Is Nothing Then
				Return False
			End If

			For Each pattern As String In patterns
				If IsFileMatch(pattern, fileName, operatingSystem) Then
					Return True
				End If
			Next

			Return False
		End Function

		Public Shared Function IsFolderPathMatch(pathPattern As String, path As String, operatingSystem As OperatingSystem, directorySeparator As Char, matchRecursive As Boolean) As Boolean
			Dim pathParts As String() = path.Split(directorySeparator)
			Dim pathPatternParts As String() = pathPattern.Split(directorySeparator)
			Dim isMatch As Boolean = False

			' Unlike IsFilePathMatch, the pattern is only padded with "*" at the end, so a
			' recursive "a/b" matches "a/b/c/d".
			If matchRecursive And pathParts.Length > pathPatternParts.Length Then
				ReDim Preserve pathPatternParts(pathParts.Length - 1)
				' Fill in nulls with stars
				For i As Integer = 0 To pathPatternParts.Length - 1
					If Not (pathPatternParts(i) IsNot Nothing) Then
						pathPatternParts(i) = "*"
					End If
				Next
			End If

			If pathParts.Length = pathPatternParts.Length Then
				For i As Integer = 0 To pathParts.Length - 1
					If Not IsFileMatch(pathPatternParts(i), pathParts(i), operatingSystem) Then
						Exit For
					ElseIf i = pathParts.Length - 1 Then
						isMatch = True
					End If
				Next
			End If
			Return isMatch
		End Function

		Public Shared Function GetDirectoryName(path As String, operatingSystem As OperatingSystem) As String
			Dim ds As String = GetOperatingSystemDirectorySeparator(operatingSystem)
			' Trailing separators are trimmed first, then everything from the last separator on is
			' cut; e.g. "/srv/a/b/" gives "/srv/a", while "/srv" and a name without a separator
			' give an empty string.
			path = path.TrimEnd(CChar(ds))
			If path.IndexOf(ds) <> -1 Then
				Return path.Substring(0, path.LastIndexOf(ds))
			Else
				Return String.Empty
			End If
		End Function

		''' <summary>
		''' Only Windows and Linux are mapped; any other value throws NotImplementedException, which
		''' then reaches every function here that calls this.
		''' </summary>
		Public Shared Function GetOperatingSystemDirectorySeparator(operatingSystem As OperatingSystem) As String
			Select Case operatingSystem
				Case OperatingSystem.Windows
					Return "\"
				Case OperatingSystem.Linux
					Return "/"
				Case Else
					Throw New NotImplementedException(operatingSystem.ToString())
			End Select

		End Function

		''' <summary>
		''' Find executable file name in the path or returns nothing.
		''' </summary>
		''' <param name="fileName">The file name.</param>
		''' <returns>The full file path or nothing.</returns>
		Public Shared Function FindFileInPath(fileName As String) As String
			' PATH is split on the host's path list separator, and the first directory in PATH
			' order that holds the file wins.
			Dim paths As String() = Environment.GetEnvironmentVariable("PATH").Split(Path.PathSeparator)
			For Each p As String In paths
				Dim fullPath As String = Path.Combine(p, fileName)
				If File.Exists(fullPath) Then
					' GetFullPath resolves a relative PATH entry against the current directory.
					Return Path.GetFullPath(fullPath)
				End If
			Next

			Return Nothing
		End Function

		''' <summary>Gets the filename from a path</summary>
		''' <param name="path">the path to get the filename from</param>
		''' <returns>the filename</returns>
		Public Shared Function GetFileName(path As String, operatingSystem As OperatingSystem) As String
			Dim os As String = GetOperatingSystemDirectorySeparator(operatingSystem)
			' The text after the last separator is returned, so a trailing separator yields an
			' empty string and a value without a separator comes back whole.
			Dim pathParts As String() = path.Split(CChar(os))
			Return pathParts(pathParts.Length - 1)
		End Function


		''' <summary>Gets the path using the specified directory separator character</summary>
		''' <param name="path1">first path</param>
		''' <param name="path2">second path</param>
		''' <param name="operatingSystem">the operating system to specifc the directory separator</param>
		''' <returns>combined path</returns>
		Public Shared Function CombinePath(path1 As String, path2 As String, operatingSystem As OperatingSystem) As String
			' path1 ends with one separator and path2 loses its leading and trailing separators,
			' so plain concatenation joins them, e.g. "C:\data" and "/logs/a.txt" give
			' "C:\data\logs\a.txt" on Windows; ".." in path2 is not resolved.
			path1 = FixAbsolutePath(path1, operatingSystem)
			path2 = FixRelativeFilePath(path2, operatingSystem)
			Return String.Format("{0}{1}", path1, path2)
		End Function

		''' <summary>Gets the path using the specified directory separator character</summary>
		''' <param name="operatingSystem">the operating system to specifc the directory separator</param>
		''' <param name="paths">the elements of the path</param>
		''' <returns>combined path</returns>
		Public Shared Function CombinePath(operatingSystem As OperatingSystem, ParamArray paths As String()) As String
			' Each element is rewritten in place, so an array passed by the caller is changed;
			' dots resolve per element, so ".." cannot climb into an earlier element, and one at
			' the start of an element throws.
			For i As Integer = 0 To paths.Length - 1
				paths(i) = FixAbsolutePath(paths(i), operatingSystem)
			Next
			' Every element already ends with a separator, so the join needs none and the final
			' trim drops the last one; e.g. "C:\data", "logs", "a.txt" gives "C:\data\logs\a.txt".
			Return String.Join(String.Empty, paths).TrimEnd("\"c, "/"c)
		End Function

		''' <summary>Gets the SHA1 hash of a file</summary>
		''' <param name="file">the file to hash</param>
		''' <returns>the SHA1 hash of the file</returns>
		Public Shared Function GetFileSha1Hash(file As String) As String
			Using sha As New SHA1Managed()
				' FileShare.ReadWrite lets the file be hashed while other handles have it open for
				' writing; the digest comes back as uppercase hex without dashes.
				Using filestream As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
					Return BitConverter.ToString(sha.ComputeHash(filestream)).Replace("-", String.Empty)
				End Using
			End Using
		End Function

		''' <summary>Gets the MD5 hash of a file</summary>
		''' <param name="file">the file to hash</param>
		''' <returns>the MD5 hash of the file</returns>
		Public Shared Function GetFileMd5Hash(file As String) As String
			Using sha As New MD5CryptoServiceProvider()
				' Same open mode and uppercase hex output as GetFileSha1Hash, with an MD5 digest.
				Using filestream As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
					Return BitConverter.ToString(sha.ComputeHash(filestream)).Replace("-", String.Empty)
				End Using
			End Using
		End Function

		'''<summary>Gets the CRC32 checksum of a file</summary>
		'''<param name="file">the file to get the CRC32 checksum for</param>
		'''<returns>the CRC32 checksum of the file</returns>
		Public Shared Function GetFileCrc32(file As String) As String
			Dim checksum As New Crc32()
			Dim result As [String] = [String].Empty
			Dim filestream As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
			' The stream is not in a Using block, so this Finally is what disposes it when hashing
			' throws.
			Try
				Dim hash As Byte() = checksum.ComputeHash(filestream)
				For i As Integer = 0 To hash.Length - 1
					Dim b As Byte = hash(i)
					' Lowercase two-digit hex per byte, uppercased at the end, so the output
					' matches the format of the SHA1 and MD5 helpers.
					result += b.ToString("x2")
				Next
			Finally
				filestream.Dispose()
			End Try
			Return result.ToUpper()
		End Function

		'''<summary>Gets the CRC32 checksum of a file</summary>
		'''<param name="stream">The stream to get the CRC32 checksum for</param>
		'''<returns>the CRC32 checksum of the file</returns>
		Public Shared Function GetStreamCrc32(stream As Stream) As String
			Dim checksum As New Crc32()
			Dim result As [String] = [String].Empty
			' The stream is left open after hashing, so disposing it stays with the caller.
			Dim hash As Byte() = checksum.ComputeHash(stream)
			For Each b As Byte In hash
				result += b.ToString("x2")
			Next
			Return result.ToUpper()
		End Function

		Public Shared Function ReadAllText(file As String) As String
			' FileShare.ReadWrite allows reading a file another process is still writing;
			' StreamReader detects the encoding from a byte order mark and otherwise reads UTF-8.
			Using filestream As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
				Using sr As New StreamReader(filestream)
					Return sr.ReadToEnd()
				End Using
			End Using
		End Function

		''' <summary>
		''' Copies files, then recurses into subfolders; an existing destination folder is reused,
		''' but CopyTo does not overwrite, so a file already at the target raises IOException and
		''' leaves earlier copies in place.
		''' </summary>
		Public Shared Sub CopyDirectory(source As String, destination As String)
			Dim dir As New DirectoryInfo(source)

			If Not Directory.Exists(destination) Then
				Directory.CreateDirectory(destination)
			End If

			For Each fi As FileInfo In dir.GetFiles()
				fi.CopyTo(Path.Combine(destination, fi.Name))
			Next

			For Each di As DirectoryInfo In dir.GetDirectories()
				Dim destinationDir As String = Path.Combine(destination, di.Name)
				If Not Directory.Exists(destinationDir) Then
					Directory.CreateDirectory(destinationDir)
				End If
				CopyDirectory(di.FullName, destinationDir)
			Next
		End Sub
	End Class
End Namespace
