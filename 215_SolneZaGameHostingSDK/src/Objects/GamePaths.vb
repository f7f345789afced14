' Maps one row of the xgspaths table, which holds install paths and external-download settings for
' either a game or a service, keyed by exactly one of gameid or serviceid. Every constructor
' chains into the operating-system constructor, which resets both keys to 0 and fixes the OS used
' to normalize paths. The keyed constructors then set one key, run ValidateKeys and call Find, and
' they throw when no row matches. Path properties pass values through FileSystem helpers with that
' OS on both write and read. Flag properties store 1 or 0, and the download text properties turn
' Nothing into an empty string.
Option Explicit On
Option Strict On

Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Cache
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace Objects
    Public Class GamePaths
        Inherits ObjectBase
        ''' <summary>Name of this object's table in the game export data set.</summary>
        Public Const DataTableName As String = "xgspaths"

        '''<summary>
        ''' Constructors
        '''</summary>
        Sub New(ByVal operatingSystem As OperatingSystem)
            ' The other two constructors chain into this one. It defines the composite key
            ' gameid,serviceid, zeroes both keys so exactly one can be set later, and marks the
            ' row New. The operating system passed here is the only way to set OperatingSystem,
            ' since that property has no setter.
            MyBase.UseApplicationDataField = False
            Me.TableName = "xgspaths"
            KeyColumns = "gameid,serviceid".Split(","c)
            MyBase.SetValue("gameid", 0)
            MyBase.SetValue("serviceid", 0)

            DefaultSortColumn = "gameid"

            _operatingSystem = operatingSystem

            MyBase.RowStatus = RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Loads a game's row. gameId must be above 0 or ValidateKeys throws before any lookup, and
        ''' a missing row raises an exception rather than leaving an empty object.
        ''' </summary>
        Sub New(ByVal gameId As Integer, ByVal operatingSystem As OperatingSystem)
            Me.New(operatingSystem)

            MyBase.SetValue("gameid", gameId)

            ' Validate keys
            ValidateKeys()

            ' Find by pk
            If Not Me.Find() Then
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(gameId))
            End If
        End Sub

        ''' <summary>
        ''' Loads a service's row, taking the operating system from the cached server the service
        ''' runs on so its paths are normalized for that host. gameid stays 0 from the base
        ''' constructor, which ValidateKeys requires when serviceid is set.
        ''' </summary>
        Sub New(ByVal service As Service)
            Me.New(Server.GetServerFromCache(service.ServerId).OperatingSystem)

            MyBase.SetValue("serviceid", service.ServiceId)

            ' Validate keys
            ValidateKeys()

            ' Find by pk
            If Not Me.Find() Then
                Throw New Exception(Resources.Objects.Game.Message_NotFoundFormat(Me.ServiceId))
            End If
        End Sub

        ''' <summary>
        ''' The value is normalized with FixRelativeFilePath against OperatingSystem both when
        ''' stored and when read, so a row stored in another form is still returned in this object's
        ''' form. Nothing throws instead of being stored.
        ''' </summary>
        Public Property RelativeExecutable() As String
            Get
                Return FileSystem.FixRelativeFilePath(MyBase.GetStringValue("relexe"), Me.OperatingSystem)
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("The value specified was NULL.")
                Else
                    value = FileSystem.FixRelativeFilePath(value, Me.OperatingSystem)
                    MyBase.SetValue("relexe", value)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Reads and writes the same relexe column as RelativeExecutable but without path
        ''' normalization, so setting either property replaces the value the other returns.
        ''' </summary>
        Public Property DockerImage() As String
            Get
                Return MyBase.GetStringValue("relexe")
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("The value specified was NULL.")
                Else
                    MyBase.SetValue("relexe", value)
                End If
            End Set
        End Property

        Public Property GameId() As Integer
            Get
                Return MyBase.GetIntegerValue("gameid")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("gameid")
                Else
                    MyBase.SetValue("gameid", value)
                End If
            End Set
        End Property

        Public Property ServiceId() As Integer
            Get
                Return MyBase.GetIntegerValue("serviceid")
            End Get
            Set(value As Integer)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("serviceid")
                Else
                    MyBase.SetValue("serviceid", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The directory properties below follow the RelativeExecutable pattern but use
        ''' FixRelativePath instead of FixRelativeFilePath, applied with OperatingSystem on both
        ''' read and write.
        ''' </summary>
        Public Property RelativeWorkingDir() As String
            Get
                Return FileSystem.FixRelativePath(MyBase.GetStringValue("relworkingdir"), Me.OperatingSystem)
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("The value specified was NULL.")
                Else
                    value = FileSystem.FixRelativePath(value, Me.OperatingSystem)
                    MyBase.SetValue("relworkingdir", value)
                End If
            End Set
        End Property

        Public Property RelativeSubAdminFiles() As String
            Get
                Return FileSystem.FixRelativePath(MyBase.GetStringValue("relsubadminfiles"), Me.OperatingSystem)
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("The value specified was NULL.")
                Else
                    value = FileSystem.FixRelativePath(value, Me.OperatingSystem)
                    MyBase.SetValue("relsubadminfiles", value)
                End If
            End Set
        End Property

        Public Property RelativeResellerFiles() As String
            Get
                Return FileSystem.FixRelativePath(MyBase.GetStringValue("relresellerfiles"), Me.OperatingSystem)
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("The value specified was NULL.")
                Else
                    value = FileSystem.FixRelativePath(value, Me.OperatingSystem)
                    MyBase.SetValue("relresellerfiles", value)
                End If
            End Set
        End Property

        Public Property RelativeUserFiles() As String
            Get
                Return FileSystem.FixRelativePath(MyBase.GetStringValue("reluserfiles"), Me.OperatingSystem)
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("The value specified was NULL.")
                Else
                    value = FileSystem.FixRelativePath(value, Me.OperatingSystem)
                    MyBase.SetValue("reluserfiles", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Stored exactly as given, with no path normalization; only Nothing is rejected.
        ''' </summary>
        Public Property FilesFolderName() As String
            Get
                Return MyBase.GetStringValue("filesfoldername")
            End Get
            Set(value As String)
                If IsNothing(value) Then
                    Throw New ArgumentNullException("The value specified was NULL.")
                Else
                    MyBase.SetValue("filesfoldername", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Windows default never survives construction, because every constructor passes
        ''' through the first one, which overwrites it.
        ''' </summary>
        Private _operatingSystem As OperatingSystem = SolneZa.SDK.Objects.OperatingSystem.Windows
        Public ReadOnly Property OperatingSystem() As OperatingSystem
            Get
                Return _operatingSystem
            End Get
        End Property

        ''' <summary>
        ''' Stored as 1 or 0. The getter treats a missing value as 0 and anything other than exactly
        ''' 1, such as 2, as False.
        ''' </summary>
        Public Property EnableExternalDownload() As Boolean
            Get
                Return MyBase.GetIntegerValue("enableexternaldownload", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("enableexternaldownload", IIf(value, 1, 0))
            End Set
        End Property

        ''' <summary>
        ''' Unlike the path properties, Nothing is accepted here and saved as an empty string, as in
        ''' the other download text properties.
        ''' </summary>
        Public Property ExternalDownloadUrl() As String
            Get
                Return MyBase.GetStringValue("externaldownloadurl")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If

                MyBase.SetValue("externaldownloadurl", value)
            End Set
        End Property

        Public Property ExternalDownloadSaveName() As String
            Get
                Return MyBase.GetStringValue("externaldownloadsavename")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If

                MyBase.SetValue("externaldownloadsavename", value)
            End Set
        End Property

        Public Property ExternalDownloadExtractOption() As ExternalDownloadExtractOptions
            Get
                ' The stored integer, or 0 when missing, is turned into a string and parsed back
                ' into the enum. Enum.Parse accepts numeric strings, so a stored 3 yields the
                ' member whose value is 3, or an unnamed value 3 if no member has it.
                Return CType([Enum].Parse(GetType(ExternalDownloadExtractOptions), MyBase.GetIntegerValue("externaldownloadextractoption", 0).ToString), ExternalDownloadExtractOptions)
            End Get
            Set(value As ExternalDownloadExtractOptions)
                MyBase.SetValue("externaldownloadextractoption", CInt(value))
            End Set
        End Property

        Public Property ExternalDownloadScriptEngineId() As Integer
            Get
                ' A missing value reads as engine id 1, not 0.
                Return MyBase.GetIntegerValue("externaldownloadscriptengineid", 1)
            End Get
            Set(value As Integer)
                MyBase.SetValue("externaldownloadscriptengineid", value)
            End Set
        End Property

        Public Property ExternalDownloadScript() As String
            Get
                Return MyBase.GetStringValue("externaldownloadscript")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If

                MyBase.SetValue("externaldownloadscript", value)
            End Set
        End Property

        Public Property ExternalDownloadLicense() As String
            Get
                Return MyBase.GetStringValue("steamappid")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If

                MyBase.SetValue("steamappid", value)
            End Set
        End Property

        Public Property ExternalDownloadLicenseAccepted() As Boolean
            Get
                Return MyBase.GetIntegerValue("steamconfirmagreement", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("steamconfirmagreement", IIf(value, 1, 0))
            End Set
        End Property

        Public Property SkipExeError() As Boolean
            Get
                Return MyBase.GetIntegerValue("skipexeerror", 0).Equals(1)
            End Get
            Set(value As Boolean)
                MyBase.SetValue("skipexeerror", IIf(value, 1, 0))
            End Set
        End Property

        '''<summary>
        ''' Validate keys. Throws exceptions if keys are invalid.
        '''</summary>
        Protected Overrides Sub ValidateKeys()
            ' Exactly one key must be positive and the other exactly 0. For example, gameid 5 with
            ' serviceid 0 passes, and gameid 0 with serviceid 7 passes. Both at 0 throws for
            ' gameid. Gameid -1 with serviceid 7 also throws for gameid, because the first branch
            ' is skipped and the second finds gameid is not 0.
            If Me.GameId > 0 Then
                If Not Me.ServiceId = 0 Then
                    Throw New ArgumentOutOfRangeException("serviceid")
                End If
            ElseIf Me.ServiceId > 0 Then
                If Not Me.GameId = 0 Then
                    Throw New ArgumentOutOfRangeException("gameid")
                End If
            Else
                Throw New ArgumentOutOfRangeException("gameid")
            End If
        End Sub

    End Class
End Namespace
