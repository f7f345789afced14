Imports SolneZa.Helper.Steam
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports System.Web.Script.Serialization

Namespace Objects
''' <summary>
''' This object manages the loading and saving of ServiceWorkshopFiles
''' </summary>
Public Class ServiceWorkshopFile : Inherits ObjectBase

#Region "Constructor"

	''' <summary>
	''' Row identity is the pair ServiceId and FileId; both are given zero defaults so an unsaved
	''' instance still carries both key columns.
	''' </summary>
	Public Sub New()

		UseApplicationDataField = False
		TableName = "ServiceWorkshopFiles"
		' With this composite key, one workshop file can have a separate row for each service it
		' is installed on.
		KeyColumns = "ServiceId,FileId".Split(","c)
		SetValue("ServiceId", 0)
		' 0UL types the default as an unsigned 64-bit value, matching the UInt64 FileId property.
		SetValue("FileId", 0UL)
		DefaultSortColumn = "InstallDate"
		RowStatus = RowStatus.[New]
		EnableCacheForObjectList = False
	End Sub

	''' <summary>
	''' Creates a new instance of this object to manage the specified service workshop file
	''' </summary>
	''' <param name="serviceId">Id of service to load information for.</param>
	''' <param name="fileId">Id of workshop file the instance should represent.</param>
	Public Sub New(serviceId As Integer, fileId As UInt64)

		Me.New() : SetValue("ServiceId", serviceId) : SetValue("FileId", fileId)
		' Throws instead of leaving an empty object, so any instance built this way holds a row
		' that was found.
		ValidateKeys() : If Not Find() Then Throw New Exception($"Workshop File {fileId} for Service ID {serviceId} was not found.")
	End Sub

#End Region

#Region "Properties"

	''' <summary>
	''' Id of the service that is running with the workshop file.
	''' </summary>
	''' <value>Integer service id</value>
	''' <returns>Integer service id</returns>
	Public Property ServiceId() As Integer
		Get
			Return GetIntegerValue("ServiceId")
		End Get
		Set(value As Integer)
			SetValue("ServiceId", value)
		End Set
	End Property

	''' <summary>
	''' Id of the workshop file.
	''' </summary>
	''' <value>UInt64 FileId</value>
	''' <returns>UInt64 FileId</returns>
	Public Property FileId As UInt64
		Get
			Return GetLongValue("FileId")
		End Get
		Set(value As UInt64)
			SetValue("FileId", value)
		End Set
	End Property

	''' <summary>
	''' Id for the collection this workshop file is included in.
	''' </summary>
	''' <value>This workshop file's collection Id or 0 if this workshop file is not part of a collection.</value>
	''' <returns>This workshop files's collection Id or 0 if this workshop file is not part of a collection.</returns>
	Public Property CollectionId As UInt64
		Get
			Return GetUIntegerValue("ParentCollectionId")
		End Get
		Set(value As UInt64)
			SetValue("ParentCollectionId", value)
		End Set
	End Property

	''' <summary>
	''' Details for this workshop file.
	''' </summary>
	''' <value>A string representation of a WorkshopItem object.</value>
	''' <returns>A string representation of a WorkshopItem object.</returns>
	Public Property FileDetails As String
		Get
			Return GetStringValue("FileDetails")
		End Get
		Set(value As String)
			If IsNothing(value) Then Throw New ArgumentNullException("FileDetails")
			SetValue("FileDetails", value)
		End Set
	End Property

	''' <summary>
	''' Details for the collection this workshop file is included in.
	''' </summary>
	''' <value>A string representation of a WorkshopItem object. </value>
	''' <returns>A string representation of a WorkshopItem object. </returns>
	Public Property CollectionDetails As String
		Get
			Return GetStringValue("CollectionDetails")
		End Get
		Set(value As String)
			If IsNothing(value) Then Throw New ArgumentNullException("FileDetails")
			SetValue("CollectionDetails", value)
		End Set
	End Property

	''' <summary>
	''' The date the workshop file is installed with other workshop files for the service.
	''' </summary>
	''' <value>A System.DateTime object that represents the date the workshop file was installed for the service.</value>
	''' <returns>A System.DateTime object that represents the date the workshop file was installed for the service.</returns>
	Public ReadOnly Property InstallDate As DateTime
		Get
			Return GetDateTimeValue("InstallDate")
		End Get
	End Property

	''' <summary>
	''' Determines whether an update for this workshop file is available from Steam.
	''' </summary>
	''' <value>Boolean value indicating whether or not an update for this workshop file is available from Steam.</value>
	''' <returns>Boolean value indicating whether or not an update for this workshop file is available from Steam.</returns>
	Public Property UpdateAvailable As Boolean
		Get
			' Stored as integer 1 or 0; any stored value other than 1 reads as False.
			Return GetIntegerValue("UpdateAvailable").Equals(1)
		End Get
		Set(value As Boolean)
			SetValue("UpdateAvailable", IIf(value, 1, 0))
		End Set
	End Property

	''' <summary>
	''' Determines whether the workshop file represents a collection of workshop files.
	''' </summary>
	''' <value>Boolean value indicating whether or not the workshop file represents a collection of workshop files.</value>
	''' <returns>Boolean value indicating whether or not the workshop file represents a collection of workshop files.</returns>
	Public Property IsCollection As Boolean
		Get
			Return GetIntegerValue("IsCollection").Equals(1)
		End Get
		Set(value As Boolean)
			SetValue("IsCollection", IIf(value, 1, 0))
		End Set
	End Property

