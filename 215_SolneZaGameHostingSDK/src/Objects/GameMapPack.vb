Imports System.Web
Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects

Namespace Objects
    ''' <summary>
    ''' Represents a GameMapPack object.
    ''' </summary>
    Public Class GameMapPack
        Inherits ObjectBase

        ''' <summary>
        ''' Creates a new instance of the GameMapPack class.
        ''' </summary>
        Public Sub New()
            ' Turns on list caching for this type, which GetMapPacks uses through GetObjectList.
            MyBase.EnableCacheForObjectList = True

            MyBase.TableName = "pelvoTo_GameMapPacks"
            ' A map pack row is identified by the pair of GameId and MapPackId.
            MyBase.KeyColumns = "GameId,MapPackId".Split(",".ToCharArray())
            ' -1 marks both keys as unset. These values go through SetValue directly, so the check
            ' in MapPackId does not apply to them.
            MyBase.SetValue("GameId", -1)
            MyBase.SetValue("MapPackId", -1)

            Me.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Creates a new instance of the GameMapPack class for the specified game and map pack IDs
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <param name="mapPackId">Map pack ID</param>
        Public Sub New(ByVal gameId As Integer, ByVal mapPackId As Integer)
            Me.New()

            MyBase.SetValue("GameId", gameId)
            MyBase.SetValue("MapPackId", mapPackId)

            ' The keys are checked before the lookup, and a missing row throws instead of
            ' returning an empty map pack.
            Me.ValidateKeys()

            If Not Me.Find() Then
                Throw New Exception(GameHosting.SDK.Resources.Objects.GameMapPack.Message_NotFoundFormat(gameId, mapPackId))
            End If
        End Sub

        ''' <summary>
        ''' Gets or sets the game ID
        ''' </summary>
        ''' <value>Game ID</value>
        ''' <returns>Game ID</returns>
        Public Property GameId() As Integer
            Get
                Return MyBase.GetIntegerValue("GameId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GameHosting.SDK.Resources.Objects.Game.Validator_GameId)
                End If

                MyBase.SetValue("GameId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the map pack ID
        ''' </summary>
        ''' <value>Map pack ID</value>
        ''' <returns>Map pack ID</returns>
        Public Property MapPackId() As Integer
            Get
                Return MyBase.GetIntegerValue("MapPackId")
            End Get
            Set(ByVal value As Integer)
                ' MapPackId must be at least 1 when set through this property.
                If value < 1 Then
                    Throw New ArgumentOutOfRangeException(GameHosting.SDK.Resources.Objects.GameMapPack.Validator_MapPackId)
                End If

                MyBase.SetValue("MapPackId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the map pack name
        ''' </summary>
        ''' <value>Map pack name</value>
        ''' <returns>Map pack name</returns>
        Public Property Name() As String
            Get
                Return MyBase.GetStringValue("Name")
            End Get
            Set(ByVal value As String)
                ' A name is required: null and empty throw, but a name of only spaces passes. File
                ' below follows the same rule.
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException(GameHosting.SDK.Resources.Objects.GameMapPack.Validator_Name)
                End If

                MyBase.SetValue("Name", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the map pack comments
        ''' </summary>
        ''' <value>Comments</value>
        ''' <returns>Comments</returns>
        Public Property Comments() As String
            Get
                Return MyBase.GetStringValue("Comments")
            End Get
            Set(ByVal value As String)
                ' Null is stored as an empty string, so the column is always filled.
                If value Is Nothing Then value = String.Empty
                MyBase.SetValue("Comments", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the map pack type
        ''' </summary>
        ''' <value>Map pack type</value>
        ''' <returns>Map pack type</returns>
        Public Property MapPackType() As MapPackType
            Get
                ' A missing value reads as type 1. The integer is cast without checking, so a
                ' number with no named member comes through unchanged.
                Return CType(MyBase.GetIntegerValue("MapPackType", 1), MapPackType)
            End Get
            Set(ByVal value As MapPackType)
                MyBase.SetValue("MapPackType", CInt(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the map pack file
        ''' </summary>
        ''' <value>Map pack file</value>
        ''' <returns>Map pack file</returns>
        Public Property File() As String
            Get
                Return MyBase.GetStringValue("File")
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException(GameHosting.SDK.Resources.Objects.GameMapPack.Validator_File)
                End If

                MyBase.SetValue("File", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the directory where the files should be copied if extracting is disabled
        ''' </summary>
        ''' <returns>Directory to copy files to</returns>
        ''' <value>Directory to copy files to</value>
        Public Property CopyPath() As String
            Get
                Return MyBase.GetStringValue("CopyPath")
            End Get
            Set(ByVal value As String)
                ' Null is stored as an empty string. The summary ties this path to ExtractFiles
                ' being off.
                If value Is Nothing Then value = String.Empty
                MyBase.SetValue("CopyPath", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value indicating whether or not the files should be extracted from the zip archive.
        ''' </summary>
        ''' <value><c>True</c> if [extract files]; otherwise, <c>false</c>.</value>
        ''' <returns><c>True</c> if [extract files]; otherwise, <c>false</c>.</returns>
        Public Property ExtractFiles() As Boolean
            Get
                ' Stored as an integer, and only 1 reads as True, meaning extract the files.
                Return MyBase.GetIntegerValue("ExtractFiles").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("ExtractFiles", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets the selected map pack from the Query String
        ''' </summary>
        ''' <returns>GameMapPack</returns>
        Public Shared Shadows Function GetSelectedMapPack() As GameMapPack
            ' The map pack is cached for the page load under "GameMapPack". A Nothing result is
            ' not cached, so later calls in the request read the query string again.
            With Utility.PageLoadVariables
                If .Item("GameMapPack") Is Nothing Then
                    Dim cgid As String = HttpContext.Current.Request.QueryString("cgid")
                    Dim packid As String = HttpContext.Current.Request.QueryString("packid")

                    ' The cgid can be selected by the CGID switcher
                    If cgid Is Nothing AndAlso Not Game.GetSelectedGame() Is Nothing Then
                        cgid = CType(IIf(Game.GetSelectedGame().MapPacksTemplate = 0, Game.GetSelectedGame().GameId, Game.GetSelectedGame().MapPacksTemplate), String)
                    End If

                    ' A missing or non-numeric value returns Nothing. Unlike GetSelectedLink, a
                    ' cgid of zero or below is not filtered here and is passed to the constructor,
                    ' where a row that does not exist throws.
                    If Not cgid Is Nothing AndAlso Not packid Is Nothing AndAlso IsNumeric(cgid) AndAlso IsNumeric(packid) Then
                        .Item("GameMapPack") = New GameMapPack(CType(cgid, Integer), CType(packid, Integer))
                        Return CType(.Item("GameMapPack"), GameMapPack)
                    Else
                        Return Nothing
                    End If
                Else
                    Return CType(.Item("GameMapPack"), GameMapPack)
                End If
            End With
        End Function

        ''' <summary>
        ''' Gets the collection of map packs for the specified game ID
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <returns>Collection of map packs</returns>
        Public Shared Function GetMapPacks(ByVal gameId As Integer) As ObjectList
            Dim w As New WhereList()
            w.Add("GameId", gameId)

            Dim list As New ObjectList()
            ' Returns every map pack of the game, through the list cache turned on in New.
            list = New GameMapPack().GetObjectList(w)
            Return list
        End Function
    End Class
End Namespace
