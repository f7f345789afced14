Imports System.IO

Namespace Misc
	''' <summary>
	''' Folder permissions read from the nearest config file found by walking up from the folder.
	''' </summary>
	<Serializable()>
	Public Class FolderConfig
		Private _HasConfig, _List, _Read, _Rename, _Write, _Delete As Boolean

		Public Sub New()

		End Sub

		''' <summary>
		''' Errors are swallowed, so construction never throws. Any flags set before a failure are
		''' kept.
		''' </summary>
		Public Sub New(folder As String)
			Try
				CheckRecursive(folder)
			Catch

			End Try
		End Sub

		''' <summary>Gets or sets if te folder has config file</summary>
		Public Property HasConfig() As Boolean
			Get
				Return _HasConfig
			End Get
			Set(value As Boolean)
				_HasConfig = value
			End Set
		End Property

		''' <summary>Gets or sets if the folder is able to be listed</summary>
		Public Property List() As Boolean
			Get
				Return _List
			End Get
			Set(value As Boolean)
				_List = value
			End Set
		End Property

		''' <summary>Gets or sets if the folder is able to be read</summary>
		Public Property Read() As Boolean
			Get
				Return _Read
			End Get
			Set(value As Boolean)
				_Read = value
			End Set
		End Property

		''' <summary>Gets or sets if the folder is able to be renamed</summary>
		Public Property Rename() As Boolean
			Get
				Return _Rename
			End Get
			Set(value As Boolean)
				_Rename = value
			End Set
		End Property

		''' <summary>Gets or sets if the folder is able to be Write to</summary>
		Public Property Write() As Boolean
			Get
				Return _Write
			End Get
			Set(value As Boolean)
				_Write = value
			End Set
		End Property

		''' <summary>Gets or sets if files the folder are able to be deleted</summary>
		Public Property Delete() As Boolean
			Get
				Return _Delete
			End Get
			Set(value As Boolean)
				_Delete = value
			End Set
		End Property

		''' <summary>
		''' The walk stops at the first folder that has the file, and parent files are not merged.
		''' The walk ends when GetDirectoryName returns Nothing at the root.
		''' </summary>
		Public Sub CheckRecursive(folder As String)
			If folder Is Nothing Then
				Return
			End If
			' Only "/" is trimmed. A trailing "\" is left for GetDirectoryName to handle.
			folder = folder.TrimEnd("/"c)
			If folder = String.Empty Then
				Return
			End If
			Dim configFilePath As String = Path.Combine(folder, "FOLDER_CONFIG_FILE_NAME")
			If File.Exists(configFilePath) Then
				_HasConfig = True
				' Get the file
				Dim reader As StreamReader = File.OpenText(configFilePath)
				Dim contents As String = reader.ReadToEnd()
				reader.Close()

				' Each line is one permission name, compared without case. Unknown lines are
				' ignored, and flags are only ever turned on.
				Dim lines As String() = contents.Replace(vbCr, String.Empty).Split(ControlChars.Lf)

				For Each line As String In lines
					line = line.Trim().ToLower()
					Select Case line
						Case "read"
							Read = True
						Case "write"
							Write = True
						Case "delete"
							Delete = True
						Case "rename"
							Rename = True
						Case "list"
							List = True
						Case Else
							Continue For
					End Select
				Next line
			Else
				CheckRecursive(Path.GetDirectoryName(folder))
			End If
		End Sub

	End Class
End Namespace