#End Region

#Region "Methods"

	''' <summary>
	''' FileDetails must be a JSON object with "preview_url" and "title" keys. A missing key throws
	''' KeyNotFoundException, and JSON that is not an object fails the Dictionary assignment. Author
	''' and rating fields stay empty because they are not read from the details.
	''' </summary>
	Public Function GetWorkshopItem() As WorkshopItem
		Dim serializer = New JavaScriptSerializer
		Dim fileDetailsDictionary As Dictionary(Of String, Object) = serializer.DeserializeObject(FileDetails)
		Return New WorkshopItem With {
			.FileId = FileId, .Url = $"http://steamcommunity.com/sharedfiles/filedetails/?id={FileId}",
			.PreviewImage = CType(fileDetailsDictionary.Item("preview_url"), String),
			.Title = CType(fileDetailsDictionary.Item("title"), String),
			.RatingImage = String.Empty, .Author = String.Empty, .AuthorUrl = String.Empty}
	End Function

	''' <summary>
	''' InstallDate should be refreshed when saving changes.
	''' </summary>
	''' <returns>Boolean value that will be used to determine if the ServiceWorkshopFile should be saved.</returns>
	Protected Overrides Function PreSave() As Boolean
		' The date is stored in UTC, so readers of InstallDate must convert it for local display.
		If RowStatus = RowStatus.[New] Then SetValue("InstallDate", DateTime.Now.ToUniversalTime)
		Return MyBase.PreSave()
	End Function

	''' <summary>
	''' Returns information about the specific workshop files linked to a service.
	''' </summary>
	''' <param name="serviceId">Id of service to load information for.</param>
	''' <returns>ObjectList of created ServiceWorkshopFile objects.</returns>
	Public Shared Function GetServiceFileIds(serviceId As Integer) As ObjectList

		Dim whereList As New WhereList
		whereList.Add("ServiceId", serviceId)

		' Each call runs a fresh query, because EnableCacheForObjectList is False.
		Return New ServiceWorkshopFile().GetObjectList(whereList)

	End Function


	''' <summary>
	''' Returns information about the workshop files linked to a service AND included in the collectionId.
	''' </summary>
	''' <param name="serviceId">Id of service to load information for.</param>
	''' <param name="collectionId">Id of collection to load information for.</param>
	''' <returns>ObjectList of matching ServiceWorkshopFile objects.</returns>
	Public Shared Function GetCollectionFileIds(serviceId As Integer, collectionId As UInt64) As ObjectList

		Dim whereList As New WhereList
		whereList.Add("ServiceId", serviceId)
		' With collectionId 0 this matches the rows whose CollectionId is 0, meaning files that
		' are not part of a collection.
		whereList.Add("ParentCollectionId", collectionId)

		Return New ServiceWorkshopFile().GetObjectList(whereList)

	End Function

#End Region

End Class
End Namespace
