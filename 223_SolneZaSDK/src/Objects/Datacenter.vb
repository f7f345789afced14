Option Strict On
Option Explicit On
Option Infer Off

Imports System.Web
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security
Imports Utility = SolneZa.SDK.Utility

Namespace Objects
    ''' <summary>
    ''' Represents a datacenter in the database
    ''' </summary>
    Public Class Datacenter
        Inherits ObjectBase
#Region "Constructor(s)"

        ''' <summary>
        ''' Create a datacenter object
        ''' </summary>
        Public Sub New()
            TableName = "datacenters"
            KeyColumns = "datacenterId".Split()
            ' New objects start at -1, which ValidateKeys rejects, so an unsaved datacenter is
            ' never looked up by key.
            SetValue("datacenterId", -1)
            DefaultSortColumn = "name"
            UseApplicationDataField = True
            RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub

        ''' <summary>
        ''' Create a datacenter object for the datacenterId
        ''' </summary>
        ''' <param name="datacenterId">Datacenter Id</param>
        Public Sub New(datacenterId As Integer)
            Me.New()
            SetValue("datacenterId", datacenterId)
            ValidateKeys()

            ' Keys are validated before Find. An id below 1 throws ArgumentOutOfRangeException
            ' without a lookup, while a valid id with no row throws a general Exception carrying
            ' the not-found message.
            If Not Find() Then
                Throw New Exception(Resources.Objects.Datacenter.Message_NotFoundFormat(Me.DatacenterId))
            End If
        End Sub

#End Region

