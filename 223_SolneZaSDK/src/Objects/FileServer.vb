' Represents one file-server record keyed by a single integer id. It exposes the server's name,
' FTP endpoint and credentials, a case-sensitivity flag, and two extra settings kept in
' CustomFields rather than table columns. The FTP password is stored encrypted in the row and
' decrypted on each read. GetSelectedFileServer resolves the server named in the current request's
' query string once, then keeps it in the shared page-load table so later calls in the same
' request reuse that instance.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc

Namespace Objects
Public Class FileServer
	Inherits ObjectBase
	Public Sub New()
		' File-server lists are never taken from the object-list cache, so each GetFileServers
		' call goes back to the data source.
		EnableCacheForObjectList = False

		TableName = FileSystem.TDatabase.FileServers
		' Split with no arguments breaks on whitespace, so a column name without spaces gives a
		' one-element key array.
		KeyColumns = FileSystem.TFileServers.FileServerId.Split()
		SetValue(FileSystem.TFileServers.FileServerId, -1)
		DefaultSortColumn = FileSystem.TFileServers.Name

		RowStatus = RowStatus.New
	End Sub
	Public Sub New(ByVal fileServerId As Integer)
		Me.New()

		SetValue(FileSystem.TFileServers.FileServerId, fileServerId)
		ValidateKeys()
		If Not Find() Then Throw New Exception(SolneZa.SDK.Resources.Objects.FileServer.Message_NotFoundFormat(Me.FileServerId))
	End Sub
	Public Property FileServerId() As Integer
		Get
			Return GetIntegerValue(FileSystem.TFileServers.FileServerId, -1)
		End Get
		Set(ByVal value As Integer)
			SetValue(FileSystem.TFileServers.FileServerId, value)
		End Set
	End Property
	Public Property Name() As String
		Get
			Return GetStringValue(FileSystem.TFileServers.Name)
		End Get
		Set(ByVal value As String)
			' Empty strings are refused here too, and are reported as ArgumentNullException.
			If String.IsNullOrEmpty(value) Then
				Throw New ArgumentNullException("value")
			Else
				SetValue(FileSystem.TFileServers.Name, value)
			End If
		End Set
	End Property
	Public Property FtpIpAddress() As String
		Get
			Return GetStringValue(FileSystem.TFileServers.FtpIpAddress)
		End Get
		Set(ByVal value As String)
			If String.IsNullOrEmpty(value) Then
				Throw New ArgumentNullException("value")
			Else
				SetValue(FileSystem.TFileServers.FtpIpAddress, value)
			End If
		End Set
	End Property
	Public Property FtpPort() As Integer
		Get
			Return GetIntegerValue(FileSystem.TFileServers.FtpPort)
		End Get
		Set(ByVal value As Integer)
			' Zero and negative ports are rejected; no upper bound is checked.
			If value <= 0 Then Throw New ArgumentOutOfRangeException("FtpPort")
			SetValue(FileSystem.TFileServers.FtpPort, value)
		End Set
	End Property
	Public Property FtpUser() As String
		Get
			Return GetStringValue(FileSystem.TFileServers.FtpUser)
		End Get
		Set(ByVal value As String)
			SetValue(FileSystem.TFileServers.FtpUser, value)
		End Set
	End Property
	Public Property FtpPassword() As String
		Get
			Dim val As String = GetStringValue(FileSystem.TFileServers.FtpPassword)
			' An empty stored value is returned as empty without calling the decryptor.
			If String.IsNullOrEmpty(val) Then Return String.Empty
			Return Security.Encryption.DecryptString128Bit(val)
		End Get
		Set(ByVal value As String)
			' Whatever is assigned, including an empty string, is passed through the encryptor
			' before it is stored.
			SetValue(FileSystem.TFileServers.FtpPassword, Security.Encryption.EncryptString128Bit(value))
		End Set
	End Property
	Public Property CaseSensitive() As Boolean
		Get
			' Stored as an integer; only exactly 1 reads as True, so a stored 2 reads as False.
			Return GetIntegerValue(FileSystem.TFileServers.CaseSensitive, 0).Equals(1)
		End Get
		Set(ByVal value As Boolean)
			SetValue(FileSystem.TFileServers.CaseSensitive, IIf(value, 1, 0))
		End Set
	End Property
	Public Property IsDCFileServer() As Boolean
		Get
			' A missing custom field reads as False instead of failing the cast.
			If CustomFields.Item(FileSystem.TFileServers.IsDCFileServer) Is Nothing Then Return False
			Return CType(CustomFields.Item(FileSystem.TFileServers.IsDCFileServer), Boolean)
		End Get
		Set(ByVal value As Boolean)
			CustomFields.Item(FileSystem.TFileServers.IsDCFileServer) = value
		End Set
	End Property
	Public Property DCFileServerUrl() As String
		Get
			' A missing custom field reads as an empty string.
			If CustomFields.Item(FileSystem.TFileServers.DCFileServerUrl) Is Nothing Then Return String.Empty
			Return CStr(CustomFields.Item(FileSystem.TFileServers.DCFileServerUrl))
		End Get
		Set(ByVal value As String)
			CustomFields.Item(FileSystem.TFileServers.DCFileServerUrl) = value
		End Set
	End Property
	Public Shared Function GetFileServers() As ObjectList
		Dim obj As New FileServer
		Dim where As New WhereList
		Return obj.GetObjectList(where)
	End Function
	Public Shared Function GetSelectedFileServer() As FileServer
		Dim p As Hashtable = SolneZa.SDK.Utility.PageLoadVariables
		' Only a successful lookup is cached. When the query value is absent or not numeric,
		' Nothing is returned and the next call checks the query string again.
		If p.Item("SelectedFileServer") Is Nothing Then
			Dim fileServerIdText As String = System.Web.HttpContext.Current.Request.QueryString.Item("fileserverid")
			If fileServerIdText IsNot Nothing AndAlso IsNumeric(fileServerIdText) Then
				' The constructor throws when no server has that id, so a numeric but unknown id
				' raises an exception instead of returning Nothing.
				p.Item("SelectedFileServer") = New FileServer(CInt(fileServerIdText))
				Return CType(p.Item("SelectedFileServer"), FileServer)
			Else
				Return Nothing
			End If
		Else
			Return CType(p.Item("SelectedFileServer"), FileServer)
		End If
	End Function
End Class
End Namespace
