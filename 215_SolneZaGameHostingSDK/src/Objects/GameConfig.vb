' Maps per-game settings rows onto typed properties built on ObjectBase. GameBukGetConfig and
' GameCmdLines read and write different columns of the same FileOptions row keyed by GameId,
' GameFastDownload covers the GamesFastDL row, and GameConfigFile covers a GameFiles row keyed by
' FileId and GameId and joined to DynamicForms. Each class follows one pattern: the parameterless
' constructor sets the table, keys and a placeholder key for a new row, and the keyed constructor
' calls it, stores the real key, runs ValidateKeys and then Find, throwing when no row exists.
' Booleans are stored as integer 1 or 0, and only 1 reads back as True. GameCmdLines and
' GameConfigFile hook PreSave to move cached or transient values into or out of the row before it
' is written, and GameConfigFile also removes its dynamic form after a delete.
Imports System.Web
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace Objects

    ''' <summary>
    ''' Represents a gamebuk get configuration.
    ''' </summary>
    Public Class GameBukGetConfig
        Inherits SolneZa.SDK.Objects.ObjectBase

        ''' <summary>
        ''' Builds an unsaved object with GameId 0. The row shares FileOptions and its GameId key
        ''' with GameCmdLines, so both classes see the same record.
        ''' </summary>
        Public Sub New()
            UseApplicationDataField = False
            TableName = "FileOptions"
            KeyColumns = "GameId".Split(","c)
            SetValue("GameId", 0)
            DefaultSortColumn = "GameId"
            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads the existing row for gameId. The key is stored first because ValidateKeys and Find
        ''' work from it, and a missing row raises the game not-found message instead of leaving a
        ''' blank object.
        ''' </summary>
        Public Sub New(gameId As Integer)
            Me.New()
            SetValue("GameId", gameId)
            ValidateKeys()

            If Not Find() Then
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
            End If
        End Sub

        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("GameId")
                SetValue("GameId", value)
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                ' Any stored value other than 1, such as 2, gives False.
                Return GetIntegerValue("Enabled").Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("Enabled", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' The property name differs from its backing column, UnCompressPath, which is the name to
        ''' use in filters or queries.
        ''' </summary>
        Public Property PluginsPath As String
            Get
                Return GetStringValue("UnCompressPath")
            End Get
            Set
                ' Nothing becomes empty text so that TrimStart below cannot fail on a null
                ' reference.
                If String.IsNullOrEmpty(Value) Then Value = String.Empty
                ' Leading separators are stripped so the path stays relative: "/addons/x" and
                ' "\/addons/x" both become "addons/x", while trailing separators are kept.
                Value = Value.TrimStart("\"c, "/"c)

                SetValue("UnCompressPath", Value)
            End Set
        End Property

        Public Property Server As String
            Get
                ' An empty or missing column falls back to a fixed default host, and the setter
                ' stores the same default, so callers never get an empty server name.
                Dim value = GetStringValue("Server")

                If String.IsNullOrEmpty(value) Then
                    value = "api.gbg.goats.io"
                End If

                Return value
            End Get
            Set
                If String.IsNullOrEmpty(Value) Then Value = "api.gbg.goats.io"
                SetValue("Server", Value)
            End Set
        End Property

        ''' <summary>
        ''' A constant with no backing column, so it cannot differ per game.
        ''' </summary>
        Public ReadOnly Property ExtractCompressed As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property AllowedExtensions As String()
            Get
                ' Builds a new seven-entry array on each call, so a caller that changes the result
                ' does not affect later reads.
                Return "smx;txt;so;mdmp;config;inc;phrases".Split(";"c)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds the command-line settings for a game in the same FileOptions row as GameBukGetConfig.
    ''' ValidateKeys below requires its GameId to be positive.
    ''' </summary>
    Public Class GameCmdLines
        Inherits SolneZa.SDK.Objects.ObjectBase
        ''' <summary>Name of this object's table in the game export data set.</summary>
        Public Const DataTableName As String = "FileOptions"

        Public Sub New()
            UseApplicationDataField = False
            TableName = "FileOptions"
            ' Splitting with an empty separator array splits on white space, so this still yields
            ' the single key "GameId".
            KeyColumns = "GameId".Split(New [Char]() {})
            ' -1 marks an unsaved object. ValidateKeys would reject it, but the parameterless
            ' constructor never calls ValidateKeys.
            SetValue("GameId", -1)
            DefaultSortColumn = "GameId"
            RowStatus = RowStatus.[New]
        End Sub

        Public Sub New(gameId As Integer)
            Me.New()
            SetValue("GameId", gameId)
            ValidateKeys()

            ' Find runs only after ValidateKeys has accepted a positive GameId.
            If Not Find() Then
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
            End If
        End Sub

        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("GameId")
                SetValue("GameId", value)
            End Set
        End Property

        Public Property DefaultCmdLine As String
            Get
                Return GetStringValue("CmdLine")
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException("CmdLine")
                SetValue("CmdLine", value)
            End Set
        End Property

        ''' <summary>
        ''' The private command lines are backed by columns whose names differ from the property
        ''' names (FtpCmdLine, PassiveCmdLine), so those column names must be used in filters or raw
        ''' queries.
        ''' </summary>
        Public Property PrivateCmdLine As String
            Get
                Return GetStringValue("FtpCmdLine")
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException("FtpCmdLine")
                SetValue("FtpCmdLine", value)
            End Set
        End Property

        Public Property DefaultCustomCmdLine As String
            Get
                Return GetStringValue("CustomCmdLine")
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException("CustomCmdLine")
                SetValue("CustomCmdLine", value)
            End Set
        End Property

        Public Property PrivateCustomCmdLine As String
            Get
                Return GetStringValue("PassiveCmdLine")
            End Get
            Set(value As String)
                If IsNothing(value) Then Throw New ArgumentNullException("PassiveCmdLine")
                SetValue("PassiveCmdLine", value)
            End Set
        End Property

        Public Property DisableCustomCmdLineParameterSelection As Boolean
            Get
                ' Reads as 0, and so False, when the column has no value.
                Return GetIntegerValue("CustomCmdLineParameterSelection", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("CustomCmdLineParameterSelection", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Caches the parsed command-line list. Nothing means it has not been loaded yet, which
        ''' PreSave uses to decide whether the XML column needs rewriting.
        ''' </summary>
        Private predefinedCmdLineArray As PredefinedCommandLine()

        Public Property PredefinedCmdLines As PredefinedCommandLine()
            Get
                ' The XML in ServerSetupOptions is parsed once, on first read. Later reads return
                ' the same array, including any changes callers made to its elements.
                If predefinedCmdLineArray Is Nothing Then
                    Dim predefinedCmdXml = GetStringValue("ServerSetupOptions")

                    If String.IsNullOrEmpty(predefinedCmdXml) Then
                        ' ReDim to upper bound -1 produces an empty array, so an empty column
                        ' yields zero items rather than Nothing.
                        ReDim Preserve predefinedCmdLineArray(-1)
                    Else
                        predefinedCmdLineArray =
                            CType(ObjectXml.XmlToObject(predefinedCmdXml, GetType(PredefinedCommandLine())), _
                                  PredefinedCommandLine())
                    End If
                End If

                Return predefinedCmdLineArray
            End Get
            Set(value As PredefinedCommandLine())
                ' Nothing is stored as an empty array, which PreSave then serializes, so the list
                ' is cleared on save.
                If value Is Nothing Then
                    ReDim Preserve predefinedCmdLineArray(-1)
                Else
                    predefinedCmdLineArray = value
                End If
            End Set
        End Property

        Protected Overrides Function PreSave() As Boolean
            ' Only a list that was read or assigned is serialized back. Saving an object whose
            ' list was never touched leaves ServerSetupOptions as it was loaded.
            If Not predefinedCmdLineArray Is Nothing Then _
                SetValue("ServerSetupOptions", ObjectXml.ObjectToXml(predefinedCmdLineArray))

            Return MyBase.PreSave()
        End Function

        ''' <summary>
        ''' Falls back to the default command line when the private one is empty. For example,
        ''' PrivateCmdLine "" with DefaultCmdLine "-port 27015" returns "-port 27015".
        ''' </summary>
        Public Function GetCmdLineForPrivateGameServer() As String
            Return If(PrivateCmdLine.Equals(String.Empty), DefaultCmdLine, PrivateCmdLine)
        End Function

        Protected Overrides Sub ValidateKeys()
            ' Zero and negative ids throw, including the -1 placeholder.
            If GameId <= 0 Then
                Throw New ArgumentOutOfRangeException("GameId")
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Represents one config file entry for a game. Its key pairs FileId with GameId, and its reads
    ''' join DynamicForms as described in the constructor.
    ''' </summary>
    Public Class GameConfigFile
        Inherits SolneZa.SDK.Objects.ObjectBase

        ''' <summary>
        ''' Holds the operating system when the loaded row has no OperatingSystem column, or after
        ''' that column is dropped. It starts at 2, the same default the getter uses.
        ''' </summary>
        Private operatingSystemValue As Integer = 2

        Public Sub New()
            TableName = "GameFiles"
            ' A composite key, and ValidateKeys requires both parts to be positive.
            KeyColumns = "FileId,GameId".Split(",".ToCharArray())
            SetValue("GameId", -1)
            SetValue("FileId", -1)
            ' Lists sort by ViewOrder first, then by RelativePath among entries with equal
            ' ViewOrder.
            AdvancedSort.Add("ViewOrder")
            AdvancedSort.Add("RelativePath")

            ' The join on GameFiles.FileId = DynamicFormId means each config file has a dynamic
            ' form with the same id; PostDelete relies on this.
            SelectColumns = Database.GetSelectColumnsFromArray("GameFiles.FileId,GameId,GameFiles.ModId,RelativePath,Description,ViewOrder,ValueTable,ConfigEditor,ReadValues,HideReadFailureMessage,UpdateAutomatically,HidePath".Split(",".ToCharArray()))
            SelectTables.Add("DynamicForms")
            SelectTables.Add("GameFiles")
            SelectWhere.Add("GameFiles.FileId", ColumnOperator.TableEqual, "DynamicForms.DynamicFormId")
            ' FileId counts per game, so the forms of other games' files with the same id join too:
            ' their rows repeat this file's columns and are taken once.
            SelectInfo = New SelectInfo With {.Distinct = True}

            RowStatus = RowStatus.[New]
        End Sub

        Public Sub New(gameId As Integer, fileId As Integer)
            Me.New()
            SetValue("GameId", gameId)
            SetValue("FileId", fileId)
            ValidateKeys()

            ' Once ValidateKeys passes, a missing row raises a message that includes both ids.
            If Not Find() Then
                Throw New Exception(Resources.Objects.GameConfigFile _
                    .Message_NotFoundFormat(gameId, fileId))
            End If
        End Sub

        Public Property OperatingSystem As SolneZa.SDK.Objects.OperatingSystem
            Get
                ' A column present in the row takes priority and is copied into the field.
                ' Otherwise the last value set, or the initial 2, is used.
                If ObjectData.Columns.Contains("OperatingSystem") Then
                    operatingSystemValue = GetIntegerValue("OperatingSystem", 2)
                End If

                ' Parses the integer's string form into the enum. A number with no named member
                ' still parses, to that numeric value.
                Return CType(System.Enum.Parse(GetType(SolneZa.SDK.Objects.OperatingSystem), operatingSystemValue.ToString()), SolneZa.SDK.Objects.OperatingSystem)
            End Get
            Set(value As SolneZa.SDK.Objects.OperatingSystem)
                ' The column is dropped so that later reads use the field rather than the stale
                ' row value. The value is therefore never written through SetValue.
                operatingSystemValue = value
                If ObjectData.Columns.Contains("OperatingSystem") Then
                    ObjectData.Columns.Remove("OperatingSystem")
                End If
            End Set
        End Property

        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("GameId")
                SetValue("GameId", value)
            End Set
        End Property

        Public Property FileId As Integer
            Get
                Return GetIntegerValue("FileId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("FileId")
                SetValue("FileId", value)
            End Set
        End Property

        Public Property ModId As Integer
            Get
                Return GetIntegerValue("ModId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("ModId")
                SetValue("ModId", value)
            End Set
        End Property

        Public Property RelativePath As String
            Get
                ' The path is normalized on every read as well as every write, using the current
                ' OperatingSystem, so changing the operating system changes how a stored path is
                ' returned.
                Return SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(GetStringValue("RelativePath"), OperatingSystem) _
                    .TrimEnd()
            End Get
            Set(value As String)
                ' Unlike the setters that turn Nothing into empty text, this one rejects Nothing.
                If value Is Nothing Then Throw New ArgumentNullException("RelativePath")

                value = SolneZa.SDK.Misc.FileSystem.FixRelativeFilePath(value, OperatingSystem) _
                    .TrimEnd()
                SetValue("RelativePath", value)
            End Set
        End Property

        Public Property Description As String
            Get
                Return GetStringValue("Description")
            End Get
            Set(value As String)
                If value Is Nothing Then Throw New ArgumentNullException("Description")
                SetValue("Description", value)
            End Set
        End Property

        Public Property ViewOrder As Integer
            Get
                ' ViewOrder and the flags below read as 0 or False when their column is empty.
                Return GetIntegerValue("ViewOrder", 0)
            End Get
            Set(value As Integer)
                SetValue("ViewOrder", value)
            End Set
        End Property

        Public Property Template As String
            Get
                Return GetStringValue("ValueTable")
            End Get
            Set(value As String)
                If value Is Nothing Then Throw New ArgumentNullException("ValueTable")
                SetValue("ValueTable", value)
            End Set
        End Property

        Public Property EnableConfigEditor As Boolean
            Get
                Return GetIntegerValue("ConfigEditor", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ConfigEditor", IIf(value, 1, 0))
            End Set
        End Property

        Public Property ReadValues As Boolean
            Get
                Return GetIntegerValue("ReadValues", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("ReadValues", IIf(value, 1, 0))
            End Set
        End Property

        Public Property HideReadFailureMessage As Boolean
            Get
                Return GetIntegerValue("HideReadFailureMessage", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("HideReadFailureMessage", IIf(value, 1, 0))
            End Set
        End Property

        Public Property UpdateAutomatically As Boolean
            Get
                Return GetIntegerValue("UpdateAutomatically", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("UpdateAutomatically", IIf(value, 1, 0))
            End Set
        End Property

        Public Property HidePath As Boolean
            Get
                Return GetIntegerValue("HidePath", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("HidePath", IIf(value, 1, 0))
            End Set
        End Property

        Public Property Encoding As Integer
            Get
                ' Encoding is kept in CustomFields rather than in a table column, and an absent
                ' entry reads as 0.
                If (CustomFields.Item("Encoding") Is Nothing) Then
                    Return 0
                End If

                ' CType converts whatever object was stored there, so a stored value that is not
                ' numeric raises an error when read.
                Return CType(CustomFields.Item("Encoding"), Integer)
            End Get
            Set(value As Integer)
                CustomFields.Item("Encoding") = value
            End Set
        End Property

        Protected Overrides Sub ValidateKeys()
            ' The checks run in order, so a bad GameId is reported even when FileId is also bad.
            If GameId <= 0 Then
                Throw New ArgumentOutOfRangeException("GameId")
            End If

            If FileId <= 0 Then
                Throw New ArgumentOutOfRangeException("FileId")
            End If
        End Sub

        ''' <summary>
        ''' Gets a list of standard config files for the specified game
        ''' </summary>
        ''' <param name="gameId">The game id</param>
        ''' <returns>A list of standard config files for the specified game</returns>
        Public Shared Function GetStandardConfigFiles(gameId As Integer) As ObjectList
            Dim filter As New WhereList()
            filter.Add("GameId", gameId)
            ' ModId 0 marks the standard files. GetAllModConfigFiles takes every ModId above 0, so
            ' the two lists never overlap, and negative ModIds appear in neither.
            filter.Add("ModId", 0)

            ' A throwaway instance supplies the table, joins and sorting for the list query.
            Return New GameConfigFile().GetObjectList(filter)
        End Function

        ''' <summary>
        ''' Gets a list of all mod config files for the specified game
        ''' </summary>
        ''' <param name="gameId">The game id</param>
        ''' <returns>A list of all mod config files for the specified game</returns>
        Public Shared Function GetAllModConfigFiles(gameId As Integer) As ObjectList
            Dim filter As New WhereList()
            filter.Add("GameId", gameId)
            filter.Add("ModId", ColumnOperator.GreaterThan, 0)

            Return New GameConfigFile().GetObjectList(filter)
        End Function

        ''' <summary>
        ''' Gets a list of config files for the specified game and mod
        ''' </summary>
        ''' <param name="gameId">The game id</param>
        ''' <param name="modId">The mod id</param>
        ''' <returns>A list of config files for the specified game and mod</returns>
        Public Shared Function GetModConfigFiles(gameId As Integer, modId As Integer) As ObjectList
            Dim filter As New WhereList()
            filter.Add("GameId", gameId)
            filter.Add("ModId", modId)

            ' With modId 0, this returns the same set as GetStandardConfigFiles.
            Return New GameConfigFile().GetObjectList(filter)
        End Function

        ''' <summary>
        ''' If the QueryString variables "gameID" and "fileID" exist, return the selected game config file
        ''' </summary>
        ''' <returns>The selected game config file or nothing if the variables do not exist</returns>
        Public Shared Function GetSelectedGameConfigFile() As GameConfigFile
            ' The result is cached for the page load under "currentGameConfigFile", so later calls
            ' in the same request skip parsing and the database.
            Dim pageVariables = SolneZa.SDK.Utility.PageLoadVariables
            If pageVariables("currentGameConfigFile") Is Nothing Then
                Dim gameIDString As String = HttpContext.Current.Request.QueryString("gameID")
                ' A missing gameID query value falls back to the currently selected game. For
                ' example, "?fileID=5" with selected game 12 loads GameConfigFile(12, 5).
                If gameIDString Is Nothing AndAlso Game.GetSelectedGame() IsNot Nothing Then
                    gameIDString = CStr(Game.GetSelectedGame().GameId)
                End If

                Dim fileIDString As String = HttpContext.Current.Request.QueryString("fileID")

                ' Both ids must be present and numeric. Otherwise Nothing is returned and nothing
                ' is cached, so the next call repeats the check.
                If gameIDString IsNot Nothing AndAlso fileIDString IsNot Nothing AndAlso IsNumeric(gameIDString) AndAlso _
                IsNumeric(fileIDString) Then
                    ' The keyed constructor throws for ids not above 0 or for a missing row, so
                    ' this call can raise an exception instead of returning Nothing.
                    pageVariables("currentGameConfigFile") = New GameConfigFile(CInt(gameIDString), _
                        CInt(fileIDString))

                    Return CType(pageVariables("currentGameConfigFile"), GameConfigFile)
                End If

                Return Nothing
            End If

            Return CType(pageVariables("currentGameConfigFile"), GameConfigFile)
        End Function

        Protected Overrides Function PreSave() As Boolean
            ' The transient OperatingSystem column is removed before saving, with its value kept
            ' in the field, so the save does not carry it and OperatingSystem still reads the same
            ' value afterwards.
            If ObjectData.Columns.Contains("OperatingSystem") Then
                operatingSystemValue = GetIntegerValue("OperatingSystem", 2)
                ObjectData.Columns.Remove("OperatingSystem")
            End If

            ' Returns True so that the save continues.
            Return True
        End Function

        ''' <summary>
        ''' Removes the dynamic form tied to this file. It is matched by this type's name, a source
        ''' id of "gameId_fileId" (e.g. "12_5"), as the import writes it, and DynamicFormId equal to FileId. Nothing happens
        ''' if no form is found.
        ''' </summary>
        Protected Overrides Sub PostDelete()
            Dim form As New DynamicForm()
            ' Source uses the runtime type name, so a derived class would look for forms under its
            ' own name.
            form.Source = Me.GetType.ToString()
            form.SourceId = CStr(Me.GameId) & "_" & CStr(Me.FileId)
            form.DynamicFormId = Me.FileId

            If form.Find() Then
                form.Delete()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Holds the fast-download settings for one game, stored in one GamesFastDL row keyed by
    ''' GameId.
    ''' </summary>
    Public Class GameFastDownload
        Inherits SolneZa.SDK.Objects.ObjectBase

        ''' <summary>
        ''' Represents the game fast download object.
        ''' </summary>
        Public Sub New()
            UseApplicationDataField = False
            TableName = "GamesFastDL"
            KeyColumns = "GameId".Split(","c)
            SetValue("GameId", 0)
            DefaultSortColumn = "GameId"
            RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads the row for gameId and throws the game not-found message when none exists.
        ''' </summary>
        Public Sub New(gameId As Integer)
            Me.New()
            SetValue("GameId", gameId)
            ValidateKeys()

            If Not Find() Then
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
            End If
        End Sub

        Public Property GameId As Integer
            Get
                Return GetIntegerValue("GameId")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then Throw New ArgumentNullException("GameId")
                SetValue("GameId", value)
            End Set
        End Property

        Public Property EnableFastDownload As Boolean
            Get
                ' Only 1 reads as True; any other stored number is False.
                Return (GetIntegerValue("Enabled") = 1)
            End Get
            Set(value As Boolean)
                SetValue("Enabled", IIf(value, 1, 0))
            End Set
        End Property

        Public Property RelativeRootDirectory As String
            Get
                Return GetStringValue("RelativeRootDirectory")
            End Get
            Set(value As String)
                ' The string setters in this class store empty text for Nothing instead of
                ' throwing.
                If value Is Nothing Then value = ""
                SetValue("RelativeRootDirectory", value)
            End Set
        End Property

        Public Property UrlExpression As String
            Get
                Dim output As String = GetStringValue("UrlExpression")

                If String.IsNullOrEmpty(output) Then
                    ' Format fills {0} with the literal text "{0}", so the default is
                    ' "fastdl.{0}/{1}/folders", which still carries two placeholders for a later
                    ' String.Format.
                    output = String.Format("fastdl.{0}/", "{0}") & "{1}/folders"
                Else
                    Return output
                End If

                Return output
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = ""
                End If
                SetValue("UrlExpression", value)
            End Set
        End Property

        Public Property Files As String
            Get
                Return GetStringValue("Files")
            End Get
            Set(value As String)
                If value Is Nothing Then value = ""
                SetValue("Files", value)
            End Set
        End Property

        Public Property ExcludeFiles As String
            Get
                Return GetStringValue("ExcludeFiles")
            End Get
            Set(value As String)
                If value Is Nothing Then value = ""
                SetValue("ExcludeFiles", value)
            End Set
        End Property

        Public Property SyncWhenServiceCreated As Boolean
            Get
                Return GetIntegerValue("SyncCreate") = 1
            End Get
            Set(value As Boolean)
                SetValue("SyncCreate", IIf(value, 1, 0))
            End Set
        End Property

        Public Property AutoSync As Boolean
            Get
                Return GetIntegerValue("AutoSync") = 1
            End Get
            Set(value As Boolean)
                SetValue("AutoSync", IIf(value, 1, 0))
            End Set
        End Property

        Public Property CompressFiles As Boolean
            Get
                Return GetIntegerValue("CompressFiles") = 1
            End Get
            Set(value As Boolean)
                SetValue("CompressFiles", IIf(value, 1, 0))
            End Set
        End Property

        Public Property MaxCompressSize As Integer
            Get
                Return GetIntegerValue("MaxCompressSize")
            End Get
            Set(value As Integer)
                ' Negative sizes are clamped, so -5 is stored as 0.
                If value < 0 Then value = 0
                SetValue("MaxCompressSize", value)
            End Set
        End Property

        Public Property CompressFormat As String
            Get
                Return GetStringValue("CompressFormat")
            End Get
            Set(value As String)
                If value Is Nothing Then value = String.Empty
                SetValue("CompressFormat", value)
            End Set
        End Property

        Public Property DiskQuotaMB As Integer
            Get
                ' Backed by the DiskSpaceMB column with no range check, so negative values are
                ' stored as given.
                Return GetIntegerValue("DiskSpaceMB")
            End Get
            Set(value As Integer)
                SetValue("DiskSpaceMB", value)
            End Set
        End Property

        Public Property RequiresHttps As Boolean
            Get
                Return GetIntegerValue("RequiresHttps", 0).Equals(1)
            End Get
            Set(value As Boolean)
                SetValue("RequiresHttps", IIf(value, 1, 0))
            End Set
        End Property
    End Class

End Namespace