#Region "Propert(y/ies)"

        ''' <summary>
        ''' Get the datacenterId value
        ''' </summary>
        Public Property DatacenterId As Integer
            Get
                ' Returns -1 when no id is stored, the same value a new object starts with.
                Return GetIntegerValue("datacenterId", -1)
            End Get
            Set(value As Integer)
                SetValue("datacenterId", value)
            End Set
        End Property

        ''' <summary>
        ''' Get the name of the datacenter
        ''' </summary>
        ''' <exception cref="ArgumentNullException">Name can not be null</exception>
        Public Property Name As String
            Get
                Return GetStringValue("name")
            End Get
            Set(value As String)
                ' Empty strings are rejected too, even though the exception type names only null.
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("name can not be null")
                End If
                SetValue("name", value)
            End Set
        End Property

        ''' <summary>
        ''' Get or set the location of the datacenter, the name if no location is set
        ''' </summary>
        Public Property Location As String
            Get
                ' With no stored location this returns Name, so callers cannot tell a stored
                ' location from the fallback.
                If String.IsNullOrEmpty(GetStringValue("location")) Then
                    Return Name
                Else
                    Return GetStringValue("location")
                End If
            End Get
            Set(value As String)
                ' Empty strings are rejected as well as Nothing, so a stored location cannot be
                ' cleared through this setter.
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("location can not be null")
                End If
                SetValue("location", value)
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 1
        ''' </summary>
        Public Property CustomField1 As String
            Get
                ' CStr of a missing entry gives Nothing, which If() turns into String.Empty. These
                ' custom field getters never return Nothing, even though the setters store Nothing
                ' as given.
                Return If(CStr(CustomFields("customField1")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField1") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 2
        ''' </summary>
        Public Property CustomField2 As String
            Get
                Return If(CStr(CustomFields("customField2")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField2") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 3
        ''' </summary>
        Public Property CustomField3 As String
            Get
                Return If(CStr(CustomFields("customField3")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField3") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 4
        ''' </summary>
        Public Property CustomField4 As String
            Get
                Return If(CStr(CustomFields("customField4")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField4") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 5
        ''' </summary>
        Public Property CustomField5 As String
            Get
                Return If(CStr(CustomFields("customField5")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField5") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 6
        ''' </summary>
        Public Property CustomField6 As String
            Get
                Return If(CStr(CustomFields("customField6")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField6") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 7
        ''' </summary>
        Public Property CustomField7 As String
            Get
                Return If(CStr(CustomFields("customField7")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField7") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 8
        ''' </summary>
        Public Property CustomField8 As String
            Get
                Return If(CStr(CustomFields("customField8")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField8") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 9
        ''' </summary>
        Public Property CustomField9 As String
            Get
                Return If(CStr(CustomFields("customField9")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField9") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 10
        ''' </summary>
        Public Property CustomField10 As String
            Get
                Return If(CStr(CustomFields("customField10")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField10") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 11
        ''' </summary>
        Public Property CustomField11 As String
            Get
                Return If(CStr(CustomFields("customField11")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField11") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 12
        ''' </summary>
        Public Property CustomField12 As String
            Get
                Return If(CStr(CustomFields("customField12")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField12") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 13
        ''' </summary>
        Public Property CustomField13 As String
            Get
                Return If(CStr(CustomFields("customField13")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField13") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 14
        ''' </summary>
        Public Property CustomField14 As String
            Get
                Return If(CStr(CustomFields("customField14")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField14") = value
            End Set
        End Property

        ''' <summary>
        ''' Get or set custom field 15
        ''' </summary>
        Public Property CustomField15 As String
            Get
                Return If(CStr(CustomFields("customField15")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("customField15") = value
            End Set
        End Property

        ''' <summary>
        ''' Enable remote database
        ''' </summary>
        Public Property EnableRemoteDb As Boolean
            Get
                ' CBool reads a missing entry as False, so an unset flag means disabled. A stored
                ' value that cannot be converted to Boolean throws InvalidCastException.
                Return CBool(CustomFields("enableRemoteDb"))
            End Get
            Set(value As Boolean)
                CustomFields("enableRemoteDb") = value
            End Set
        End Property

        ''' <summary>
        ''' Remote database as replication
        ''' </summary>
        Public Property RemoteDbAsReplication As Boolean
            Get
                ' Same conversion as EnableRemoteDb: a missing entry reads as False.
                Return CBool(CustomFields("remoteDbAsReplication"))
            End Get
            Set(value As Boolean)
                CustomFields("remoteDbAsReplication") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the Remote Db Server
        ''' </summary>
        Public Property RemoteDbServer As String
            Get
                Return If(CStr(CustomFields("remoteDbServer")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("remoteDbServer") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the Remote Db User
        ''' </summary>
        Public Property RemoteDbUser As String
            Get
                Return If(CStr(CustomFields("remoteDbUser")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("remoteDbUser") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the Remote Db Password
        ''' </summary>
        Public Property RemoteDbPassword As String
            Get
                Return If(CStr(CustomFields("remoteDbPassword")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("remoteDbPassword") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the Remote Db
        ''' </summary>
        Public Property RemoteDb As String
            Get
                Return If(CStr(CustomFields("remoteDb")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("remoteDb") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the Remote Db Parameters
        ''' </summary>
        Public Property RemoteDbParameters As String
            Get
                Return If(CStr(CustomFields("remoteDbParameters")), String.Empty)
            End Get
            Set(value As String)
                CustomFields("remoteDbParameters") = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the MySQL IP
        ''' </summary>
        Public Property MySqlPluginIp As String
            Get
                ' The MySQL plugin settings come from their own columns through GetStringValue,
                ' not from CustomFields like the remote database settings above.
                Return GetStringValue("mysqlPluginIp")
            End Get
            Set(value As String)
                ' Nothing is stored as an empty string, so this setter never writes a null. The
                ' same holds for the other MySQL plugin setters.
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("mysqlPluginIp", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the MySQL Username
        ''' </summary>
        Public Property MySqlPluginRoot As String
            Get
                Return GetStringValue("mysqlPluginRoot")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("mysqlPluginRoot", value)
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the MySQL Password
        ''' </summary>
        Public Property MySqlPluginPassword As String
            Get
                ' The column holds the encrypted form. Only a non-empty stored value is decrypted,
                ' so an empty column reads back without a decryption call.
                Dim results As String = GetStringValue("mysqlPluginPassword")
                If Not String.IsNullOrEmpty(results) Then
                    results = Encryption.DecryptString128Bit(results)
                End If
                Return results
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                ' Nothing is turned into an empty string first, so EncryptString128Bit always
                ' receives a string. DatacenterLicense.DCDownloadPassword instead stores Nothing
                ' as a plain empty string.
                SetValue("mysqlPluginPassword", Encryption.EncryptString128Bit(value))
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the address to the phpMyAdmin
        ''' </summary>
        Public Property MySqlPluginPhpMyAdmin As String
            Get
                Return GetStringValue("mysqlPluginPhpMyAdmin")
            End Get
            Set(value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If
                SetValue("mysqlPluginPhpMyAdmin", value)
            End Set
        End Property

        Public Property LoafFtpFoldersFromMaster As Boolean
            Get
                ' The CustomFields key is loadFtpFoldersFromMaster; a missing entry reads as
                ' False.
                Return CBool(CustomFields("loadFtpFoldersFromMaster"))
            End Get
            Set(value As Boolean)
                CustomFields("loadFtpFoldersFromMaster") = value
            End Set
        End Property

#End Region

#Region "Method(s)"

        ''' <summary>
        ''' Validate the key(s)
        ''' </summary>
        ''' <exception cref="ArgumentOutOfRangeException">Key(s) have not been set to a valid value</exception>
        Protected Overrides Sub ValidateKeys()
            ' Ids below 1 are rejected, including the -1 that new objects start with.
            If DatacenterId < 1 Then
                Throw New ArgumentOutOfRangeException("datacenterId can not be less than 1")
            End If
        End Sub

        ''' <summary>
        ''' Get all datacenters from the system
        ''' </summary>
        ''' <returns>List of datacenters</returns>
        Public Shared Function GetDatacenters() As ObjectList
            Return GetDatacenters(String.Empty)
        End Function

        ''' <summary>
        ''' Get datacenters that have the string in the name
        ''' </summary>
        ''' <param name="search">Search string</param>
        ''' <returns>List of datacenters</returns>
        Public Shared Function GetDatacenters(ByVal search As String) As ObjectList
            Dim datacenterQuery As New Datacenter()
            Dim wherelist As New SolneZa.Interfaces.Database.WhereList()
            ' Nothing or an empty search adds no condition, so every datacenter is returned.
            If Not String.IsNullOrEmpty(search) Then
                ' A search that starts or ends with % is used as the LIKE pattern unchanged, so
                ' the caller controls the match. Otherwise it is wrapped on both sides: "east"
                ' becomes "%east%" and matches any name containing east.
                If search.EndsWith("%") Or search.StartsWith("%") Then
                    wherelist.Add("name", SolneZa.Interfaces.Database.ColumnOperator.Like, search)
                Else
                    wherelist.Add("name", SolneZa.Interfaces.Database.ColumnOperator.Like, String.Format("%{0}%", search))
                End If
            End If
            Return datacenterQuery.GetObjectList(wherelist)
        End Function

        ''' <summary>
        ''' Get the selected datacenter from the query string and cache it for future use
        ''' </summary>
        ''' <returns>Object that match the querystring parameter if found, otherwise null</returns>
        Public Shared Function GetSelectedDatacenter() As Datacenter
            ' Caches the loaded datacenter in Utility.PageLoadVariables under
            ' "selectedDatacenter", so later calls return that same object without reading the
            ' query string or the database again. When datacenterId is missing or not numeric,
            ' Nothing is returned and nothing is cached, so each later call checks the query
            ' string again.
            Dim pageVariables As Hashtable = Utility.PageLoadVariables
            If pageVariables("selectedDatacenter") Is Nothing Then
                Dim datacenterIdValue As String = HttpContext.Current.Request.QueryString("datacenterId")
                ' IsNumeric accepts values that are not whole numbers or do not fit an Integer.
                ' CInt rounds "2.5" to 2 (half to even), and a value such as "99999999999" throws
                ' OverflowException. A numeric id below 1, or one with no row, throws from the
                ' constructor instead of returning Nothing.
                If (datacenterIdValue IsNot Nothing) AndAlso IsNumeric(datacenterIdValue) Then
                    pageVariables("selectedDatacenter") = New Datacenter(CInt(datacenterIdValue))
                    Return DirectCast(pageVariables("selectedDatacenter"), Datacenter)
                Else
                    Return Nothing
                End If
            Else
                Return DirectCast(pageVariables("selectedDatacenter"), Datacenter)
            End If
        End Function

        ''' <summary>
        ''' Code that will run before the Datacenter object is deleted but after the checks, allows you to impose a condition
        ''' </summary>
        ''' <returns>True if the datacenter can be deleted</returns>
        Protected Overrides Function PreDelete() As Boolean
            ' Reuses the object's existing database manager when it has one, and creates a new one
            ' only when it does not.
            Dim db As SolneZa.Interfaces.Database.IDatabaseProvider = GetDatabaseManager()
            If db Is Nothing Then
                db = DatabaseManager.CreateDatabaseManager()
            End If
            ' Deletion is refused by throwing Message_DatacenterInUse, not by returning False,
            ' whenever any gameServersLive row still holds this datacenterId. The base PreDelete
            ' runs only after this check passes.
            Dim dt As System.Data.DataTable = db.Execute(String.Format("select * from gameServersLive where datacenterId='{0}'", DatacenterId))
            If dt.Rows.Count > 0 Then
                Throw New Exception(Resources.Objects.Datacenter.Message_DatacenterInUse)
            End If
            Return MyBase.PreDelete()
        End Function

#End Region
    End Class
End Namespace
