' Maps one row of the GameUpdates table, keyed by GameId and UpdateId, onto typed properties. It
' also holds the rules for deleting an update and for deciding who may use it. Flags are stored as
' 1/0 integers, and null strings become empty strings. The script list is loaded from GameScript
' on first use. Shared helpers query updates by game, the default-install update of a game or its
' template game, and the update selected in the current web request; that last one is cached in
' the page-load variables.
Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security

Namespace Objects
    ''' <summary>
    ''' Represents a game update or template.
    ''' </summary>
    Public Class GameUpdate
        Inherits ObjectBase

        ''' <summary>
        ''' Both keys start at -1, so ValidateKeys rejects the object until real positive ids are
        ''' set. The AdvancedSort entries give the ordering group, then view order, then name.
        ''' </summary>
        Public Sub New()
            TableName = "GameUpdates"
            KeyColumns = "GameId,UpdateId".Split(",")
            SetValue("GameId", -1)
            SetValue("UpdateId", -1)
            AdvancedSort.Add("GroupName")
            AdvancedSort.Add("ViewOrder")
            AdvancedSort.Add("UpdateName")
            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Find a specific game update.
        ''' </summary>
        ''' <param name="gameId">Game Id</param>
        ''' <param name="updateId">Update Id</param>
        Public Sub New(gameId As Integer, updateId As Integer)
            ' The keys must be set before ValidateKeys runs, and both checks must run before Find
            ' loads the row. Ids of zero or less throw ArgumentOutOfRangeException, and a missing
            ' row throws the not-found message, so a constructed instance always holds a stored
            ' row.
            Me.New()
            SetValue("GameId", gameId)
            SetValue("UpdateId", updateId)

            ValidateKeys()

            If Not Find() Then
                Throw New Exception(Resources.Objects.GameUpdate.Message_NotFoundFormat(gameId, updateId))
            End If
        End Sub

        ''' <summary>
        ''' Game Id
        ''' </summary>
        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException(NameOf(value))
                SetValue("GameId", value)
            End Set
        End Property

        ''' <summary>
        ''' Update Id
        ''' </summary>
        Public Property UpdateId As Integer
            Get
                Return GetIntegerValue("UpdateId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException(NameOf(value))
                SetValue("UpdateId", value)
            End Set
        End Property


        ''' <summary>
        ''' Update Name
        ''' </summary>
        Public Property Name As String
            Get
                Return GetStringValue("UpdateName")
            End Get
            Set(value As String)
                ' Unlike the other text properties, the name may not be empty, and an empty string
                ' is rejected just like Nothing.
                If String.IsNullOrEmpty(value) Then Throw New ArgumentNullException(NameOf(value))
                SetValue("UpdateName", value)
            End Set
        End Property

        ''' <summary>
        ''' Update Image Url
        ''' </summary>
        Public Property ImageUrl As String
            Get
                Return GetStringValue("ImageUrl")
            End Get
            Set(value As String)
                ' Nothing and "" are both stored as an empty string, so the column never receives
                ' a null from this setter.
                If String.IsNullOrEmpty(value) Then value = String.Empty
                SetValue("ImageUrl", value)
            End Set
        End Property

        ''' <summary>
        ''' Update Group Name
        ''' </summary>
        Public Property GroupName As String
            Get
                Return GetStringValue("GroupName")
            End Get
            Set(value As String)
                if value Is Nothing then value = String.Empty
                SetValue("GroupName", value)
            End Set
        End Property

        ''' <summary>
        ''' Update Comments
        ''' </summary>
        Public Property Comments As String
            Get
                Return GetStringValue("Comments")
            End Get
            Set(value As String)
                if value Is Nothing then value = String.Empty
                SetValue("Comments", value)
            End Set
        End Property

        ''' <summary>
        ''' Default Install
        ''' </summary>
        Public Property DefaultInstall As Boolean
            Get
                ' Only a stored 1 reads as True. With 0 passed as the default, a stored 2 or a
                ' missing value both read as False. The setter only ever writes 1 or 0.
                Return GetIntegerValue("DefaultInstall", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("DefaultInstall", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' User Access
        ''' </summary>
        Public Property UserAccess As Boolean
            Get
                Return GetIntegerValue("UserAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("UserAccess", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Reseller Access
        ''' </summary>
        Public Property ResellerAccess As Boolean
            Get
                Return GetIntegerValue("ResellerAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ResellerAccess", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Sub Admin Access
        ''' </summary>
        Public Property SubAdminAccess As Boolean
            Get
                Return GetIntegerValue("SubAdminAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("SubAdminAccess", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Whether the update is re-installable
        ''' </summary>
        Public Property Reinstallable As Boolean
            Get
                Return GetIntegerValue("Reinstallable", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("Reinstallable", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Update zip file name for Windows from the extraction directory
        ''' </summary>
        Public Property WindowsFileName As String
            Get
                Return GetStringValue("WindowsFileName")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("WindowsFileName", value)
            End Set
        End Property


        ''' <summary>
        ''' Update zip file name for Linux from the extraction directory
        ''' </summary>
        Public Property LinuxFileName As String
            Get
                Return GetStringValue("LinuxFileName")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("LinuxFileName", value)
            End Set
        End Property

        ''' <summary>
        ''' This value is kept in CustomFields rather than through SetValue. PreDelete compares it
        ''' against each service's InstalledUpdate.
        ''' </summary>
        Public Property UniqueUpdateId As String
            Get
                Return CustomFields("UniqueUpdateId")
            End Get
            Set(value As String)
                CustomFields("UniqueUpdateId") = value
            End Set
        End Property


        Public Property ExtractPath As String
            Get
                Return GetStringValue("ExtractPath")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("ExtractPath", value)
            End Set
        End Property

        Private _myScripts As ObjectList

        ''' <summary>
        ''' Update Scripts
        ''' </summary>
        Public ReadOnly Property Scripts As ObjectList
            Get
                ' The scripts are loaded once per instance. Changing GameId or UpdateId after the
                ' first read does not reload them.
                If _myScripts Is Nothing Then
                    _myScripts = GameScript.GetUpdateScripts(GameId, UpdateId)
                End If
                Return _myScripts
            End Get
        End Property

        Public Property ViewOrder As Integer
            Get
                Return GetIntegerValue("ViewOrder", 0)
            End Get
            Set(value As Integer)
                SetValue("ViewOrder", value)
            End Set
        End Property

        ''' <summary>
        ''' Ensure the key values are what we expect.
        ''' </summary>
        Protected Overrides Sub ValidateKeys()
            ' Both keys must be positive. The -1 defaults from the parameterless constructor fail
            ' here.
            If GameId <= 0 Then Throw New ArgumentOutOfRangeException(NameOf(GameId))
            If UpdateId <= 0 Then Throw New ArgumentOutOfRangeException(NameOf(UpdateId))
        End Sub

        Protected Overrides Function PreDelete() As Boolean
            ' An update with neither a Windows nor a Linux file name skips the service scan and
            ' goes straight to the base delete checks.
            If WindowsFileName = String.Empty And LinuxFileName = String.Empty Then GoTo AllowDeleting

            ' Every service is scanned. Deletion is refused if any service reports this update's
            ' UniqueUpdateId as its installed update, and services with no installed update are
            ' ignored.
            Dim allServices As ObjectList = Service.GetServices()
            For Each currentService As Service In allServices
                If Not String.IsNullOrEmpty(currentService.InstalledUpdate) Then
                    If currentService.InstalledUpdate = UniqueUpdateId Then
                        Throw New Exception(Resources.Objects.GameUpdate.Message_UpdateIsInstalledCantDelete, Nothing)
                    End If
                End If
            Next
            AllowDeleting:
            ' The base class still gets the final say after the installed-update check has passed.
            Return MyBase.PreDelete()
        End Function

        ''' <summary>
        ''' Return whether or not the current user has access to this update.
        ''' </summary>
        ''' <param name="service"></param>
        ''' <returns></returns>
        Public Function CurrentUserHasPermission(service As Service) As Boolean
            ' This resolves the session user and delegates to UserHasPermission, so both paths
            ' share the same role rules.
            Return UserHasPermission(Session.GetCurrentUser(), service)
        End Function

        ''' <summary>
        ''' Return whether or not the specified user has access to this update.
        ''' </summary>
        ''' <param name="user"></param>
        ''' <param name="service"></param>
        ''' <returns></returns>
        Public Function UserHasPermission(user As User, service As Service) As Boolean
            ' Admins always have access. A sub-admin whose OwnerId is 2 is checked against
            ' SubAdminAccess. Other sub-admins and plain users are checked against UserAccess.
            Select Case user.UserType
                Case UserType.Admin
                    Return True
                Case UserType.SubAdmin
                    If user.OwnerId = 2 Then
                        Return SubAdminAccess
                    Else
                        Return UserAccess
                    End If
                Case UserType.SubAdmin
                    If SecurityManager.UserHasPermission(user, "UserPackages", SolneZa.Interfaces.Security.AccessRight.FullControl) Then
                        If Utility.IsWebEnvironment() Then
                            Dim selectedService = Service.GetSelectedService()
                            If Not selectedService Is Nothing Then
                                If service.UserPackageId = 0 Then Return UserAccess
                                Return ResellerAccess
                            End If
                        End If
                        'outside web env or no selected service
                        Return ResellerAccess
                    End If
                    Return UserAccess
                Case UserType.User
                    Return UserAccess
            End Select
            ' Any user type not matched above is denied.
            Return False
        End Function

        ''' <summary>
        ''' Return a list of updates for the specified game.
        ''' </summary>
        ''' <param name="gameId">Game Id</param>
        Public Shared Function GetUpdates(gameId As Integer) As ObjectList
            ' Only the GameId filter is applied, so every update of that game is returned.
            Dim criteria = New WhereList From {
                {"GameId", gameId}
            }

            Dim list As New ObjectList
            Return New GameUpdate().GetObjectList(criteria)
        End Function

        ''' <summary>
        ''' Return a list of all updates.
        ''' </summary>
        Public Shared Function GetAllUpdates() As ObjectList
            ' An empty WhereList applies no filter, so every update row is returned.
            Dim criteria = New WhereList

            Dim list As New ObjectList
            Return New GameUpdate().GetObjectList(criteria)
        End Function

        Public Shared Function GetDefaultUpdate(game As Game) As GameUpdate
            Dim criteria = New WhereList
            ' A game that points at an updates template reads its updates from the template game.
            ' For example, game 7 with UpdatesTemplate 3 is searched with GameId 3, and a template
            ' value of 0 uses game 7 itself.
            If game.UpdatesTemplate = 0 Then
                criteria.Add("GameId", game.GameId)
            Else
                criteria.Add("GameId", game.UpdatesTemplate)
            End If
            criteria.Add("DefaultInstall", 1)
            Dim list As New ObjectList
            list = New GameUpdate().GetObjectList(criteria)
            ' The first matching DefaultInstall=1 row is returned, or Nothing when the game has
            ' none.
            If list.Count > 0 Then
                Return list.Item(0)
            Else
                Return Nothing
            End If
        End Function

        Public Shared Function GetSelectedUpdate() As GameUpdate
            Dim pageVars = Utility.PageLoadVariables
            ' The result is cached in the page-load variables, so later calls in the same load
            ' reuse the instance. A Nothing result is not cached and is recomputed on each call.
            If pageVars("SelectedGameUpdate") Is Nothing Then
                Dim gameIdText = HttpContext.Current.Request.QueryString("GameId")
                Dim updateIdText = HttpContext.Current.Request.QueryString("UpdateId")

                ' Without a GameId in the query string, the selected game supplies it, or the
                ' game's updates template when one is set. This mirrors GetDefaultUpdate.
                If gameIdText Is Nothing AndAlso Not Game.GetSelectedGame() Is Nothing Then _
                    gameIdText = IIf(Game.GetSelectedGame.UpdatesTemplate = 0, Game.GetSelectedGame.GameId, Game.GetSelectedGame.UpdatesTemplate)

                ' Both ids must be present and numeric. Otherwise the method returns Nothing
                ' instead of throwing.
                If gameIdText IsNot Nothing AndAlso updateIdText IsNot Nothing AndAlso IsNumeric(gameIdText) AndAlso IsNumeric(
                    updateIdText) Then
                    ' The query-string text is converted to Integer for the finding constructor.
                    ' An id of zero or less, or a row that does not exist, throws here rather than
                    ' returning Nothing.
                    pageVars("SelectedGameUpdate") = New GameUpdate(gameIdText, updateIdText)
                    Return pageVars("SelectedGameUpdate")
                Else
                    Return Nothing
                End If
            Else
                Return pageVars("SelectedGameUpdate")
            End If
        End Function
    End Class
End Namespace
