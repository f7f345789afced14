' Maps game mods and game packages onto database rows through ObjectBase, where properties read
' and write values by column name and most boolean flags are stored as the integers 1 or 0.
' GameMod keeps its file edit rules as arrays of GameModAddLine and GameModRemoveLine, and its
' dependency lists as integer arrays. Each of these arrays is parsed lazily from an XML text
' column on first read and then cached in a private field. The edit-rule arrays are written back
' to their columns only in PreSave, while the dependency setters write their column at once.
' Deleting a mod first checks installed services for use, then asks the base class, and only then
' removes the mod's scripts and config files. GamePackage stores its id lists as comma-joined
' strings and keeps its service limit in application data instead of a column.
Imports System.IO
Imports System.Xml.Serialization
Imports SolneZa.SDK
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.Security
Imports SolneZa.Interfaces.Database
Imports System.ComponentModel
Imports SolneZa.SDK.Scheduling
Imports SolneZa.SDK.Web.References
Imports SolneZa.Interfaces.Web

Namespace Objects

    ''' <summary>
    ''' Defines a mod within SolneZa.
    ''' </summary>
    Public Class [GameMod]
        Inherits ObjectBase
        ' Members
        Private mAddLines() As GameModAddLine
        ''' <summary>
        ''' Nothing in these fields means the rules have not been loaded yet. The AddLines and
        ''' RemoveLines getters fill them from the XML columns on first read. PreSave serializes
        ''' them back only when they are not Nothing, so a mod whose rules were never touched keeps
        ''' its stored XML unchanged.
        ''' </summary>
        Private mRemoveLines() As GameModRemoveLine

        ''' <summary>
        ''' These child lists are fetched once per instance, using GameId and ModId as they are at
        ''' first access. PreDelete deletes through them, so the key values must already be final
        ''' when either list is first read.
        ''' </summary>
        Dim mScriptList As ObjectList
        Dim mConfigFileList As ObjectList

        ''' <summary>
        ''' Creates an instance of the GameMod object.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.EnableCacheForObjectList = True
            'Setup basic object info
            'Change mappings here
            Me.TableName = "ts_GameMods"
            ' The key is composite: a row is found by GameId and ModId together. Both start at -1,
            ' so a freshly built object fails ValidateKeys until real ids are assigned.
            Me.KeyColumns = "GameId|ModId".Split("|")
            SetValue("GameId", -1)
            SetValue("ModId", -1)
            Me.AdvancedSort.Add("GroupName")
            Me.AdvancedSort.Add("Name")

            ' Marks the object as not yet stored. The keyed constructor then calls Find to load an
            ' existing row into it.
            Me.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Creates an instance of the GameMod object.
        ''' </summary>
        Public Sub New(ByVal gameId As Integer, ByVal modId As Integer)
            ' Runs the default constructor first, so the table name, key columns and -1 defaults
            ' are in place before the given ids overwrite them.
            Me.New()
            SetValue("GameId", gameId)
            SetValue("ModId", modId)

            ' Rejects ids of zero or less before any lookup. For example, New GameMod(3, 0) throws
            ' ArgumentOutOfRangeException for ModId instead of giving the not-found message.
            ValidateKeys()

            ' A valid key with no matching row raises a plain Exception whose resource-formatted
            ' message carries both ids.
            If Not Find() Then
                Throw New Exception(SolneZa.GameHosting.SDK.Resources.Objects.GameMod.Message_NotFoundFormat(gameId, modId))
            End If
        End Sub

#Region " Object Properties "
        ''' <summary>
        ''' Gets/sets the game Id.
        ''' </summary>
        Public Property GameId() As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("GameId")
                End If
                SetValue("GameId", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets/sets the mod Id.
        ''' </summary>
        Public Property ModId() As Integer
            Get
                Return GetIntegerValue("ModId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("ModId")
                End If
                SetValue("ModId", value)
            End Set
        End Property

        Public Property ImageUrl() As String
            Get
                Return GetStringValue("ImageUrl")
            End Get
            Set(value As String)
                ' Null and empty input are both stored as String.Empty, so this column never
                ' receives Nothing from the setter.
                If String.IsNullOrEmpty(value) Then value = String.Empty
                SetValue("ImageUrl", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets/sets the mod name.
        ''' </summary>
        Public Property Name() As String
            Get
                Return GetStringValue("Name")
            End Get
            Set(value As String)
                ' Unlike the other text setters, Name refuses null or empty input with
                ' ArgumentNullException instead of storing an empty string.
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("Name")
                End If
                SetValue("Name", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets/sets the GroupName.
        ''' </summary>
        Public Property GroupName() As String
            Get
                Return GetStringValue("GroupName")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("GroupName", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets/sets the mod comments.
        ''' </summary>
        Public Property Comments() As String
            Get
                Return GetStringValue("Comments")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("Comments", value)
            End Set
        End Property

        Public Property HelpUrl() As String
            Get
                Return GetStringValue("HelpUrl")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("HelpUrl", value)
            End Set
        End Property

        Public Property HomePageUrl() As String
            Get
                Return GetStringValue("HomePageUrl")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("HomePageUrl", value)
            End Set
        End Property

        Public Property InstallType() As InstallType
            Get
                ' Reads the stored integer, defaulting to 0 when absent, and turns it into the
                ' enum through its text form with Enum.Parse. The setter stores the numeric value,
                ' so the two round-trip.
                Return [Enum].Parse(GetType(InstallType), GetIntegerValue("InstallType", 0).ToString)
            End Get
            Set(value As InstallType)
                SetValue("InstallType", CInt(value))
            End Set
        End Property

        Public Property Uninstallable As Boolean
            Get
                ' The flag is stored as an integer and only 1 reads as True. A value of 0, a
                ' missing value, or any other number such as 2 reads as False; the setter writes 1
                ' or 0.
                Return GetIntegerValue("Uninstallable", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("Uninstallable", IIf(value = True, 1, 0))
            End Set
        End Property

        Public Property UserAccess As Boolean
            Get
                Return GetIntegerValue("UserAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("UserAccess", IIf(value = True, 1, 0))
            End Set
        End Property

        Public Property ResellerAccess As Boolean
            Get
                Return GetIntegerValue("ResellerAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ResellerAccess", IIf(value = True, 1, 0))
            End Set
        End Property

        Public Property SubAdminAccess As Boolean
            Get
                Return GetIntegerValue("SubAdminAccess", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("SubAdminAccess", IIf(value = True, 1, 0))
            End Set
        End Property

        Public Property WindowsFileName() As String
            Get
                Return GetStringValue("WindowsFileName")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("WindowsFileName", value)
            End Set
        End Property

        Public Property LinuxFileName() As String
            Get
                Return GetStringValue("LinuxFileName")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("LinuxFileName", value)
            End Set
        End Property

        Public Property UniqueModId() As String
            Get
                ' This value lives in CustomFields rather than a named column. PreDelete compares
                ' it with each service's InstalledMods list to decide whether the mod is in use.
                Return CustomFields("UniqueModId")
            End Get
            Set(value As String)
                CustomFields("UniqueModId") = value
            End Set
        End Property

        Public Property AddLines() As GameModAddLine()
            Get
                ' After the first read, the cached array is returned even if the XMLInstallLines
                ' column is changed later through another path.
                If (mAddLines Is Nothing) Then
                    Dim mods = Me.GetStringValue("XMLInstallLines")
                    If (String.IsNullOrEmpty(mods)) Then
                        ' An empty or missing column gives a zero-length array rather than
                        ' Nothing, so callers can loop over it without a null check.
                        ReDim mAddLines(-1)
                    Else
                        ' Deserializes the stored XML into a GameModAddLine array. PreSave writes
                        ' the same array type back with ObjectToXml, so the two stay in the same
                        ' shape.
                        mAddLines = ObjectXml.XmlToObject(mods, GetType(GameModAddLine()))
                    End If
                End If
                Return mAddLines

            End Get
            Set(value As GameModAddLine())
                ' The setter only replaces the cached array; the XMLInstallLines column is updated
                ' in PreSave, so a change is not stored unless the object is saved. Passing
                ' Nothing yields an empty array, which PreSave then serializes as an empty list.
                If (value Is Nothing) Then
                    ReDim mAddLines(-1)
                Else
                    mAddLines = value

                End If
            End Set
        End Property

        Public Property RemoveLines() As GameModRemoveLine()
            Get
                ' Same lazy load as AddLines, reading from XMLRemoveLines and yielding a
                ' zero-length array when the column is empty.
                If (mRemoveLines Is Nothing) Then
                    Dim mods = Me.GetStringValue("XMLRemoveLines")
                    If (String.IsNullOrEmpty(mods)) Then
                        ReDim mRemoveLines(-1)
                    Else
                        mRemoveLines = ObjectXml.XmlToObject(mods, GetType(GameModRemoveLine()))
                    End If
                End If
                Return mRemoveLines

            End Get
            Set(value As GameModRemoveLine())
                ' As with AddLines, only the cache changes here; PreSave writes XMLRemoveLines.
                If (value Is Nothing) Then
                    ReDim mRemoveLines(-1)
                Else
                    mRemoveLines = value

                End If
            End Set
        End Property

        Public Property Version As Integer
            Get
                Return GetIntegerValue("Version")
            End Get
            Set(value As Integer)
                SetValue("Version", value)
            End Set
        End Property

        Public Property UpdateAlwaysVisible As Boolean
            Get
                ' Reads the value with no explicit default, and only a stored 1 counts as True.
                Return GetIntegerValue("UpdateAlwaysVisible") = 1
            End Get
            Set(value As Boolean)
                SetValue("UpdateAlwaysVisible", IIf(value = True, 1, 0))
            End Set
        End Property

        Public ReadOnly Property Scripts As ObjectList
            Get
                ' Loaded on first access using the ids current at that moment. Changing GameId or
                ' ModId afterwards does not reload this cached list.
                If mScriptList Is Nothing Then
                    mScriptList = GameScript.GetModScripts(Me.GameId, Me.ModId)
                End If
                Return mScriptList
            End Get
        End Property

        Public ReadOnly Property ConfigFiles As ObjectList
            Get
                If mConfigFileList Is Nothing Then
                    ' Cached on first access in the same way as Scripts, keyed by the ids at that
                    ' time.
                    mConfigFileList = GameConfigFile.GetModConfigFiles(Me.GameId, Me.ModId)
                End If
                Return mConfigFileList
            End Get
        End Property

        ''' <summary>
        ''' Gets or sets the extraction directory for the mod.
        ''' </summary>
        Public Property ExtractPath() As String
            Get
                Return GetStringValue("ExtractPath")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("ExtractPath", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets additional command line parameters to be used when starting the server.
        ''' </summary>
        Public Property CommandLine() As String
            Get
                Return GetStringValue("CommandLine")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("CommandLine", value)
            End Set
        End Property

#End Region
        Protected Overrides Sub ValidateKeys()
            ' Both parts of the key must be positive, so the -1 defaults set by the constructor
            ' always fail here.
            If Me.GameId <= 0 Then Throw New ArgumentOutOfRangeException("GameId")
            If Me.ModId <= 0 Then Throw New ArgumentOutOfRangeException("ModId")
        End Sub

        'public required mods and updates property
        Dim mRequiredMods() As Integer = Nothing
        Dim mRequiredUpdates() As Integer = Nothing
        Dim mIncompatibleMods() As Integer = Nothing

        ''' <summary>
        ''' Required dependencies for this mod, specifed by their mod id
        ''' </summary>
        Public Property RequiredMods() As Integer()
            Get
                ' Follows the same lazy pattern as AddLines. An empty column gives a zero-length
                ' array; otherwise the XML is deserialized into an Integer array of mod ids and
                ' cached.
                If mRequiredMods Is Nothing Then
                    Dim mods = GetStringValue("RequiredMods")
                    If String.IsNullOrEmpty(mods) Then
                        ReDim mRequiredMods(-1)
                    Else
                        mRequiredMods = ObjectXml.XmlToObject(mods, GetType(Integer()))
                    End If
                End If
                Return mRequiredMods
            End Get
            Set(value As Integer())
                ' Unlike AddLines, this setter writes the serialized XML to the column at once and
                ' then updates the cache, so no PreSave step is needed. If Nothing is passed, the
                ' cache is reset and the next read parses the column again.
                SetValue("RequiredMods", ObjectXml.ObjectToXml(value))
                mRequiredMods = value
            End Set
        End Property

        ''' <summary>
        ''' Gets/sets the required updates for this mod.
        ''' </summary>
        Public Property RequiredUpdates() As Integer()
            Get
                If mRequiredUpdates Is Nothing Then
                    Dim mods = GetStringValue("RequiredUpdates")
                    If String.IsNullOrEmpty(mods) Then
                        ReDim mRequiredUpdates(-1)
                    Else
                        mRequiredUpdates = ObjectXml.XmlToObject(mods, GetType(Integer()))
                    End If
                End If
                Return mRequiredUpdates
            End Get
            Set(value As Integer())
                ' Writes the column immediately, in the same way as RequiredMods.
                SetValue("RequiredUpdates", ObjectXml.ObjectToXml(value))
                mRequiredUpdates = value
            End Set
        End Property

        ''' <summary>
        ''' Mods that, if installed, this mod cannot be used with.
        ''' </summary>
        Public Property IncompatibleMods() As Integer()
            Get
                If mIncompatibleMods Is Nothing Then
                    Dim mods = GetStringValue("IncompatibleMods")
                    If String.IsNullOrEmpty(mods) Then
                        ReDim mIncompatibleMods(-1)
                    Else
                        mIncompatibleMods = ObjectXml.XmlToObject(mods, GetType(Integer()))
                    End If
                End If
                Return mIncompatibleMods
            End Get
            Set(value As Integer())
                ' Writes the column immediately, in the same way as RequiredMods; the getter
                ' parses the same XML form back.
                SetValue("IncompatibleMods", ObjectXml.ObjectToXml(value))
                mIncompatibleMods = value
            End Set
        End Property

        ''' <summary>
        ''' If enabled, this mod will automatically installed for any servers.
        ''' </summary>
        Public Property DefaultInstall() As Boolean
            Get
                ' Stored as 1 or 0, with 0 used when the value is missing, so the flag is off by
                ' default.
                Return GetIntegerValue("DefaultInstall", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("DefaultInstall", IIf(value = True, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Disables automatic restart after install.
        ''' </summary>
        Public Property DisableRestart() As Boolean
            Get
                Return GetIntegerValue("DisableRestart", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("DisableRestart", IIf(value = True, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The message displayed when this mod is installed after install.
        ''' </summary>
        Public Property PostInstallMessage() As String
            Get
                Return GetStringValue("PostInstallMessage")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("PostInstallMessage", value)
            End Set
        End Property

#Region " Overrides "

        ''' <summary>
        ''' Saves the object to the database.
        ''' </summary>
        ''' <returns>True if successful; otherwise false.</returns>
        Protected Overrides Function PreSave() As Boolean
            ' Each edit-rule array is serialized only if it was read or set on this instance. This
            ' runs before the base PreSave, so the XML columns are current when the row is
            ' written.
            If ((Not Me.mAddLines Is Nothing)) Then
                SetValue("XMLInstallLines", ObjectXml.ObjectToXml(mAddLines))
            End If

            If ((Not Me.mRemoveLines Is Nothing)) Then
                SetValue("XMLRemoveLines", ObjectXml.ObjectToXml(mRemoveLines))
            End If
            Return MyBase.PreSave()
        End Function

        Protected Overrides Function PreDelete() As Boolean
            Dim inUse = False
            ' All services are loaded up front, even when the file-name check below skips the
            ' loop.
            Dim existingServices = Service.GetServices()
            ' The in-use check applies only when the mod has a Windows or a Linux file name. A mod
            ' with both names empty goes straight to the base delete check.
            If (Not String.IsNullOrEmpty(Me.WindowsFileName) Or Not String.IsNullOrEmpty(Me.LinuxFileName)) Then
                For Each service As Service In existingServices
                    ' A service counts as using this mod when its InstalledMods contains this
                    ' mod's UniqueModId.
                    If service.InstalledMods.Contains(UniqueModId) Then
                        Dim res = False
                        res = service.GameId = Me.GameId
                        If Not res Then
                            ' When the service runs another game, that game is loaded, and it
                            ' counts as a match if its ModsTemplate equals this mod's GameId. For
                            ' example, a service on game 8 whose ModsTemplate is 5 blocks deleting
                            ' a mod of game 5.
                            Dim serviceGame = New Game(service.GameId)
                            res = serviceGame.ModsTemplate = Me.GameId
                        End If

                        'Throw error since it is still in use
                        If res Then Throw New Exception(SolneZa.GameHosting.SDK.Resources.Objects.GameMod.Message_ModIsInstalledCantDelete, Nothing)
                    End If
                Next
            End If

            ' Children are deleted only after the base PreDelete approves, so a refused delete
            ' leaves the config files and scripts in place. The lists come from the lazily loaded
            ' ConfigFiles and Scripts properties.
            If MyBase.PreDelete = True Then
                ConfigFiles.DeleteAll()
                Scripts.DeleteAll()
                Return True
            Else
                Return False
            End If
        End Function

#End Region

        Public Function CurrentUserHasPermission(ByVal service As Service) As Boolean
            ' Delegates to UserHasPermission with the user taken from the current session.
            Return UserHasPermission(Session.GetCurrentUser, service)
        End Function

        ''' <summary>
        ''' SysAdmin always passes. A plain user is held to the UserAccess flag.
        ''' </summary>
        Public Function UserHasPermission(ByVal user As SolneZa.SDK.Objects.User, ByVal service As Service) As Boolean
            ' The first matching Case wins. Admin returns True. SubAdmin returns SubAdminAccess
            ' when OwnerId equals 2 and UserAccess otherwise. User returns UserAccess.
            Select Case user.UserType
                Case UserType.Admin
                    Return True
                Case UserType.SubAdmin
                    If (user.OwnerId = 2) Then
                        Return SubAdminAccess
                    Else
                        Return UserAccess
                    End If
                Case UserType.SubAdmin
                    If (SecurityManager.UserHasPermission(user, "Client.Packages", SolneZa.Interfaces.Security.AccessRight.Write)) Then
                        If (Utility.IsWebEnvironment AndAlso Not Service.GetSelectedService Is Nothing AndAlso service.UserPackageId = 0) Then
                            Return UserAccess
                        Else
                            Return ResellerAccess
                        End If
                    Else
                        Return UserAccess
                    End If
                Case UserType.User
                    Return UserAccess
            End Select
            ' Reached for any user type not matched above, and such users are denied.
            Return False
        End Function


        Public Shared Function GetMods(ByVal gameId As Integer) As ObjectList
            ' Filters on GameId only, so every mod of that game is returned, built through a
            ' temporary GameMod instance.
            Dim whereList As New WhereList
            whereList.Add("GameId", gameId)
            Dim mods As New ObjectList()
            Return (New GameMod).GetObjectList(whereList)
        End Function

        Public Shared Function GetSelectedMod() As GameMod
            ' Caches the result per request. The first successful lookup is stored under
            ' selectedMod and reused; a failed lookup stores nothing, so later calls repeat the
            ' query-string work.
            Dim variables As Hashtable = Utility.PageLoadVariables

            If variables("selectedMod") Is Nothing Then
                Dim gameIdString As String = System.Web.HttpContext.Current.Request.QueryString("GameId")
                Dim modIdString As String = System.Web.HttpContext.Current.Request.QueryString("ModId")
                ' With no GameId in the query string, the selected game is used instead. Outside
                ' gamemods.aspx its ModsTemplate is used when non-zero: a selected game 12 with
                ' ModsTemplate 4 gives 4 on other pages and 12 on gamemods.aspx, and ModsTemplate
                ' 0 gives 12 everywhere.
                If gameIdString Is Nothing AndAlso Not Game.GetSelectedGame Is Nothing Then
                    If System.Web.HttpContext.Current.Request.RawUrl.IndexOf("gamemods.aspx") = -1 Then
                        gameIdString = IIf(Game.GetSelectedGame.ModsTemplate = 0, Game.GetSelectedGame.GameId, Game.GetSelectedGame.ModsTemplate)
                    Else
                        gameIdString = Game.GetSelectedGame.GameId
                    End If
                End If
                ' Both ids must be present and numeric, and the mod id must be positive, or
                ' Nothing is returned. A game id of 0, or a key with no row, makes the GameMod
                ' constructor throw instead of returning Nothing.
                If (Not gameIdString Is Nothing AndAlso Not modIdString Is Nothing AndAlso _
                        IsNumeric(gameIdString) AndAlso IsNumeric(modIdString) AndAlso CInt(modIdString) > 0) Then
                    variables("selectedMod") = New GameMod(CInt(gameIdString), CInt(modIdString))
                    Return CType(variables("selectedMod"), GameMod)
                Else
                    Return Nothing
                End If
            Else
                Return CType(variables("selectedMod"), GameMod)
            End If
        End Function


    End Class


    ''' <summary>
    ''' Holds the data for one add-line rule: which File to search, what FindLine to look for,
    ''' whether it is a regular expression, and what AddLine to add. An array of these is stored by
    ''' ObjectXml in GameMod's XMLInstallLines column and read back through AddLines.
    ''' </summary>
    <Serializable>
    Public Class [GameModAddLine]
        Dim _id As String
        ''' <summary>
        ''' Text fields start as String.Empty rather than Nothing; only Id has no default value.
        ''' </summary>
        Dim _findline As String = String.Empty
        Dim _isregex As Boolean
        Dim _addline As String = String.Empty
        Dim _file As String = String.Empty
        Dim _addlinetype As AddLineType
        Dim _erroronfail As Boolean
        Dim _skipifexists As Boolean
        ''' <summary>
        ''' Rules that never set these fields carry OperatingSystem.Any and AddLineEvent.Install.
        ''' </summary>
        Dim _os As OperatingSystem = OperatingSystem.Any
        Dim _event As AddLineEvent = AddLineEvent.Install

        Public Property Id() As String
            Get
                Return _id
            End Get
            Set(ByVal Value As String)
                _id = Value
            End Set
        End Property

        ''' <summary>
        ''' The file that contains the line to be found.
        ''' </summary>
        Public Property File() As String
            Get
                Return _file
            End Get
            Set(ByVal Value As String)
                _file = Value
            End Set
        End Property

        ''' <summary>
        ''' Above or Below selected line
        ''' </summary>
        Public Property AddLineType() As AddLineType
            Get
                Return _addlinetype
            End Get
            Set(ByVal Value As AddLineType)
                _addlinetype = Value
            End Set
        End Property

        Public Property FindLine() As String
            Get
                Return _findline
            End Get
            Set(ByVal Value As String)
                _findline = Value
            End Set
        End Property

        Public Property IsRegEx() As Boolean
            Get
                Return _isregex
            End Get
            Set(ByVal Value As Boolean)
                _isregex = Value
            End Set
        End Property

        Public Property AddLine() As String
            Get
                Return _addline
            End Get
            Set(ByVal Value As String)
                _addline = Value
            End Set
        End Property

        Public Property ErrorOnFailure() As Boolean
            Get
                Return _erroronfail
            End Get
            Set(ByVal Value As Boolean)
                _erroronfail = Value
            End Set
        End Property

        Public Property SkipIfExists() As Boolean
            Get
                Return _skipifexists
            End Get
            Set(ByVal Value As Boolean)
                _skipifexists = Value
            End Set
        End Property

        Public Property OperatingSystem() As OperatingSystem
            Get
                Return _os
            End Get
            Set(ByVal value As OperatingSystem)
                _os = value
            End Set
        End Property

        Public Property [Event]() As AddLineEvent
            Get
                Return _event
            End Get
            Set(ByVal value As AddLineEvent)
                _event = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Holds the data for one line-removal rule. It has no AddLine, AddLineType or SkipIfExists,
    ''' reuses the AddLineEvent enum for its event, and is stored in GameMod's XMLRemoveLines
    ''' column.
    ''' </summary>
    <Serializable>
    Public Class [GameModRemoveLine]
        Dim _id As String
        Dim _findline As String = String.Empty
        Dim _isregex As Boolean
        Dim _file As String = String.Empty
        Dim _erroronfail As Boolean
        Dim _os As OperatingSystem = OperatingSystem.Any
        ''' <summary>
        ''' Defaults match GameModAddLine: OperatingSystem.Any and AddLineEvent.Install, with the
        ''' text fields empty.
        ''' </summary>
        Dim _event As AddLineEvent = AddLineEvent.Install

        Public Property Id() As String
            Get
                Return _id
            End Get
            Set(ByVal Value As String)
                _id = Value
            End Set
        End Property

        ''' <summary>
        ''' The file that contains the line to be found.
        ''' </summary>
        Public Property File() As String
            Get
                Return _file
            End Get
            Set(ByVal Value As String)
                _file = Value
            End Set
        End Property

        Public Property FindLine() As String
            Get
                Return _findline
            End Get
            Set(ByVal Value As String)
                _findline = Value
            End Set
        End Property

        Public Property IsRegEx() As Boolean
            Get
                Return _isregex
            End Get
            Set(ByVal Value As Boolean)
                _isregex = Value
            End Set
        End Property

        Public Property ErrorOnFailure() As Boolean
            Get
                Return _erroronfail
            End Get
            Set(ByVal Value As Boolean)
                _erroronfail = Value
            End Set
        End Property

        Public Property OperatingSystem() As OperatingSystem
            Get
                Return _os
            End Get
            Set(ByVal value As OperatingSystem)
                _os = value
            End Set
        End Property

        Public Property [Event]() As AddLineEvent
            Get
                Return _event
            End Get
            Set(ByVal value As AddLineEvent)
                _event = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Maps one row of ts_GamePackages, keyed by PackageId alone. Id lists are stored as
    ''' comma-joined strings, slot counts must not be negative, and the service limit is kept in
    ''' application data.
    ''' </summary>
    Public Class [GamePackage]
        Inherits ObjectBase

        Public Sub New()
            MyBase.New()

            'Setup basic object info
            'Change mappings here
            Me.TableName = "ts_GamePackages"
            Me.KeyColumns = "PackageId".Split("")
            SetValue("PackageId", -1)
            Me.DefaultSortColumn = "PackageId"
            ' Turns on the application data store that ServiceLimit reads and writes through
            ' AppData.
            Me.UseApplicationDataField = True
            Me.RowStatus = RowStatus.[New]
        End Sub

        Public Sub New(ByVal packageId As Integer)
            Me.New()
            SetValue("PackageId", packageId)
            ValidateKeys()
            ' Validation runs first, so ids below 1 throw ArgumentOutOfRangeException before any
            ' lookup. A valid id with no row throws the package not-found message.
            If Not Find() Then Throw New Exception(SolneZa.SDK.Resources.Objects.Package.Message_NotFoundFormat(Me.PackageId))
        End Sub

        ''' <summary>
        ''' Gets or sets the game package Id.
        ''' </summary>
        Public Property PackageId() As Integer
            Get
                ' Returns -1 when the value is missing, matching the constructor default that
                ' ValidateKeys rejects.
                Return GetIntegerValue("PackageId", -1)
            End Get
            Set(ByVal Value As Integer)
                SetValue("PackageId", Value)
            End Set
        End Property

        ''' <summary>
        ''' Gets all allowed game Ids for this package
        ''' </summary>
        Public Property GameIds() As String()
            Get
                Dim totalGames = GetStringValue("GameIds")
                ' An empty or missing column yields a zero-length array rather than Nothing.
                If String.IsNullOrEmpty(totalGames) Then
                    Dim emptyArray() As String = Nothing
                    ReDim emptyArray(-1)
                    Return emptyArray
                Else
                    ' Splits on commas without trimming, so a stored "3, 7" gives "3" and " 7".
                    Return totalGames.Split(",")
                End If
            End Get
            Set(ByVal Value As String())
                ' Nothing is refused, but an empty array is allowed; it stores an empty string,
                ' which reads back as a zero-length array. For example, {"3","7"} is stored as
                ' "3,7".
                If Value Is Nothing Then Throw New ArgumentNullException("GameIds")
                SetValue("GameIds", String.Join(",", Value))
            End Set
        End Property

        ''' <summary>
        ''' Gets all allowed voice Ids for this package
        ''' </summary>
        Public Property VoiceIds() As String()
            Get
                ' Uses the same comma-joined storage and empty-column rule as GameIds.
                Dim totalGames = GetStringValue("VoiceIds")
                If String.IsNullOrEmpty(totalGames) Then
                    Dim emptyArray() As String = Nothing
                    ReDim emptyArray(-1)
                    Return emptyArray
                Else
                    Return totalGames.Split(",")
                End If
            End Get
            Set(ByVal Value As String())
                If Value Is Nothing Then Throw New ArgumentNullException("VoiceIds")
                SetValue("VoiceIds", String.Join(",", Value))
            End Set
        End Property

        ''' <summary>
        ''' Gets all allowed server Ids for this package.
        ''' </summary>
        Public Property ServerIds() As String()
            Get
                ' Uses the same comma-joined storage and empty-column rule as GameIds.
                Dim totalServers = GetStringValue("ServerIds")
                If String.IsNullOrEmpty(totalServers) Then
                    Dim emptyArray() As String = Nothing
                    ReDim emptyArray(-1)
                    Return emptyArray
                Else
                    Return totalServers.Split(",")
                End If
            End Get
            Set(ByVal Value As String())
                If Value Is Nothing Then Throw New ArgumentNullException("ServerIds")
                SetValue("ServerIds", String.Join(",", Value))
            End Set
        End Property

        ''' <summary>
        ''' Gets all allowed teamspeak Ids for this package.
        ''' </summary>
        Public Property TeamSpeakIds() As String()
            Get
                ' Uses the same comma-joined storage and empty-column rule as GameIds.
                Dim totalTeamspeak = GetStringValue("TeamSpeakIds")
                If String.IsNullOrEmpty(totalTeamspeak) Then
                    Dim emptyArray() As String = Nothing
                    ReDim emptyArray(-1)
                    Return emptyArray
                Else
                    Return totalTeamspeak.Split(",")
                End If
            End Get
            Set(ByVal Value As String())
                If Value Is Nothing Then Throw New ArgumentNullException("TeamSpeakIds")
                SetValue("TeamSpeakIds", String.Join(",", Value))
            End Set
        End Property

        ''' <summary>
        ''' Gets/sets a value determining whether TeamSpeak servers will be allowed.
        ''' </summary>
        Public Property EnableTeamspeak As Boolean
            Get
                ' Reads the value with no explicit default, and only a stored 1 enables TeamSpeak.
                Return GetIntegerValue("EnableTeamspeak").Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("EnableTeamspeak", IIf(value = True, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the slots type for this package.
        ''' </summary>
        Public Property SlotsType() As PackageSlotsType
            Get
                ' A missing value defaults to 1 and is converted to PackageSlotsType through its
                ' text form.
                Return [Enum].Parse(GetType(PackageSlotsType), GetIntegerValue("SlotsType", 1).ToString())
            End Get
            Set(ByVal value As PackageSlotsType)
                ' Stores the enum value directly, and the getter reads it back as an integer.
                SetValue("SlotsType", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the server selection method.
        ''' </summary>
        Public Property ServerSelectionMethod() As ServerSelectionMethod
            Get
                ' A missing value defaults to 0 before it is parsed into the enum.
                Return [Enum].Parse(GetType(ServerSelectionMethod), GetIntegerValue("ServerSelectionMethod", 0).ToString())
            End Get
            Set(ByVal value As ServerSelectionMethod)
                SetValue("ServerSelectionMethod", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the TeamSpeak selection method.
        ''' </summary>
        Public Property TeamSpeakSelectionMethod() As ServerSelectionMethod
            Get
                Return [Enum].Parse(GetType(ServerSelectionMethod), GetIntegerValue("TeamSpeakSelectionMethod", 0).ToString())
            End Get
            Set(ByVal value As ServerSelectionMethod)
                ' CPULoadBalancing is rejected here with NotImplementedException before anything
                ' is stored. ServerSelectionMethod, by contrast, accepts it.
                If value = ServerSelectionMethod.CPULoadBalancing Then Throw New NotImplementedException("CPU load balancing is currently not implemented for teamspeak servers.")
                SetValue("TeamSpeakSelectionMethod", value)
            End Set
        End Property

        Public Property SharedSlots() As Integer
            Get
                Return GetIntegerValue("SharedSlots")
            End Get
            Set(value As Integer)
                ' Negative counts throw, while zero is allowed. GameSlots, VoiceSlots and
                ' TeamSpeakSlots keep the same rule.
                If value < 0 Then Throw New ArgumentOutOfRangeException("SharedSlots")
                SetValue("SharedSlots", value)
            End Set
        End Property

        Public Property GameSlots() As Integer
            Get
                Return GetIntegerValue("GameSlots")
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("GameSlots")
                SetValue("GameSlots", value)
            End Set
        End Property

        Public Property VoiceSlots() As Integer
            Get
                Return GetIntegerValue("VoiceSlots")
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("VoiceSlots")
                SetValue("VoiceSlots", value)
            End Set
        End Property

        Public Property TeamSpeakSlots() As Integer
            Get
                Return GetIntegerValue("TeamSpeakSlots")
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("TeamSpeakSlots")
                SetValue("TeamSpeakSlots", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets/sets the service limit.
        ''' </summary>
        Public Property ServiceLimit() As Integer
            Get
                ' Reads from application data, using 0 when the value is absent; this depends on
                ' UseApplicationDataField being set in the constructor.
                Return AppData.GetValue("ServiceLimit", 0)
            End Get
            Set(ByVal value As Integer)
                ' Unlike the slot setters, a negative limit is clamped to 0 instead of throwing.
                ' For example, -5 is stored as 0.
                If (value < 0) Then value = 0
                AppData.SetValue("ServiceLimit", value)
            End Set
        End Property

        Protected Overrides Sub ValidateKeys()
            ' Ids below 1 are invalid, so the -1 default fails until a real id is set.
            If Me.PackageId < 1 Then
                Throw New ArgumentOutOfRangeException("PackageId", SolneZa.SDK.Resources.Objects.Package.Message_IdNotValid)
            End If
        End Sub
    End Class

End Namespace
