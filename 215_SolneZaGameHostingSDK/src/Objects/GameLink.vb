Imports System.Web
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Web
Imports SolneZa.Interfaces.Database

Namespace Objects
    ''' <summary>
    ''' Represents a GameLink object.
    ''' </summary>
    Public Class GameLink
        Inherits ObjectBase

        ''' <summary>
        ''' Creates a new instance of the GameLink class.
        ''' </summary>
        Public Sub New()
            ' Turns on AppData for this type; GetLinks reads ExcludedContainers through it.
            MyBase.UseApplicationDataField = True

            MyBase.TableName = "pelvoTo_GameLinks"
            MyBase.KeyColumns = "GameId,LinkId".Split(",".ToCharArray())

            MyBase.SetValue("GameId", -1)
            MyBase.SetValue("LinkId", -1)
            ' A ModId of 0 marks a game-level link. GetLinks asks for ModId 0 and GetAllModLinks
            ' for every other value.
            MyBase.SetValue("ModId", 0)
            MyBase.SetValue("ViewOrder", 0)
            ' Link lists are ordered by ViewOrder, so changing ViewOrder changes the display
            ' order.
            MyBase.AdvancedSort.Add("ViewOrder")

            Me.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Creates a new instance of the GameLink class for the specified game and link IDs
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <param name="gameLinkId">Game link ID</param>
        Public Sub New(ByVal gameId As Integer, ByVal gameLinkId As Integer)
            Me.New()

            MyBase.SetValue("GameId", gameId)
            MyBase.SetValue("LinkId", gameLinkId)

            ' The keys are checked before the lookup, and a missing row throws instead of
            ' returning an empty link.
            Me.ValidateKeys()

            If Not Me.Find() Then
                Throw New Exception(GameHosting.SDK.Resources.Objects.GameLink.Message_NotFoundFormat(gameId, gameLinkId))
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
        ''' Gets or sets the link ID
        ''' </summary>
        ''' <value>Link ID</value>
        ''' <returns>Link ID</returns>
        Public Property LinkId() As Integer
            Get
                Return MyBase.GetIntegerValue("LinkId")
            End Get
            Set(ByVal value As Integer)
                ' LinkId must be at least 1. The -1 set in New goes through SetValue directly and
                ' skips this check.
                If value < 1 Then
                    Throw New ArgumentOutOfRangeException(GameHosting.SDK.Resources.Objects.GameLink.Message_LinkId)
                End If
                MyBase.SetValue("LinkId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the mod ID
        ''' </summary>
        ''' <value>Mod</value>
        ''' <returns>Mod</returns>
        Public Property ModId() As Integer
            Get
                Return MyBase.GetIntegerValue("ModId")
            End Get
            Set(ByVal value As Integer)
                ' 0 is allowed here because it means a game-level link; negative values are
                ' rejected.
                If value < 0 Then
                    Throw New ArgumentOutOfRangeException(GameHosting.SDK.Resources.Objects.GameLink.Message_ModId)
                End If
                MyBase.SetValue("ModId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the category ID
        ''' </summary>
        ''' <value>Category</value>
        ''' <returns>Category</returns>
        Public Property CategoryId() As Integer
            Get
                Return MyBase.GetIntegerValue("CategoryId")
            End Get
            Set(ByVal value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException(GameHosting.SDK.Resources.Objects.GameLink.Validator_CategoryId)
                End If

                MyBase.SetValue("CategoryId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the URL of the link
        ''' </summary>
        ''' <value>URL</value>
        ''' <returns>URL</returns>
        Public Property Url() As String
            Get
                Return MyBase.GetStringValue("Url")
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException(GameHosting.SDK.Resources.Objects.GameLink.Validator_URL)
                End If

                MyBase.SetValue("Url", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the style for the link
        ''' </summary>
        ''' <value>Style</value>
        ''' <returns>Style</returns>
        Public Property Style() As String
            Get
                ' Style is kept in CustomFields rather than in its own column. A missing or null
                ' value reads as an empty string.
                Dim styleValue As String = CType(MyBase.CustomFields("Style"), String)

                If String.IsNullOrEmpty(styleValue) Then
                    Return String.Empty
                Else
                    Return styleValue
                End If
            End Get
            Set(ByVal value As String)
                ' Null is stored as an empty string, which matches what the getter returns.
                If String.IsNullOrEmpty(value) Then value = String.Empty

                MyBase.CustomFields("Style") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the URL of the image
        ''' </summary>
        ''' <value>Image URL</value>
        ''' <returns>Image URL</returns>
        Public Property ImageUrl() As String
            Get
                Return MyBase.GetStringValue("ImageUrl")
            End Get
            Set(ByVal value As String)
                MyBase.SetValue("ImageUrl", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the link name
        ''' </summary>
        ''' <value>Link name</value>
        ''' <returns>Link name</returns>
        Public Property Name() As String
            Get
                Return MyBase.GetStringValue("Name")
            End Get
            Set(ByVal value As String)
                MyBase.SetValue("Name", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the description of the link
        ''' </summary>
        ''' <value>Description</value>
        ''' <returns>Description</returns>
        Public Property Description() As String
            Get
                Return MyBase.GetStringValue("Description")
            End Get
            Set(ByVal value As String)
                MyBase.SetValue("Description", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value that determines if the link is opened as a new page
        ''' </summary>
        ''' <value><c>True</c> if [new page]; otherwise, <c>false</c></value>
        ''' <returns><c>True</c> if [new page]; otherwise, <c>false</c></returns>
        Public Property NewPage() As Boolean
            Get
                ' The column is NewPageB, and only 1 reads as True. OpenInsidePanelB follows the
                ' same rule.
                Return MyBase.GetIntegerValue("NewPageB").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("NewPageB", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets a value that determines if the link opens inside the game panel
        ''' </summary>
        ''' <value><c>True</c> if [open inside panel]; otherwise, <c>false</c></value>
        ''' <returns><c>True</c> if [open inside panel]; otherwise, <c>false</c></returns>
        Public Property OpenInsidePanel() As Boolean
            Get
                Return MyBase.GetIntegerValue("OpenInsidePanelB").Equals(1)
            End Get
            Set(ByVal value As Boolean)
                MyBase.SetValue("OpenInsidePanelB", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the order in which this link is displayed
        ''' </summary>
        ''' <value>View order</value>
        ''' <returns>View order</returns>
        Public Property ViewOrder() As Integer
            Get
                ' A missing ViewOrder reads as 0, the same value New sets.
                Return MyBase.GetIntegerValue("ViewOrder", 0)
            End Get
            Set(ByVal value As Integer)
                MyBase.SetValue("ViewOrder", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets the collection of links for the specified game ID
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <returns>Collection of links</returns>
        Public Shared Function GetLinks(ByVal gameId As Integer) As ObjectList
            ' Outside a web request, and on any path that contains none of "clientgames",
            ' "clientquery" or "feeds", shared links are added. On those three paths only the
            ' game's own links are returned. IndexOf here is case-sensitive.
            If Not SolneZa.SDK.Utility.IsWebEnvironment OrElse (HttpContext.Current.Request.Path.IndexOf("clientgames") = -1 AndAlso HttpContext.Current.Request.Path.IndexOf("clientquery") = -1 AndAlso HttpContext.Current.Request.Path.IndexOf("feeds") = -1) Then
                Dim w As New WhereList()
                ' Rows with GameId 0 are shared links that can apply to any game.
                w.Add("GameId", ColumnOperator.[In], New Integer() {gameId, 0})
                w.Add("ModId", 0)

                Dim list As ObjectList = New GameLink().GetObjectList(w)

                ' The loop runs backwards so that RemoveAt does not shift rows that have not been
                ' visited yet.
                For i As Integer = list.Count - 1 To 0 Step -1
                    Dim link As GameLink = DirectCast(list(i), GameLink)

                    ' ExcludedContainers is a comma-separated list of game IDs. A shared link is
                    ' kept only when this gameId appears in it; a list that is exactly "0" keeps
                    ' the link for every game. For example, "3,7" keeps the link for game 7 and
                    ' drops it for game 5. Entries are compared as exact strings, so " 7" does not
                    ' match 7.
                    If link.GameId = 0 AndAlso Not link.AppData("ExcludedContainers") Is Nothing Then
                        Dim cgids() As String = CType(link.AppData("ExcludedContainers"), String).Split(","c)

                        If cgids.Length <> 1 OrElse cgids(0) <> "0" Then
                            If Array.IndexOf(cgids, CStr(gameId)) = -1 Then
                                list.RemoveAt(i)
                            End If
                        End If
                    End If
                Next

                Return list
            End If
            Dim query As New WhereList()
            query.Add("GameId", gameId)
            query.Add("ModId", 0)

            Dim linkList As New ObjectList()
            linkList = New GameLink().GetObjectList(query)

            Return linkList
        End Function

        ''' <summary>
        ''' Gets the collection of links for the specified mods
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <param name="modIds">Mods</param>
        ''' <returns>Collection of links</returns>
        Public Shared Function GetModLinks(ByVal gameId As Integer, ByVal modIds() As Integer) As ObjectList
            Dim w As New WhereList()
            w.Add("GameId", gameId)
            ' Only links for the listed mods of this game are returned.
            w.Add("ModId", ColumnOperator.[In], modIds)

            Dim list As New ObjectList()
            list = New GameLink().GetObjectList(w)
            Return list
        End Function

        ''' <summary>
        ''' Gets the collection for links for all mods
        ''' </summary>
        ''' <param name="gameId">Game ID</param>
        ''' <returns>Collection of links</returns>
        Public Shared Function GetAllModLinks(ByVal gameId As Integer) As ObjectList
            Dim w As New WhereList()
            w.Add("GameId", gameId)
            ' Returns every mod-level link of the game, that is every ModId other than 0.
            w.Add("ModId", ColumnOperator.Different, 0)

            Dim list As New ObjectList()
            list = New GameLink().GetObjectList(w)

            Return list
        End Function

        ''' <summary>
        ''' Gets the selected link from the Query String
        ''' </summary>
        ''' <returns>GameLink</returns>
        Public Shared Shadows Function GetSelectedLink() As GameLink
            ' The link is cached for the page load under "GameLink". A Nothing result is not
            ' cached, so later calls in the request read the query string again.
            With SolneZa.SDK.Utility.PageLoadVariables
                If .Item("GameLink") Is Nothing Then
                    Dim cgid As String = HttpContext.Current.Request.QueryString("cgid")
                    Dim linkid As String = HttpContext.Current.Request.QueryString("linkid")

                    ' The cgid can be selected by the CGID switcher
                    If cgid Is Nothing AndAlso Not Game.GetSelectedGame() Is Nothing Then
                        ' When LinksTemplate is 0 the game's own links are used; otherwise the
                        ' links of the template game are used.
                        cgid = CType(IIf(Game.GetSelectedGame().LinksTemplate = 0, Game.GetSelectedGame().GameId, Game.GetSelectedGame().LinksTemplate), String)
                    End If

                    ' cgid must also be positive, so shared links with GameId 0 are never selected
                    ' from the query string. A numeric pair with no matching row throws from the
                    ' constructor.
                    If Not cgid Is Nothing AndAlso Not linkid Is Nothing AndAlso IsNumeric(cgid) AndAlso IsNumeric(linkid) AndAlso CType(cgid, Integer) > 0 Then
                        .Item("GameLink") = New GameLink(CType(cgid, Integer), CType(linkid, Integer))
                        Return CType(.Item("GameLink"), GameLink)
                    Else
                        Return Nothing
                    End If
                Else
                    Return CType(.Item("GameLink"), GameLink)
                End If
            End With
        End Function

        ''' <summary>
        ''' Indicates whether or not the current user has permission to view the link
        ''' </summary>
        ''' <param name="server">Server</param>
        ''' <param name="service">Service</param>
        ''' <returns><c>True</c> if has permission, <c>false</c> otherwise</returns>
        Public Function CurrentUserHasPermission(ByVal server As SolneZa.SDK.Objects.Server, ByVal service As Service) As Boolean
            ' This expects a signed-in user. Only sub-users are checked; every other user is
            ' always allowed.
            Dim user As User = Session.GetCurrentUser()

            If user.IsSubUser Then
                ' The permission name is built from both GameId and LinkId, so access is granted
                ' per link and per game on the given service.
                Return service.GetPermission(String.Format(Constants.Permissions.LinkFormat, Me.GameId, Me.LinkId), user.UserId).SubUserAccess
            Else
                Return True
            End If
        End Function

        Protected Overrides Sub PostSave()
            MyBase.PostSave()
            ' The "links" cache is cleared after every save and every delete, so cached link lists
            ' do not keep stale rows.
            Cache.ClearCache("links")
        End Sub

        Protected Overrides Sub PostDelete()
            MyBase.PostDelete()
            Cache.ClearCache("links")
        End Sub
    End Class
End Namespace
