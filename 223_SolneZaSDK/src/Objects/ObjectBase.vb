Imports System.Data
Imports System.Reflection
Imports System.Xml
Imports SolneZa
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Integration
Imports SolneZa.SDK.Security
Imports SolneZa.SDK.Scripting

Namespace Objects
    ''' <summary>
    ''' Base for table-backed records. The row lives in ObjectData at RowId, RowStatus decides
    ''' between insert and update in Save, and stamps plus custom fields are XML inside the app_data
    ''' column.
    ''' </summary>
    Partial Public MustInherit Class ObjectBase
        Inherits SDKBase

#Region "Definitions"

        ''' <summary>
        ''' Shared by all instances and keyed by the short type Name, so two types with the same
        ''' Name in different namespaces use one entry. Writes take the lock and reads do not.
        ''' </summary>
        Protected Shared ObjectPropertiesCache As New Dictionary(Of String, PropertyInfo())

        Private m_disableModuleCommands As Boolean = False
        Private m_updateTimeModified As Boolean = True
        ''' <summary>
        ''' False means m_appData must be rebuilt from the app_data column before use. LoadXmlData
        ''' clears m_appData when this is False.
        ''' </summary>
        Private XmlDataLoaded As Boolean = False
        Private m_appData As XmlField

#End Region

#Region "Constructors"

        Sub New()
            ' Upper bound for random single-column keys. Random.Next excludes its upper bound, so
            ' generated keys fall in 1 to MaxGeneratedId - 1.
            MaxGeneratedId = Int32.MaxValue
        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Key values joined with "_" in KeyColumns order. For example, key columns holding 5 and
        ''' 12 give "5_12".
        ''' </summary>
        Public ReadOnly Property UniqueKeyValue As String
            Get
                Dim arrKeys() As String = Nothing
                For Each key As String In KeyColumns
                    If arrKeys Is Nothing Then
                        ReDim arrKeys(0)
                    Else
                        ReDim Preserve arrKeys(arrKeys.Length)
                    End If
                    ' Reading through GetValue with a default adds a missing key column as an
                    ' empty string column, so this getter can change ObjectData.
                    arrKeys(arrKeys.Length - 1) = GetValue(key, String.Empty)
                Next

                Return String.Join("_", arrKeys)
            End Get
        End Property


#Region "Search Properties"

        Public Overridable ReadOnly Property SearchGroup As String
            Get
                ' By default, results are grouped by full type name.
                Return [GetType]().ToString
            End Get
        End Property

        Public Overridable ReadOnly Property SearchDisplay As String
            Get
                ' Defaults to the joined key values when a subclass gives no better display text.
                Return UniqueKeyValue
            End Get
        End Property

        Public Overridable ReadOnly Property SearchUrl As String
            Get
                ' Nothing means the result has no link unless a subclass overrides this.
                Return Nothing
            End Get
        End Property

#End Region

#Region "Security"

        ''' <summary>
        ''' Gets the security type used to validate object permissions.
        ''' </summary>
        ''' <returns>The security type as .NET type.</returns>
        Public Overridable Function GetSecurityClassName(ByVal permission As Security.ObjectPermission) As String
            ' Permission checks use the full type name whatever permission is asked. Subclasses
            ' can override this to share another type's rules.
            Return [GetType]().ToString()
        End Function

#End Region

#Region "Custom Fields/Variables"

        ''' <summary>
        ''' Gets a value from an .xml object stored in the app_data column or a custom column.
        ''' </summary>
        ''' <param name="appKey">Column name for custom columns, AppData for app_data column, AppData:AppKey for a key within the app_data column</param>
        ''' <param name="propertyName">The property to get the value for</param>
        ''' <returns>The value associated with the appKey/propertyName combination</returns>
        Private Function GetCustomValue(appKey As String, propertyName As String) As Object
            ' Custom values live in the XmlField parsed from app_data, so it must be loaded before
            ' any lookup.
            If Not XmlDataLoaded Then
                LoadXmlData()
            End If

            ' An empty appKey reads straight from the top-level app_data set.
            If String.IsNullOrEmpty(appKey) Then
                Return m_appData.GetValue(propertyName)
            End If

            ' A non-empty appKey names a nested settings block stored as XML text under that key
            ' in app_data.
            Return Me.GetModuleSettings(appKey).GetValue(propertyName)
        End Function

        ''' <summary>
        ''' Sets an xml value in the app_data column or a custom database column
        ''' </summary>
        ''' <param name="appKey">Column name for custom columns, AppData for app_data column, AppData:AppKey for a key within the app_data column</param>
        ''' <param name="propertyName">The property name to set the value for</param>
        ''' <param name="value">The value for the property name</param>
        Private Sub SetCustomValue(appKey As String, propertyName As String, value As Object)
            ' Load first so the write goes into the XmlField that Save later serializes.
            If Not XmlDataLoaded Then
                LoadXmlData()
            End If

            If String.IsNullOrEmpty(appKey) Then
                m_appData.SetValue(propertyName, value)
            Else
                ' GetModuleSettings builds a new XmlField from the stored text on every call. The
                ' changed block must be serialized back into AppData, or the change is lost.
                Dim xmlField As XmlField = GetModuleSettings(appKey)
                xmlField.SetValue(propertyName, value)
                AppData.SetValue(appKey, xmlField.ToString())
            End If

        End Sub

        ''' <summary>
        ''' Reads a custom column or a custom variable from the app_data column.
        ''' </summary>
        ''' <param name="key">The key/column name to read.</param>
        ''' <returns>The value for the requested key/column name.</returns>
        Private Function GetCustomValue(key As String) As Object
            If key.StartsWith("AppData:") Then key = key.Substring("AppData:".Length)
            Return GetCustomValue(Nothing, key)
        End Function

        ''' <summary>
        ''' Sets a custom column or a custom variable in the app_data column.
        ''' </summary>
        ''' <param name="key">The key/column name to save.</param>
        ''' <param name="value">The value to set for the key/column name.</param>
        Private Sub SetCustomValue(key As String, value As Object)
            ' A single key always targets the top-level app_data set; "AppData:name" names the entry name.
            If key.StartsWith("AppData:") Then key = key.Substring("AppData:".Length)
            SetCustomValue(Nothing, key, value)
        End Sub

        ''' <summary>
        ''' Gets a value from a custom column in the main table or a custom key in the app_data column of this object.
        ''' </summary>
        ''' <remarks>Uses the same mechanism and format as app_data replacements.</remarks>
        <DatabaseField("SUBSTRING(SUBSTRING(![Table].app_data, LOCATE('key=""![Custom]"" value=""', ![Table].app_data) + CHAR_LENGTH('key=""![Custom]"" value=""')),1, locate('""', substr(![Table].app_data, LOCATE('key=""![Custom]"" value=""', ![Table].app_data) + CHAR_LENGTH('key=""![Custom]"" value=""'))) -1)")>
        Public Overridable ReadOnly Property CustomFields As CustomFieldsManager
            Get
                ' One manager per object, created on first use. It holds no values itself and
                ' forwards every read and write to this object. The formula above takes the text
                ' between the quotes after key="name" value=" in app_data, so the same values can
                ' be read in SQL.
                If m_customFields Is Nothing Then
                    m_customFields = New CustomFieldsManager(Me)
                End If

                Return m_customFields
            End Get
        End Property

        ''' <summary>
        ''' Indexer over custom values. A key "block?name" addresses name inside the nested settings
        ''' block "block". A key without "?" addresses the top-level app_data set.
        ''' </summary>
        Public Class CustomFieldsManager
            Private m_object As ObjectBase

            Public Sub New(obj As ObjectBase)
                m_object = obj
            End Sub

            Default Public Property Item(key As String) As Object
                Get
                    ' Only the first two parts of the split are used, so "a?b?c" reads b from
                    ' block a.
                    Dim keys As String() = key.Split("?"c)
                    If keys.Length = 1 Then
                        Return m_object.GetCustomValue(key)
                    End If

                    Return m_object.GetCustomValue(keys(0), keys(1))
                End Get
                Set(value As Object)
                    ' Same split as the getter, so a value is written where the same key reads it.
                    Dim keys As String() = key.Split("?"c)
                    If keys.Length = 1 Then
                        m_object.SetCustomValue(key, value)
                    Else
                        m_object.SetCustomValue(keys(0), keys(1), value)
                    End If


                    ' Update the modified status
                    m_object.UpdateRowModifiedStatus()
                End Set
            End Property
        End Class

        Private m_customFields As CustomFieldsManager


#End Region

#End Region

#Region "Meta data"
        ''' <summary>
        ''' Stored in app_data as UTC and shown in the current time zone. A missing value returns
        ''' 1900-01-01 unconverted, which callers can test for.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date
            Get
                If Not XmlDataLoaded Then
                    LoadXmlData()
                End If
                If m_appData Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    If m_appData.GetValue("CreatedOn") Is Nothing Then
                        Return New DateTime(1900, 1, 1)
                    Else
                        Return Dates.UniversalTimeToCurrentTimeZone(Date.SpecifyKind(CDate(m_appData.GetValue("CreatedOn")), DateTimeKind.Utc))
                    End If
                End If
            End Get
        End Property


        ''' <summary>
        ''' User id of the creator. It reads 1 when the stamp is missing or not numeric. Save
        ''' replaces any value of 1 or less with the saving user on insert.
        ''' </summary>
        Public Property CreatedBy() As Integer
            Get
                If Not XmlDataLoaded Then
                    LoadXmlData()
                End If
                If m_appData Is Nothing Then
                    Return 1
                Else
                    If m_appData.GetValue("CreatedBy") Is Nothing Then
                        Return 1
                    Else
                        If Not IsNumeric(m_appData.GetValue("CreatedBy")) Then
                            Return 1
                        Else
                            Return CInt(m_appData.GetValue("CreatedBy"))
                        End If
                    End If
                End If
            End Get
            Set(ByVal value As Integer)
                ' The creator can only be set before the first insert. Both New states are
                ' accepted, and any other status throws below.
                If RowStatus = Objects.RowStatus.New Or RowStatus = Objects.RowStatus.NewModified Then
                    If Not XmlDataLoaded Then
                        LoadXmlData()
                    End If
                    ' Without loaded app_data the value is dropped silently and no exception is
                    ' thrown.
                    If m_appData Is Nothing Then
                        Return
                    Else
                        ' This setter does not change RowStatus. Save still inserts because it
                        ' marks the row when the XmlField reports a change.
                        m_appData.SetValue("CreatedBy", value)
                        Return
                    End If
                End If
                Throw New Exception("The property can not be changed for an existing record")
            End Set
        End Property

        ''' <summary>
        ''' Set by Save on updates only, in UTC, and shown in the current time zone. Until the first
        ''' update it reads as 1900-01-01.
        ''' </summary>
        Public ReadOnly Property ModifiedOn As Date
            Get
                If Not XmlDataLoaded Then
                    LoadXmlData()
                End If
                If m_appData Is Nothing Then
                    Return New DateTime(1900, 1, 1)
                Else
                    If m_appData.GetValue("ModifiedOn") Is Nothing Then
                        Return New DateTime(1900, 1, 1)
                    Else
                        Return Dates.UniversalTimeToCurrentTimeZone(Date.SpecifyKind(CDate(m_appData.GetValue("ModifiedOn")), DateTimeKind.Utc))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Falls back to 1 when the stamp is missing or not numeric, the same as CreatedBy.
        ''' </summary>
        Public ReadOnly Property ModifiedBy() As Integer
            Get
                If Not XmlDataLoaded Then
                    LoadXmlData()
                End If
                If m_appData Is Nothing Then
                    Return 1
                Else
                    If m_appData.GetValue("ModifiedBy") Is Nothing Then
                        Return 1
                    Else
                        If Not IsNumeric(m_appData.GetValue("ModifiedBy")) Then
                            Return 1
                        Else
                            Return CInt(m_appData.GetValue("ModifiedBy"))
                        End If
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Free text kept in app_data. It is not a table column.
        ''' </summary>
        Public Property Notes() As String
            Get
                If Not XmlDataLoaded Then
                    LoadXmlData()
                End If
                If m_appData Is Nothing Then
                    Return String.Empty
                Else
                    If m_appData.GetValue("Notes") Is Nothing Then
                        Return String.Empty
                    Else
                        Return m_appData.GetValue("Notes").ToString()
                    End If
                End If
            End Get
            Set(ByVal value As String)
                If Not XmlDataLoaded Then
                    LoadXmlData()
                End If
                If Not m_appData Is Nothing Then
                    ' Stored with an explicit String type, so a numeric-looking note stays text.
                    m_appData.SetValue("Notes", value, GetType(String))

                    ' Marks the row so the next Save writes app_data.
                    Me.UpdateRowModifiedStatus()
                End If
            End Set
        End Property
#End Region


#Region "Properties"

        Private m_skipSecurityCheck As Boolean = False

        ''' <summary>
        ''' Gets or sets whether permission is needed to access this object
        ''' 
        ''' However if this property is set to true, any security check
        ''' for this object instance will be skipped. This property should not be set to true
        ''' by default. It is meant for use in hooks and extensions where there is a chance that
        ''' this would break a calling extension or hook if an exception was thrown because of permissions
        ''' not being present.
        ''' </summary>
        Public Property SkipSecurityCheck() As Boolean
            Get
                ' The global switch wins, so setting this to False cannot force checks while the
                ' global flag is on. Outside a web environment the global flag is always True.
                If GlobalSkipSecurityCheck Then Return True

                Return m_skipSecurityCheck
            End Get
            Set(ByVal value As Boolean)
                m_skipSecurityCheck = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets whether module commands should be disabled for this object.
        ''' </summary>
        ''' <value>Disables module commands for this object if true.</value>
        Public Property DisableModuleCommands() As Boolean
            Get
                ' When True, both ExecuteModuleCommand overloads return an empty list without
                ' calling any hook.
                Return m_disableModuleCommands
            End Get
            Set(ByVal value As Boolean)
                m_disableModuleCommands = value
            End Set
        End Property

        Private m_useAppData As Boolean = True
        ''' <summary>
        ''' Gets/Sets whether or not this object should process the appdata field if it is present in
        ''' the database or object data. Default value is True.
        ''' </summary>
        ''' <remarks>
        ''' Default is true.
        ''' </remarks>
        Public Property UseApplicationDataField() As Boolean
            Get
                ' When False, Save drops the app_data column from ObjectData before writing, so
                ' stamps and custom fields are not stored.
                Return m_useAppData
            End Get
            Set(ByVal value As Boolean)
                m_useAppData = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets the status of the GetRowStatus that represents the main datarow of this object.
        ''' </summary>
        ''' <remarks>
        ''' Set to New by default.
        ''' </remarks>
        Public Overridable Property RowStatus() As RowStatus
            Get
                ' Save inserts only for NewModified and updates only for DataModified. New and
                ' NotModified rows are not written.
                Return m_rowStatus
            End Get
            Set(ByVal value As RowStatus)
                m_rowStatus = value
            End Set
        End Property

        Private m_rowStatus As SolneZa.SDK.Objects.RowStatus = RowStatus.New
        Private m_objData As DataTable
        ''' <summary>
        ''' Gets or sets the datatable object in which will serve as the data for this object.
        ''' This property can be used to pre-populate the data for this object to maximize performance
        ''' by reducing the amount of database queries that are performed in a single session.
        ''' </summary>
        ''' <remarks>
        ''' This property should be used in accordance with the RowId property.
        ''' </remarks>
        Public Property ObjectData() As DataTable
            Get
                ' Several objects may share one table, each with its own RowId, as GetObjectList
                ' sets them up. Changes through one object are visible to the others.
                Return m_objData
            End Get
            Set(ByVal value As DataTable)
                m_objData = value
            End Set
        End Property

        Private m_rowId As Integer = -1
        ''' <summary>
        ''' Gets or sets the row within the datatable for which data will be stored and will serve
        ''' as the data store for get/set operations. The default value is -1 indicating that no
        ''' data rows are present.
        ''' </summary>
        Public Property RowId() As Integer
            Get
                ' Must index an existing row of ObjectData before any value is read or written.
                ' EnsureColumn sets it to 0 when it creates the table.
                Return m_rowId
            End Get
            Set(ByVal value As Integer)
                m_rowId = value
            End Set
        End Property

        Private m_tableName As String = Nothing
        ''' <summary>
        ''' Gets or sets the name of the database table that will serve as the persistent store source
        ''' for this object.
        ''' </summary>
        Public Property TableName() As String
            Get
                Return m_tableName
            End Get
            Set(ByVal value As String)
                ' Nothing is rejected here, but the field itself starts as Nothing, so a subclass
                ' must set it before Find, Save or key generation.
                If IsNothing(value) Then
                    Throw New ArgumentNullException("Table name cannot be null")
                Else
                    m_tableName = value
                End If
            End Set
        End Property

        Private m_keyColumns As String() = Nothing
        ''' <summary>
        ''' Gets or sets string array which contains the names of the columsn from the table name that
        ''' serve as the key columns.
        ''' </summary>
        Protected Property KeyColumns() As String()
            Get
                ' Column names only. They are used for the WHERE of updates, deletes and finds,
                ' for DataTable primary keys, and for key generation.
                Return m_keyColumns
            End Get
            Set(ByVal value As String())
                m_keyColumns = value
            End Set
        End Property

        Private m_defaultSortColumn As String = Nothing
        ''' <summary>
        ''' Gets or sets the column used to sort object lists when no other order is given.
        ''' </summary>
        Protected Property DefaultSortColumn() As String
            Get
                Return m_defaultSortColumn
            End Get
            Set(ByVal value As String)
                ' Only a non-null column can be set. It then takes precedence over AdvancedSort in
                ' MakeDefaultOrderList.
                If IsNothing(value) Then
                    Throw New ArgumentNullException("Default sort column cannot be null")
                Else
                    m_defaultSortColumn = value
                End If
            End Set
        End Property

        Private m_advancedSort As New OrderList
        ''' <summary>
        ''' Gets the list of sort orders used when no default sort column is set.
        ''' </summary>
        Protected ReadOnly Property AdvancedSort() As OrderList
            Get
                ' Used only when DefaultSortColumn is Nothing.
                Return m_advancedSort
            End Get
        End Property

        Private m_queryRowCount As Integer
        Protected Property QueryRowCount() As Integer
            Get
                Return m_queryRowCount
            End Get
            Set(ByVal value As Integer)
                m_queryRowCount = value
            End Set
        End Property

        Private m_queryOffset As Integer
        Protected Property QueryOffset() As Integer
            Get
                Return m_queryOffset
            End Get
            Set(ByVal value As Integer)
                m_queryOffset = value
            End Set
        End Property

        Private m_queryRowsFound As Integer
        Protected Property QueryRowsFound() As Integer
            Get
                Return m_queryRowsFound
            End Get
            Set(ByVal value As Integer)
                m_queryRowsFound = value
            End Set
        End Property

        Private m_selectInfo As New SelectInfo
        Protected Property SelectInfo() As SelectInfo
            Get
                Return m_selectInfo
            End Get
            Set(ByVal value As SelectInfo)
                m_selectInfo = value
            End Set
        End Property

        Private m_selectColumns As New ColumnList
        Protected Property SelectColumns() As ColumnList
            Get
                Return m_selectColumns
            End Get
            Set(ByVal value As ColumnList)
                m_selectColumns = value
            End Set
        End Property

        Private m_selectTables As New TableList
        Protected Property SelectTables() As TableList
            Get
                Return m_selectTables
            End Get
            Set(ByVal value As TableList)
                m_selectTables = value
            End Set
        End Property

        Private m_selectWhere As New WhereList
        Protected Property SelectWhere() As WhereList
            Get
                Return m_selectWhere
            End Get
            Set(ByVal value As WhereList)
                m_selectWhere = value
            End Set
        End Property

        ''' <summary>
        ''' Gets the application data stored in the app_data column of this object.
        ''' </summary>
        Public ReadOnly Property AppData() As XmlField
            Get
                If Not XmlDataLoaded Then
                    LoadXmlData()
                End If
                ' Loads on first access, so reading AppData can add an app_data column to
                ' ObjectData.
                Return m_appData
            End Get
        End Property

        ''' <summary>
        ''' The default holds one empty string, which matches no property name.
        ''' </summary>
        Private m_excludeReplaceProperties() As String = New String() {String.Empty}
        Public Property ExcludeReplaceProperties() As String()
            Get
                If m_excludeReplaceProperties Is Nothing Then
                    ' ReDim Preserve with upper bound -1 turns Nothing into an empty array, so
                    ' Array.IndexOf callers never get Nothing.
                    ReDim Preserve m_excludeReplaceProperties(-1)
                End If
                Return m_excludeReplaceProperties
            End Get
            Set(ByVal value As String())
                m_excludeReplaceProperties = value
            End Set
        End Property


        ''' <summary>
        ''' Gets or sets whether the UpdateModifiedBy field for objects that 
        ''' support it should be updated when saving. The assigned value for
        ''' the userid will be the value specified by the middle tier context 
        ''' as this is populated when using web channels.
        ''' </summary>
        ''' <remarks>A default value of True indicates that this property should be
        ''' set if present when saving this object.</remarks>
        Protected Property UpdateModifiedBy() As Boolean
            Get
                ' Controls both the ModifiedBy and the ModifiedOn stamps, not only the user id.
                Return m_updateTimeModified
            End Get
            Set(ByVal value As Boolean)
                m_updateTimeModified = value
            End Set
        End Property

        ''' <summary>
        ''' Gets or sets whether the searches performed by this object should be cached.
        ''' </summary>
        Public Property EnableCacheForObjectList As Boolean = False

        ''' <summary>
        ''' Contains whether the global web datatable search should be disabled.
        ''' In addition, this property should only be set to false (default) if you 
        ''' are absolutely sure that all of your object saves have been routed through
        ''' the objects standard Save function. 
        '''
        ''' A classic example of when you WOULD NEED TO SET IT TO TRUE (meaning, the datatable
        ''' cache should be cleared and the data reloaded from the database immediately) is as follows:
        ''' 
        ''' If you have a server side code in an .aspx file, .ascx file, or a class module in the 
        ''' App_Code directory of the website, and you select data directly via SQL in a block
        ''' of code that is right before where you save any data using the SkipSecurity option of 
        ''' the Save method, and you have not saved any data in the meantime or manually flushed the cache,
        ''' you WILL need to set this to true otherwise the newly saved data will not show up in your select statement.
        ''' 
        ''' Although most developers will not encounter this specific situation it should be kept in the forefront of 
        ''' your mind when saving/loading data in these environments.
        ''' </summary>
        Public Shared Property GlobalDisableWebDataTableCache() As Boolean
            Get
                ' Outside a web request there is no per-page store, so the cache is never disabled
                ' there.
                If Not Utility.IsWebEnvironment() Then Return False

                Dim pageVars As Hashtable = Utility.PageLoadVariables
                If pageVars IsNot Nothing AndAlso pageVars.ContainsKey("DatatableCache") Then
                    ' Kept in the page-load variables, so the setting lasts only for the current
                    ' request.
                    Return CBool(pageVars("DatatableCache"))
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                If Not Utility.IsWebEnvironment() Then
                    ' Outside a web environment there is no per-page store to hold the setting, so
                    ' assigning is an error.
                    Throw New Exception("This property can only be set in a web environment")
                End If
                Dim pageVars As Hashtable = Utility.PageLoadVariables
                If pageVars IsNot Nothing Then
                    pageVars("DatatableCache") = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Contains whether the security check for all BMO objects should be globally
        ''' turned off for the current channel/application.
        ''' </summary>
        Public Shared Property GlobalSkipSecurityCheck() As Boolean
            Get
                ' Outside a web environment every object skips permission checks. No user session
                ' exists there to check against.
                If Not Utility.IsWebEnvironment() Then Return True

                Dim pageVars As Hashtable = Utility.PageLoadVariables
                If pageVars IsNot Nothing AndAlso pageVars.ContainsKey("GlobalSkipSecurityCheck") Then
                    Return CBool(pageVars("GlobalSkipSecurityCheck"))
                End If

                Return False
            End Get
            Set(ByVal value As Boolean)
                ' Outside a web environment the assignment is ignored, and the getter keeps
                ' returning True.
                If Utility.IsWebEnvironment Then
                    Dim pageVars As Hashtable = Utility.PageLoadVariables
                    If Not pageVars Is Nothing Then
                        pageVars("GlobalSkipSecurityCheck") = value
                    End If
                End If
            End Set
        End Property

        Private m_dbManager As IDatabaseProvider
        ''' <summary>
        ''' True when this object created its provider and must dispose it. It is False for the page
        ''' connection or one handed in through SetDatabaseManager.
        ''' </summary>
        Private autoDispose As Boolean = True

#End Region

#Region "Data store accessor helper methods"

        ''' <summary>
        ''' Gets a String value from the data source with the specified column name.
        ''' </summary>
        ''' <param name="ColumnName">The column name to retrieve data from.</param>
        ''' <returns>string datatype</returns>
        Protected Function GetStringValue(ByVal ColumnName As String) As String
            ' A missing column is created as a String column, and the empty default comes back.
            Return GetValue(ColumnName, String.Empty).ToString
        End Function

        ''' <summary>
        ''' Gets a Integer value from the data provider based on the column name
        ''' </summary>
        ''' <param name="ColumnName">The column name to retrieve data from.</param>
        ''' <param name="DefaultValue">The default value of the column in the event that the column could not be found.</param>
        ''' <returns>Integer datatype</returns>
        Protected Function GetIntegerValue(ByVal ColumnName As String, ByVal DefaultValue As Integer) As Integer
            Return GetValue(ColumnName, DefaultValue)
        End Function

        ''' <summary>
        ''' Gets a Integer value from the data provider based on the column name
        ''' </summary>
        ''' <param name="ColumnName">The column name to retrieve data from.</param>
        ''' <returns>Integer datatype</returns>
        Protected Function GetIntegerValue(ByVal ColumnName As String) As Integer
            Return GetValue(ColumnName, 0)
        End Function

        Protected Function GetUIntegerValue(ByVal ColumnName As String) As UInteger
            ' The default is typed as UInteger so that a missing column is created with that type.
            Return GetValue(ColumnName, CType(0, UInteger))
        End Function

        ''' <summary>
        ''' Gets a Double value from the data provider based on the column name
        ''' </summary>
        ''' <param name="ColumnName">The column name to retrieve data from.</param>
        ''' <returns>Double datatype</returns>
        Protected Function GetDoubleValue(ByVal ColumnName As String) As Double
            Return GetValue(ColumnName, 0.0R)
        End Function

        ''' <summary>
        ''' Gets a Long value from the data provider based on the column name
        ''' </summary>
        ''' <param name="ColumnName">The column name to retrieve data from.</param>
        ''' <returns>Long datatype</returns>
        Protected Function GetLongValue(ByVal ColumnName As String) As Long
            Return GetValue(ColumnName, 0L)
        End Function

        ''' <summary>
        ''' Gets a DateTime value from the data provider based on the column name
        ''' </summary>
        ''' <param name="ColumnName">The column name to retrieve data from.</param>
        Protected Function GetDateTimeValue(ByVal ColumnName As String) As Date
            ' Values are marked as UTC without conversion, because SetValue stores UTC. A null or
            ' missing value returns 1900-01-01.
            Return Date.SpecifyKind(GetValue(ColumnName, New Date(1900, 1, 1)), DateTimeKind.Utc)
        End Function

        ''' <summary>
        ''' Gets the value using the Column Name. No typed value is returned
        ''' </summary>
        Private Function GetValue(ByVal ColumnName As String, ByVal DefaultValue As Object) As Object
            ' DefaultValue must not be Nothing, because its type decides the type of any column
            ' created here.
            If ObjectData Is Nothing Then EnsureColumn(ColumnName, DefaultValue.GetType)
            If Not ObjectData.Columns.Contains(ColumnName) Then EnsureColumn(ColumnName, DefaultValue.GetType)

            Dim returnValue As Object = ObjectData.Rows(RowId)(ColumnName)

            ' If the returnValue is of type DBNull, then
            ' make it Nothing. Usually used by lite
            ' services
            If IsDBNull(returnValue) Then returnValue = DefaultValue

            Return returnValue
        End Function

        ''' <summary>
        ''' Gets the value using the Column Name. No typed value is returned
        ''' </summary>
        Private Function GetValue(ByVal ColumnName As String) As Object
            ' Unlike the overload with a default, this one never creates a column. It throws when
            ' the row or the column is missing.
            If ObjectData.Rows.Count = 0 Then Throw New Exception("No data present in current data object.")
            If Not ObjectData.Columns.Contains(ColumnName) Then Throw New Exception("Column name (" & ColumnName & ") does not exist.")

            Dim returnValue As Object = ObjectData.Rows(RowId)(ColumnName)

            ' DBNull values come back unchanged, and only Date values are marked as UTC.
            If returnValue IsNot Nothing AndAlso TypeOf (returnValue) Is Date Then
                returnValue = Date.SpecifyKind(CType(returnValue, Date), DateTimeKind.Utc)
            End If

            Return returnValue
        End Function

#End Region

#Region "Virtual Methods"

        ''' <summary>
        ''' Copies the contents of the current instance to the object instance passed in.
        ''' </summary>
        ''' <param name="o">The object to copy values 2.</param>
        Public Sub CopyTo(ByVal o As ObjectBase)
            ' The DataTable reference is shared, not copied, so both objects edit the same row.
            ' The target parses its own app_data on first access.
            o.ObjectData = Me.ObjectData
            o.RowId = Me.RowId
            o.RowStatus = RowStatus
        End Sub

        ''' <summary>
        ''' Tests whether the read action can be performed.
        ''' </summary>
        ''' <returns>boolean permission</returns>
        Public Overridable Function CanRead() As Boolean
            ' Do not perform any security checks if GlobalSkipSecurityCheck
            ' is set to True.
            '
            If SkipSecurityCheck Then
                ' No security checks should be performed
                Return True
            End If

            ' Returns True or throws SecurityException. The base check never returns False.
            If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated() Then
                ' If this is a User object and we are reading the current
                ' user outside the context of the control panel, always grant permission.
                If TypeOf Me Is User AndAlso CType(Me, User).UserId = Session.GetCurrentUser().UserId Then Return True

                If SolneZa.SDK.Security.SecurityManager.UserHasObjectPermissions(Session.GetCurrentUser(), Me, Security.ObjectPermission.Read) Then
                    Return True
                Else
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
            Else
                ' Anonymous web requests are refused. Code outside a web environment is allowed.
                If Utility.IsWebEnvironment AndAlso Not Session.IsAuthenticated() Then
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        ''' Tests whether the save action can be performed.
        ''' </summary>
        ''' <returns>boolean permission</returns>
        Public Overridable Function CanSave() As Boolean
            ' Do not perform any security checks if GlobalSkipSecurityCheck
            ' is set to True.
            '
            If SkipSecurityCheck Then
                ' No security checks should be performed
                Return True
            End If

            If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated() Then
                Dim permission As Security.ObjectPermission = 0
                ' Rows not yet inserted need Create permission, and inserted rows need Edit.
                If RowStatus = Objects.RowStatus.NewModified Or RowStatus = Objects.RowStatus.New Then
                    permission = Security.ObjectPermission.Create
                Else
                    permission = Security.ObjectPermission.Edit
                End If

                If SolneZa.SDK.Security.SecurityManager.UserHasObjectPermissions(Session.GetCurrentUser(), Me, permission) Then
                    Return True
                Else
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
            Else
                If Utility.IsWebEnvironment AndAlso Not Session.IsAuthenticated() Then
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        ''' Tests whether the delete action can be performed.
        ''' </summary>
        ''' <returns>boolean permission</returns>
        Public Overridable Function CanDelete() As Boolean
            ' Do not perform any security checks if GlobalSkipSecurityCheck
            ' is set to True.
            '
            If SkipSecurityCheck Then
                ' No security checks should be performed
                Return True
            End If

            If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated() Then
                ' Same outcome rules as CanRead: True, or SecurityException when the permission is
                ' missing.
                If SolneZa.SDK.Security.SecurityManager.UserHasObjectPermissions(Session.GetCurrentUser(), Me, Security.ObjectPermission.Delete) Then
                    Return True
                Else
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                End If
            Else
                If Utility.IsWebEnvironment AndAlso Not Session.IsAuthenticated() Then
                    Throw New SecurityException(Resources.GlobalMessages.Message_AccessDenied)
                Else
                    Return True
                End If
            End If
        End Function

        ''' <summary>
        ''' Acts as a pre-save handler. Anything specific to the object that should be validated or performed
        ''' should be done here.
        ''' </summary>
        ''' <returns>A boolean to indicate whether the save action should be continued or aborted.</returns>
        ''' <remarks>
        ''' The pre-save action is intended for performing pre-save operations that can FAIL.
        ''' 
        ''' ------------------------------
        ''' THE VALIDATEALLFIELDS() METHOD SHOULD CONTAIN REQUIREMENTS ON THE OBJECT AND THROW EXCEPTIONS
        ''' IN THE EVENT A REQUIREMENT IS NOT MET. NOT RETURUN TRUE OR FALSE!
        '''
        ''' In other words, if an object instance cannot be considered saveable if a condition or requirement
        ''' is not met, don't put a conditional requirement block in the presave.
        ''' 
        ''' Put it in the ValidateAllFields instead.
        ''' For example, if you need to check if a Username is available before you attempt to save
        ''' an object with a username specified, do that problem inside the ValidateDataFields() method
        ''' so that it is validated when the ValidateAllFields() method is called.
        ''' ------------------------------
        ''' </remarks>
        Protected Overridable Function PreSave() As Boolean
            ' Returning False makes Save return False before the permission check and before any
            ' write.
            Return True
        End Function

        ''' <summary>
        ''' Acts as a pre-find handler. Anything specific to the object that should be validated or performed
        ''' should be done here.
        ''' </summary>
        ''' <returns>A boolean to indicate whether the load action should be continued or aborted.</returns>
        Protected Overridable Function PreFind() As Boolean
            ' Returning False makes Find return False and leaves ObjectData unchanged.
            Return True
        End Function

        ''' <summary>
        ''' Acts as a pre-delete handler. Anything specific to the object that should be validated or performed
        ''' should be done here.
        ''' </summary>
        ''' <returns>A boolean to indicate whether the delete action should be continued or aborted.</returns>
        Protected Overridable Function PreDelete() As Boolean
            ' Called after CanDelete. Returning False makes Delete return False before any hook
            ' runs.
            Return True
        End Function

        ''' <summary>
        ''' Acts as a post-save handler. Any clean-up operations that should be performed after a save
        ''' should go here. This method is called only when the object was saved successfully.
        ''' </summary>
        Protected Overridable Sub PostSave()

        End Sub

        ''' <summary>
        ''' Acts as a post-delete handler. Any clean-up operations that should be performed after a delete
        ''' should go here. This method is called only when the object was saved successfully.
        ''' </summary>
        Protected Overridable Sub PostDelete()

        End Sub
#End Region

#Region "Explicit Methods"

        ''' <summary>
        ''' Validates the keys, sets the select information, and verifies acceptable security argument.
        ''' Upon success, sets the object data based on the values from the select operation. If the select
        ''' operation failed, throws the appropriate exception. If the select returned with no records, this
        ''' exists the function with a false return value.
        ''' </summary>
        ''' <returns>True if successfully completed, false if no objects were found. If an exception occrus,
        ''' an exception will be thrown to the caller.</returns>
        Public Overridable Function Find() As Boolean
            Try
                ' Runs before PreFind so that subclasses can reject incomplete keys first.
                ValidateKeys()

                If Not PreFind() Then Return False
                ' With no columns chosen, the select uses "*". GetCacheKeyString applies the same
                ' defaults, so the page cache key matches the query.
                If SelectColumns.Count = 0 Then
                    SelectColumns = Misc.Database.GetSelectColumnsFromArray("*".Split())
                End If
                If SelectTables.Count = 0 Then SelectTables.Add(TableName)

                ' Built from the current key values. GetValue without a default throws if
                ' ObjectData or a key column is missing.
                Dim where As WhereList = CreateWhereList()

                ' If SelectWhere is not nothign, then add the items to the where list
                ' Allow inherited classes to add to the where list before it gets validated.
                '
                If Not SelectWhere Is Nothing Then
                    For Each wi As WhereInfo In SelectWhere
                        where.Add(wi)
                    Next
                End If

                Dim tmpData As DataTable = Nothing
                Dim dCacheKey As String = Nothing
                ' A web request reuses a table already selected with the same key. The same
                ' DataTable instance is then shared by every object found this way in the request.
                If Utility.IsWebEnvironment Then
                    dCacheKey = GetCacheKeyString(where, Nothing, False)
                    Dim tmpPageVars As Hashtable = Utility.PageLoadVariables
                    If tmpPageVars IsNot Nothing Then
                        tmpData = tmpPageVars(dCacheKey)
                    End If
                End If


                ' Perform the select operation and trap any exceptions
                ' If not present.
                '
                Dim ilocalprovider As IDatabaseProvider = GetDatabaseManager()

                Dim selectedData As DataTable = Nothing

                If tmpData Is Nothing Then
                    selectedData = ilocalprovider.TableSelect(SelectInfo, SelectColumns, SelectTables, where, Nothing)
                Else
                    selectedData = tmpData
                End If

                ' The provider returns Nothing on failure. Its last error is rethrown when one
                ' exists.
                If selectedData Is Nothing Then
                    If ilocalprovider.GetLastError Is Nothing Then
                        Throw New Exception("An invalid operation was performed.")
                    Else
                        Throw ilocalprovider.GetLastError
                    End If
                End If

                ' No matching row leaves the object's data, row and status as they were.
                If selectedData.Rows.Count = 0 Then Return False

                ' Set the object data to be the returned result from the select operation and
                ' set the row ID.
                '
                m_objData = selectedData
                m_objData.TableName = m_tableName
                m_rowId = 0
                ' The loaded row counts as saved, so only later SetValue calls make Save write
                ' anything.
                m_rowStatus = RowStatus.NotModified

                ' If there were exceptions for the security check, throw the exception to the caller
                ' if it is not being overridden.
                '
                PostFind()

                If Not SkipSecurityCheck AndAlso Not CanRead() Then
                    Return False
                End If

                ' Clearing m_appData forces the newly loaded row's app_data to be parsed instead
                ' of keeping the previous row's XML.
                m_appData = Nothing
                LoadXmlData()

                ' Keep the selected data for the rest of the page request.
                '
                If Not String.IsNullOrEmpty(dCacheKey) Then
                    Dim pageVars As Hashtable = Utility.PageLoadVariables
                    If pageVars IsNot Nothing Then
                        pageVars(dCacheKey) = selectedData
                    End If
                End If

                ' Gives the table a primary key from the key columns that are present, for later
                ' inserts and row lookups.
                SetPrimaryKey(m_objData)

                Return True
            Finally
                ' Disposes the provider only when this object created it.
                AutoDestroyDbReference()
            End Try
        End Function

        ''' <summary>
        ''' Loads the XmlField object from the app_data column of the current row.
        ''' </summary>
        Private Sub LoadXmlData()
            If XmlDataLoaded = False Then m_appData = Nothing

            ' Load the application data here only if it has not been set (first time) or if
            ' the XmlData has not been properly loaded.
            '
            If m_appData Is Nothing Then
                ' A missing column is added through SetValue, which also marks the row as
                ' modified.
                If Not ObjectData.Columns.Contains("app_data") Then
                    SetValue("app_data", String.Empty)
                End If

                ' DBNull becomes an empty string directly in the row, without changing RowStatus.
                If IsDBNull(ObjectData.Rows(RowId).Item("app_data")) Then
                    ObjectData.Rows(RowId).Item("app_data") = String.Empty
                End If

                Try
                    ' Loading must not fail on unreadable XML. The object keeps working with an
                    ' empty set, and a later save of app_data writes that empty set over the old
                    ' text.
                    m_appData = New XmlField(ObjectData.Rows(RowId).Item("app_data").ToString)
                Catch ex As Exception
                    LogManager.Write(String.Format("{0} {1} has invalid XML data: {2}", [GetType]().ToString(), UniqueKeyValue, ex.ToString), SolneZa.Interfaces.Logging.LogType.Warning)

                    ' Provide a non populated XmlField object
                    '
                    m_appData = New XmlField
                End Try
                XmlDataLoaded = True
            End If
        End Sub

        ''' <summary>
        ''' Acts as a post-find handler. Any data comparisons should occur here unless they have been performed
        ''' already.
        ''' </summary>
        ''' <remarks>
        ''' The post-find handler should primarily be used to perform any data conversions.
        ''' </remarks>
        Protected Overridable Sub PostFind()

        End Sub

        ''' <summary>
        ''' Saves the specified column and value by calling the Save() methods.
        ''' </summary>
        ''' <param name="column">The database column to save to.</param>
        ''' <param name="value">The value to save.</param>
        Public Overridable Function SaveSingleColumn(ByVal column As String, ByVal value As Object) As Boolean
            Try
                Dim db As IDatabaseProvider = GetDatabaseManager()

                Dim updateColumns As New ColumnList
                updateColumns.Add(column)

                ' Format and save the row with new information
                '
                SetValue(column, value)
                ' Only the given column is written, matched on the key columns. Zero affected rows
                ' still counts as success because the test is >= 0.
                Dim result As Boolean = db.Update(TableName, ObjectData.Rows(RowId), updateColumns, CreateWhereList()) >= 0

                If result Then
                    ' Clear cache associated with similar folder uperations because
                    ' data integrity could become out of sync.
                    '
                    Cache.ClearCache("ObjList:" & [GetType]().ToString())

                    ' Clear the cache for object lists that have the cache option
                    ' enabled
                    '
                    Cache.ClearCache("ObjCacheList")
                End If

                ' RowStatus stays modified after this call, so a later Save also writes the other
                ' columns.
                Return result
            Finally
                AutoDestroyDbReference()
            End Try
        End Function

        ''' <summary>
        ''' Saves the current values of the object to the database.
        ''' </summary>
        Public Overridable Function Save() As Boolean
            Dim result As Boolean = False

            Try
                ' Ensure that the application data column is present
                ' and has its modify date set.
                '
                LoadXmlData()

                ' The first step is to validate all fields as they stand
                ' If there any problems, an exception will be thrown.
                ' The validation method should be overridden by the inheritor
                Me.ValidateAllFields()

                ' Perform presave operations and validation but do not set
                ' a success status if the presave operation aborted.
                '
                If Not PreSave() Then
                    ' PreSave runs after validation and before the permission check, so it can
                    ' adjust data but cannot skip CanSave.
                    Return False
                End If

                If Not CanSave() Then
                    Return False
                End If

                Dim dbmgr As IDatabaseProvider = GetDatabaseManager()

                ' If the appdata column changed, then make sure to update the row status
                ' in order for it to be properly saved.
                '
                If XmlDataLoaded And Not IsNothing(m_appData) Then
                    ' Changes made only inside the XmlField do not touch RowStatus, so they are
                    ' turned into a row change here.
                    If m_appData.Modified Then
                        UpdateRowModifiedStatus()
                    End If
                End If

                ' An object still in New with no changes falls through to the last branch, so Save
                ' returns False and nothing is written.
                If RowStatus = Objects.RowStatus.NewModified Then
                    ' Update CreatedBy - Set it if it hasn't been changed. That HAS
                    ' to happen in every insert sequence
                    '
                    If Not m_appData Is Nothing Then
                        Dim usrid As Integer

                        ' Check to see which environment, if web, then userId should come from
                        ' the current user, if present.
                        '
                        If Utility.IsWebEnvironment Then
                            If Not Session.GetCurrentUser() Is Nothing Then
                                usrid = Session.GetCurrentUser.UserId
                            Else
                                usrid = 1 ' SYSTEM DEFAULT USER ID
                            End If
                        Else
                            usrid = 1 ' SYSTEM DEFAULT USER ID
                        End If

                        ' Only set the values if a UserID of Greater than SYSTEM was 
                        ' defined in the object upon Insert.
                        If Me.CreatedBy <= 1 Then
                            m_appData.SetValue("CreatedBy", usrid)
                        End If

                        ' Set the createdOn value.
                        m_appData.SetValue("CreatedOn", Now.ToUniversalTime())

                        ' Always set the application data value
                        SetValue("app_data", m_appData.ToString())
                    End If

                    ' XmlDataLoaded is True after LoadXmlData, so in practice only
                    ' UseApplicationDataField decides. The column is removed from the shared
                    ' table, not only from this insert.
                    If ObjectData.Columns.Contains("app_data") And (Not UseApplicationDataField Or Not XmlDataLoaded) Then
                        ObjectData.Columns.Remove("app_data")
                    End If

                    ' Perform a precommand callback and insert the record if there were
                    ' no errors.
                    '
                    ExecuteModuleCommand("PreObjectSave", dbmgr)

                    ' Table needs a primary key for an insert to work.
                    ' Set it here
                    '
                    If ObjectData.PrimaryKey Is Nothing OrElse ObjectData.PrimaryKey.Length = 0 Then
                        SetPrimaryKey(ObjectData)
                    End If
                    ' An insert counts as successful only when exactly one row is written.
                    result = dbmgr.Insert(TableName, ObjectData.Rows(RowId)) = 1

                    ' Now that we are done, we can clear the cache so unneeded cache is not stored.
                    ' If the save did not succeed, throw the exception to the caller.
                    If result Then
                        Cache.ClearCache("ObjList:" & [GetType]().ToString())
                        Cache.ClearCache("ObjCacheList")
                        ExecuteModuleCommand("PostObjectSave", dbmgr)
                        ' AcceptChanges runs after the PostObjectSave hook, so the hook still sees
                        ' the row's pending change state.
                        ObjectData.Rows(RowId).AcceptChanges()
                    End If
                    ' A failed insert without a provider error returns False and throws nothing.
                    If Not result AndAlso dbmgr.GetLastError() IsNot Nothing Then
                        Throw dbmgr.GetLastError()
                    End If

                    If result Then
                        ' If the save has succeeded, Then Set the status to be a regular No Modification...
                        PostSave()
                    End If

                    ' The status becomes NotModified even when the insert failed, so calling Save
                    ' again alone does not retry.
                    RowStatus = RowStatus.NotModified

                    Return result
                ElseIf RowStatus = Objects.RowStatus.DataModified Then
                    ' Always set the application data value
                    If Not m_appData Is Nothing Then
                        ' Stamps are set only when UpdateModifiedBy is True, and then only for
                        ' signed-in web users or for code outside a web environment. Anonymous web
                        ' updates keep the old stamps.
                        If Me.m_updateTimeModified Then
                            Dim CanSet As Boolean = False
                            Dim usrid As Integer
                            If Utility.IsWebEnvironment AndAlso Session.IsAuthenticated() Then
                                If Not Session.GetCurrentUser() Is Nothing Then
                                    usrid = Session.GetCurrentUser.UserId
                                Else
                                    usrid = 1
                                End If
                                CanSet = True
                            ElseIf Not Utility.IsWebEnvironment Then
                                usrid = 1
                                CanSet = True
                            End If

                            If CanSet Then
                                m_appData.SetValue("ModifiedBy", usrid)
                                m_appData.SetValue("ModifiedOn", Now.ToUniversalTime())
                            End If
                        End If

                        ' app_data is rewritten on every update while m_appData exists, even
                        ' without stamps.
                        SetValue("app_data", m_appData.ToString())
                    End If
                    If ObjectData.Columns.Contains("app_data") And (Not UseApplicationDataField Or Not XmlDataLoaded) Then
                        ObjectData.Columns.Remove("app_data")
                    End If

                    ' Perform a precommand callback and update the record if there were
                    ' no errors.
                    '
                    ExecuteModuleCommand("PreObjectUpdate", dbmgr)

                    ' The update is matched on the key columns. Zero matched rows still counts as
                    ' success because the test is >= 0.
                    result = dbmgr.Update(TableName, ObjectData.Rows(RowId), CreateWhereList()) >= 0

                    ' Now that we are done, we can clear the cache so unneeded cache is not stored.
                    If result Then
                        Cache.ClearCache("ObjList:" & [GetType]().ToString())
                        Cache.ClearCache("ObjCacheList")
                        ExecuteModuleCommand("PostObjectUpdate", dbmgr)
                        ' AcceptChanges runs after the PostObjectUpdate hook, as in the insert
                        ' branch.
                        ObjectData.Rows(RowId).AcceptChanges()
                    End If
                    If Not result AndAlso dbmgr.GetLastError() IsNot Nothing Then
                        Throw dbmgr.GetLastError()
                    End If
                    If result Then
                        ' If the save has succeeded, Then Set the status to be a regular No Modification...
                        PostSave()
                    End If

                    ' The status becomes NotModified whether or not the update succeeded.
                    RowStatus = RowStatus.NotModified

                    Return result
                Else
                    ' If there was a database-level exception with no changes, throw it here
                    If dbmgr.GetLastError() IsNot Nothing Then
                        ' No write happened, so the only thing to report is an error left on the
                        ' provider by an earlier call.
                        Throw dbmgr.GetLastError
                    End If
                End If
            Finally
                AutoDestroyDbReference()
            End Try

            Return result
        End Function

        ''' <summary>
        ''' Deletes the associated row from the data table
        ''' </summary>
        Public Overridable Function Delete() As Boolean
            Try
                ' Validate all keys
                ValidateKeys()

                ' Check if the user has permissions to delete this object
                ' ...only if webenvironment is detected and SkipSecurityCheck overrides are not present.
                '
                If Not CanDelete() Then
                    Return False
                End If

                If Not PreDelete() Then Return False

                Dim rtnval As Boolean = False

                Dim lp As IDatabaseProvider = GetDatabaseManager()

                Dim tx As IDbTransaction = lp.Transaction

                ' Only rows that were loaded or already saved can be deleted. New rows throw
                ' below.
                If RowStatus = RowStatus.DataModified Or RowStatus = RowStatus.NotModified Then
                    Try
                        ' Run the pre-module command script
                        ExecuteModuleCommand("PreObjectDelete", lp)
                        ' Both pre-delete hooks run before the row is removed, in this order.
                        ExecuteModuleCommand("PreAppObjectDelete", lp)

                        ' Success requires exactly one deleted row. The statement is matched on
                        ' the key columns only.
                        rtnval = lp.Delete(TableName, CreateWhereList()) = 1

                        If rtnval Then
                            Cache.ClearCache("ObjList:" & [GetType]().ToString())
                            Cache.ClearCache("ObjCacheList")
                            ExecuteModuleCommand("PostObjectDelete", lp)
                        End If

                        If Not rtnval AndAlso lp.GetLastError() IsNot Nothing Then
                            Throw lp.GetLastError
                        End If

                        If rtnval Then
                            ' PostDelete runs only after the row is gone and the caches and hooks
                            ' have been handled.
                            PostDelete()
                        End If

                        Return rtnval
                    Catch
                        Throw
                    End Try
                Else
                    ' New and NewModified rows have never been inserted, so there is nothing to
                    ' delete.
                    Throw New Exception("Could not delete. Current object is not in a modified state.")
                End If
            Finally
                AutoDestroyDbReference()
            End Try
        End Function

        ''' <summary>
        ''' Executes the module script command with the specified command name and optional arguments.
        ''' </summary>
        ''' <param name="commandName">The name of the command to execute</param>
        ''' <param name="arg">optional arguments to use.</param>
        ''' <returns>CommandResponseList data type</returns>
        Public Overloads Function ExecuteModuleCommand(ByVal commandName As String, ByVal ParamArray arg() As Object) As CommandResponseList
            If DisableModuleCommands Then
                Return New CommandResponseList
            End If

            ' Passing Nothing makes the hooks use this object's current provider, which may also
            ' be Nothing.
            Return ExecuteModuleCommand(commandName, Nothing, arg)
        End Function

        ''' <summary>
        ''' Executes the command specified.
        ''' </summary>
        ''' <param name="command">The command to execute.</param>
        ''' <param name="connection">The database connection being used.</param>
        ''' <param name="arg">The arguments to use.</param>
        ''' <returns>CommandResponseList data type</returns>
        Public Overloads Function ExecuteModuleCommand(ByVal command As String, ByVal connection As IDatabaseProvider, ByVal ParamArray arg() As Object) As CommandResponseList
            If DisableModuleCommands Then
                Return New CommandResponseList
            End If

            ' Hooks run with permission checks off, so they can load and save related objects. The
            ' old value is restored in Finally, even when a hook throws.
            Dim oldvalue As Boolean = GlobalSkipSecurityCheck
            GlobalSkipSecurityCheck = True
            Try
                If arg Is Nothing Then
                    ' ReDim Preserve with upper bound -1 gives hooks an empty array instead of
                    ' Nothing.
                    ReDim Preserve arg(-1)
                End If

                Dim intargs As New IntegrationEventArgs(arg)
                If Not connection Is Nothing Then
                    intargs.Connection = connection
                Else
                    intargs.Connection = m_dbManager
                End If
                intargs.Command = command
                Return IntegrationManager.ExecuteCommand(Me, intargs)
            Finally
                GlobalSkipSecurityCheck = oldvalue
            End Try
        End Function

        ''' <summary>
        ''' Updates the row modified status based on its current status.
        ''' </summary>
        Protected Sub UpdateRowModifiedStatus()
            ' Only the two base states move forward. Rows already modified keep their status.
            If m_rowStatus = RowStatus.NotModified Then
                m_rowStatus = RowStatus.DataModified
            ElseIf m_rowStatus = RowStatus.New Then
                m_rowStatus = RowStatus.NewModified
            End If
        End Sub

        ''' <summary>
        ''' Gets the database manager, using an existing one if present or creating a new one.
        ''' </summary>
        Protected Function GetDatabaseManager() As IDatabaseProvider

            ' One provider is reused for all calls until AutoDestroyDbReference or
            ' DestroyDbReference clears it.
            If Not m_dbManager Is Nothing Then
                Return m_dbManager
            End If

            ' If this is a web application, check if the PageDatabaseConnection
            ' is not nothing. If it is, synchronize that with the m_dbManager object.
            '
            If Not Utility.PageDatabaseConnection Is Nothing Then
                ' The page connection belongs to the request, so it is marked as not owned and is
                ' never disposed here.
                m_dbManager = Utility.PageDatabaseConnection
                autoDispose = False
            Else
                ' A provider created here is owned and is disposed at the end of each public
                ' operation.
                m_dbManager = DatabaseManager.CreateDatabaseManager()
                autoDispose = True
            End If

            If m_dbManager Is Nothing Then
                Throw New Exception("An invalid operation was performed.")
            End If
            Return m_dbManager
        End Function

        ''' <summary>
        ''' Sets an individual value to the specified key in the object's data
        ''' </summary>
        Protected Sub SetValue(ByVal columnName As String, ByVal value As Object)
            ' Nothing is rejected, so DBNull must be passed explicitly to clear a column.
            If value Is Nothing Then Throw New ArgumentNullException(m_tableName & "." & columnName)
            If Not value Is Nothing AndAlso TypeOf (value) Is DateTime Then
                Dim dt As DateTime = CType(value, DateTime)
                ' Only store datetime values as UTC when they are local
                If dt.Kind = DateTimeKind.Local Then
                    value = dt.ToUniversalTime
                ElseIf dt.Kind = DateTimeKind.Unspecified Then
                    Throw New Exception("Set a valid DateTimeKind or use Dates.CurrentTimeToUniversalTime()")
                End If
            End If
            ' Writing to a missing column creates it with the value's runtime type.
            If ObjectData Is Nothing Then EnsureColumn(columnName, value.GetType)
            If Not ObjectData.Columns.Contains(columnName) Then EnsureColumn(columnName, value.GetType)
            ObjectData.Rows(RowId)(columnName) = value
            ' Every write marks the row, so Save chooses insert or update from the status.
            UpdateRowModifiedStatus()
        End Sub

        ''' <summary>
        ''' Resets the row modification status of the object's row to the new state specified.
        ''' </summary>
        ''' <param name="NewStatus">The GetRowStatus to set the object's state to</param>
        Public Sub ResetRowStatus(ByVal NewStatus As RowStatus)
            ' Unlike SetValue, this changes no data. It can mark a row as saved or as new without
            ' writing.
            m_rowStatus = NewStatus
        End Sub

        ''' <summary>
        ''' Makes sure the object's data contains the specified column.
        ''' </summary>
        ''' <param name="columnName">The column name to set</param>
        ''' <param name="type">the type of data to set</param>
        Private Sub EnsureColumn(ByVal columnName As String, ByVal type As Type)
            ' Check if the database was previously populated. If not, complete a new data table
            ' instance so that the column gets created
            '
            If m_objData Is Nothing Then
                ' A fresh table has exactly one empty row, and RowId points at it, so a new object
                ' can be filled with SetValue.
                m_objData = New DataTable
                m_objData.TableName = m_tableName
                m_rowId = 0
                m_objData.Rows.Add(m_objData.NewRow)
            End If
            If Not m_objData.Columns.Contains(columnName) Then
                m_objData.Columns.Add(columnName, type)
            End If

            ' String columns start empty instead of DBNull. Other types stay DBNull, so GetValue
            ' returns the caller's default for them.
            If type Is GetType(String) Then m_objData.Rows(RowId)(columnName) = String.Empty
        End Sub

        ''' <summary>
        ''' Creates a where condition which uses the key columns from the object's table
        ''' </summary>
        Private Function CreateWhereList() As WhereList
            ' With no key columns the list is empty.
            If (KeyColumns Is Nothing) Then
                Return New WhereList
            Else
                Dim keyWhere As New WhereList

                For i As Integer = 0 To KeyColumns.Length - 1
                    If Me.GetValue(KeyColumns(i)) Is Nothing Then
                        Throw New Exception("Cannot find required key value: " & TableName & "." & KeyColumns(i))
                    Else
                        ' Columns are qualified with the table name, so the condition stays
                        ' unambiguous when SelectTables joins other tables.
                        keyWhere.Add(TableName & "." & KeyColumns(i), Me.GetValue(KeyColumns(i)))
                    End If
                Next

                Return keyWhere
            End If
        End Function

#Region "Generate Key Functions"

        ''' <summary>
        ''' Generates a new key ID for the specified column name. If no column is specified,
        ''' it will use the column marked as 'Key'.
        ''' </summary>
        ''' <param name="column">The column name to generate the key for.</param>
        ''' <returns>A boolean indicating whether the column generation succeeded.</returns>
        Public Overridable Function GenerateKey(ByVal column As String) As Boolean
            Try
                If TableName Is Nothing Then Throw New Exception("No table name is set for this object.")
                If KeyColumns Is Nothing Then Throw New Exception("No key columns are set for keying generation to be performed.")

                Dim iIndex As Integer = 0

                ' A single key column uses the overload without arguments. This one needs other
                ' key columns to group by.
                If KeyColumns.Length <= 1 Then Throw New Exception("Cannot generate keys on objects that have a single key column defined.")


                Dim keyIndex As Integer = 0
                Dim keyWhere As New WhereList

                For iIndex = 0 To KeyColumns.Length - 1
                    If KeyColumns(iIndex) <> column Then
                        ' The other key columns narrow the MAX. With user_id 7 and existing ids 1
                        ' to 3 for that user, the new id is 4.
                        keyWhere.Add(KeyColumns(iIndex), Me.GetValue(KeyColumns(iIndex)))
                    Else
                        keyIndex = iIndex
                    End If
                Next

                Dim maxColumns As New ColumnList
                maxColumns.Add(KeyColumns(keyIndex), SqlFunction.Max, "MaxKey")
                Dim LocalData As DataTable = GetDatabaseManager.TableSelect(maxColumns, New TableList(TableName), keyWhere, Nothing)

                If LocalData Is Nothing Then
                    Throw New Exception("A error was encountered when attempting to generate a new key: " & Me.GetDatabaseManager.GetLastError.Message)
                Else
                    ' No existing row for the group gives 1.
                    If IsDBNull(LocalData.Rows(0)(0)) Then
                        ObjectData.Rows(RowId)(KeyColumns(keyIndex)) = 1
                    Else
                        ' The maximum must fit in Int32. At Int32.MaxValue the addition throws
                        ' OverflowException. The row value is written directly, without changing
                        ' RowStatus.
                        ObjectData.Rows(RowId)(KeyColumns(keyIndex)) = CInt(LocalData.Rows(0)(0)) + 1
                    End If

                    Return True
                End If
            Finally
                AutoDestroyDbReference()
            End Try
        End Function

        Protected Property MaxGeneratedId As Integer

        ''' <summary>
        ''' Creates a non-duplicate random number to be used as the new key if there is only 1 key column
        ''' </summary>
        Public Overridable Function GenerateKey() As Boolean
            Try
                If TableName Is Nothing Then Throw New Exception("No table name is set for this object.")
                If KeyColumns Is Nothing Then Throw New Exception("No key columns are set for keying generation to be performed.")

                ' With composite keys, the column to generate is the one holding -1. Exactly one
                ' such column is allowed.
                If KeyColumns.Length > 1 Then
                    Dim keyColumn As String = Nothing

                    ' Get the column who's value is "-1" and is marked as a key. 
                    '
                    For Each keystr As String In KeyColumns
                        If (GetValue(keystr).ToString().Equals("-1")) Then
                            If (keyColumn IsNot Nothing) Then
                                Throw New Exception("There is more then 1 key to generate, this is not supported yet")
                            End If

                            keyColumn = keystr
                        End If
                    Next

                    If (keyColumn Is Nothing) Then
                        Throw New Exception("No column specified or found with which to generate a key for")
                    End If

                    Return GenerateKey(keyColumn)
                Else
                    If ObjectData Is Nothing Then Throw New Exception("Object tries to GenerateKey. No data is present for column: " & KeyColumns(0) & ". Load or set the object data first.")
                    If Not ObjectData.Columns.Contains(KeyColumns(0)) Then
                        Throw New Exception("Generate Key with keycolumn does not exist in current data object: " & KeyColumns(0) & ".")
                    End If
                    ' A DBNull key also fails this check, so the key column needs a numeric
                    ' placeholder before the call.
                    If Not ObjectData.Rows(RowId)(KeyColumns(0)).GetType Is GetType(Integer) And
                        Not ObjectData.Rows(RowId)(KeyColumns(0)).GetType Is GetType(Long) And
                        Not ObjectData.Rows(RowId)(KeyColumns(0)).GetType Is GetType(Long) And
                        Not ObjectData.Rows(RowId)(KeyColumns(0)).GetType Is GetType(Double) Then

                        Throw New Exception(String.Format("The key column of {0} is of a data type that is not an integer. KeyType: {1}", [GetType]().ToString(), ObjectData.Rows(RowId)(KeyColumns(0)).GetType))
                    End If


                    ' If specified in Config(GeneratingKeyType), random numbers will be created and tested
                    ' for availability in the DB
                    If Utility.GetDatabaseValue("GeneratingKeyType", "False") Then
                        ' Create random numbers and test it against the database until we find a number that isn't currently in the database
                        Dim r As New System.Random
                        Dim iRandomNumber As Integer = 0
                        Do
                            ' Retries until no row has the drawn number, with one query per draw.
                            iRandomNumber = r.Next(1, MaxGeneratedId)
                        Loop While GetDatabaseManager.Execute(String.Format("SELECT {1} FROM {0} WHERE {1}={2}", TableName, KeyColumns(0), iRandomNumber)).Rows.Count <> 0

                        ' Written directly into the row, so RowStatus does not change.
                        ObjectData.Rows(RowId)(KeyColumns(0)) = iRandomNumber
                        Return True
                    Else
                        Dim maxColumns As New ColumnList
                        maxColumns.Add(KeyColumns(0), SqlFunction.Max, "MaxKey")
                        ' Without random keys the new key is the table-wide MAX plus one, or 1
                        ' when the table is empty.
                        Dim LocalData As DataTable = GetDatabaseManager.TableSelect(maxColumns, New TableList(TableName), New WhereList)

                        If LocalData Is Nothing Then
                            Throw New Exception("A error was encountered when attempting to generate a new key: " & Me.GetDatabaseManager.GetLastError.Message)
                        Else
                            If IsDBNull(LocalData.Rows(0)(0)) Then
                                ObjectData.Rows(RowId)(KeyColumns(0)) = 1
                            Else
                                ObjectData.Rows(RowId)(KeyColumns(0)) = CInt(LocalData.Rows(0)(0)) + 1
                            End If

                            Return True
                        End If
                    End If
                End If
            Finally
                AutoDestroyDbReference()
            End Try
        End Function

#End Region

        ''' <summary>
        ''' Gets an populated object list from the data table.
        ''' </summary>
        Protected Function GetObjectList(ByVal data As DataTable) As ObjectList
            Dim obj As ObjectBase
            Dim objList As New ObjectList

            If data Is Nothing Then Return objList

            For i As Integer = 0 To data.Rows.Count - 1
                ' Each type needs a public parameterless constructor for Activator.CreateInstance
                ' to work.
                obj = Activator.CreateInstance([GetType]())
                obj.RowStatus = RowStatus.NotModified
                obj.RowId = i
                ' All objects share the one DataTable and differ only in RowId.
                obj.ObjectData = data

                ' Add the object to the list regardless if the security
                ' check passed or failed. Security checks should be called
                ' by processing methods that call the GetObjectList function.
                '
                objList.Add(obj)

                ' The exception should be trapped here
                ' but should not stop the returning of all valid objects.
                ' Inaccessible objects should be removed from the list that gets
                ' returned so that partial content of accessible objects is properly
                ' displayed.
                '
                Try
                    ' No CanRead here. Only a SecurityException from PostFind removes an object,
                    ' and any other exception ends the whole call.
                    obj.PostFind()
                Catch ex As SecurityException
                    objList.Remove(obj)
                End Try
            Next

            Return objList
        End Function


        ''' <summary>
        ''' Gets an ObjectList based on the specified where clause.
        ''' </summary>
        ''' <param name="where">The where condition to be passed in to the query select.</param>
        ''' <returns>An object of ObjectList type.</returns>
        Protected Function GetObjectList(ByVal where As WhereList) As ObjectList
            Dim data As DataTable = GetAllRecords(where)

            Return GetObjectList(data)
        End Function

        ''' <summary>
        ''' Gets an ObjectList based on the specified where clause.
        ''' </summary>
        ''' <param name="whereGroup">The where condition to be passed in to the query select.</param>
        ''' <returns>An object of ObjectList type.</returns>
        Protected Function GetObjectList(ByVal whereGroup As WhereGroup) As ObjectList
            Dim wGroups As New WhereGroups
            wGroups.Add(whereGroup)
            Return GetObjectList(wGroups)
        End Function

        Protected Function GetObjectList(ByVal queryInfo As CustomQueryInfo) As ObjectList
            Dim data As DataTable = GetAllRecords(queryInfo)

            Dim objList As ObjectList = GetObjectList(data)
            ' QueryRowsFound is refreshed only when the query ran in virtual mode. Otherwise it
            ' keeps its previous value, which is 0 on a new instance.
            objList.VirtualCount = QueryRowsFound

            Return objList
        End Function

        ''' <summary>
        ''' Gets an ObjectList based on the specified where clause group.
        ''' </summary>
        ''' <param name="whereGroups">The where condition to be passed in to the query select.</param>
        ''' <returns>An object of ObjectList type.</returns>
        Protected Function GetObjectList(ByVal whereGroups As WhereGroups) As ObjectList
            Dim cq As New CustomQueryInfo
            cq.WhereGroups = whereGroups
            Return GetObjectList(cq)
        End Function

        ''' <summary>
        ''' Gets the cache key string so it can be obtained in the cache.
        ''' </summary>
        Private Function GetCacheKeyString(ByVal wList As WhereList, ByVal oList As OrderList, ByVal forCache As Boolean) As String
            Dim cacheString As New System.Text.StringBuilder("ObjList:")
            cacheString.Append([GetType].ToString())
            ' "Store" keys serve the shared object-list cache and "Get" keys serve the per-page
            ' cache, so the two never collide.
            If forCache Then cacheString.Append("Store") Else cacheString.Append("Get")
            ' VERY IMPORTANT. IF YOU CHANGE THIS CACHE STRING YOU WILL BE
            ' CACHING THE TABLE WITH THE INCORRECT FIELDS WHEN A SELECT OPERATION
            ' IS PERFORMED ON A DATA TABLE.
            '
            If SelectColumns.Count = 0 Then
                ' Same defaults as Find, so the key describes the query that really runs.
                SelectColumns = Misc.Database.GetSelectColumnsFromArray("*".Split())
            End If
            If SelectTables.Count = 0 Then SelectTables.Add(TableName)
            If Not SelectWhere Is Nothing Then
                For Each wi As WhereInfo In SelectWhere
                    ' This appends into the caller's list, so the caller's WHERE grows as well.
                    wList.Add(wi)
                Next
            End If

            ' A "Store" key for an object that does not cache lists stays at the prefix only. It
            ' is never stored and is only used in a lookup that is ignored.
            If Not forCache Or (EnableCacheForObjectList And Not GlobalDisableWebDataTableCache) Then
                cacheString.Append("|").Append(IIf(SelectInfo.Distinct, "DISTINCT", String.Empty).ToString)
                cacheString.Append(String.Join("|", Misc.Database.GetArrayFromColumnList(SelectColumns)))
                cacheString.Append("|").Append(String.Join("|", Misc.Database.GetArrayFromTableList(SelectTables)))
                If Not wList Is Nothing Then
                    For i As Integer = 0 To wList.Count - 1
                        ' Order matters: the same conditions added in another order give a
                        ' different key.
                        cacheString.Append(IIf(i = 0, "|", "&").ToString)
                        cacheString.Append(String.Join("|", Misc.Database.GetArrayFromColumnInfo(wList(i).Column)))
                        cacheString.Append("_")
                        cacheString.Append(wList(i).ColumnOperator.ToString)
                        cacheString.Append("_")
                        cacheString.Append(String.Join("|", Misc.Database.GetArrayFromColumnInfo(wList(i).ColumnValue)))
                    Next
                End If
                If Not oList Is Nothing Then
                    For i As Integer = 0 To oList.Count - 1
                        Dim oi As OrderInfo = CType(oList(i), OrderInfo)
                        cacheString.Append(IIf(i = 0, "|", "&").ToString)
                        cacheString.Append(String.Join("|", Misc.Database.GetArrayFromColumnInfo(oi.Column)))
                        cacheString.Append("_")
                        cacheString.Append(oi.Direction.ToString)
                    Next
                End If
            End If

            Return cacheString.ToString
        End Function

        Private Function MakeDefaultOrderList() As OrderList
            Dim retVal As New OrderList

            ' A default column always sorts ascending and hides AdvancedSort. With neither set,
            ' the list is empty.
            If Not DefaultSortColumn Is Nothing Then
                retVal.Add(DefaultSortColumn, OrderDirection.Ascending)
            ElseIf AdvancedSort.Count > 0 Then
                For Each oi As OrderInfo In AdvancedSort
                    retVal.Add(oi)
                Next
            End If

            Return retVal
        End Function

        ''' <summary>
        ''' Sets the primary key using the key columns of the object
        ''' </summary>
        Friend Sub SetPrimaryKey(ByRef [object] As DataTable)
            Dim PkColumns As DataColumn() = Nothing
            For Each key As String In KeyColumns
                ' Key columns missing from the selected data are skipped. If none are present, the
                ' existing primary key stays.
                If [object].Columns.Contains(key) Then
                    If PkColumns Is Nothing Then
                        ReDim PkColumns(0)
                    Else
                        ReDim Preserve PkColumns(PkColumns.Length)
                    End If
                    PkColumns(PkColumns.Length - 1) = [object].Columns(key)
                End If
            Next

            If PkColumns IsNot Nothing Then
                [object].PrimaryKey = PkColumns
            End If
        End Sub

        Protected Function GetAllRecords(ByVal where As WhereList) As DataTable
            Try
                Dim select_backup As WhereList = SelectWhere

                ' SelectWhere is added to the caller's list, which changes that list.
                For Each wi As WhereInfo In select_backup
                    where.Add(wi)
                Next

                Dim order As OrderList = MakeDefaultOrderList()
                Dim dCacheKey As String = GetCacheKeyString(where, order, True)
                Dim dLocalTable As DataTable = Cache.GetFromCache(dCacheKey)
                ' A cached table is returned as the same instance for every caller, so objects
                ' built from it share rows.
                If Not GlobalDisableWebDataTableCache AndAlso EnableCacheForObjectList AndAlso Not dLocalTable Is Nothing Then
                    Return dLocalTable
                End If
                Dim iDBProvider As IDatabaseProvider = GetDatabaseManager()

                Dim tData As DataTable = iDBProvider.TableSelect(SelectInfo, SelectColumns, SelectTables, where, order)

                If tData Is Nothing Then
                    If iDBProvider.GetLastError() Is Nothing Then
                        Throw New Exception("An invalid operation was performed.")
                    Else
                        Throw iDBProvider.GetLastError()
                    End If
                End If

                SetPrimaryKey(tData)

                ' Add this data table and object to the collection.                
                If EnableCacheForObjectList Then
                    Dim bAddToCache As Boolean = True

                    ' Any LIKE condition keeps the result out of the shared cache.
                    For Each wi As WhereInfo In where
                        If wi.ColumnOperator = ColumnOperator.LIKE Then
                            bAddToCache = False
                            Exit For
                        End If
                    Next

                    ' Disable all Cache saves from the list if one of the where clauses 
                    ' is a like operation due to javascript issues.
                    '
                    If bAddToCache Then
                        Cache.StoreToCache(dCacheKey, tData)
                    End If
                End If

                ' Cached tables get their name before this line, so that name comes from the
                ' caller that stored them.
                tData.TableName = TableName

                Return tData
            Finally
                AutoDestroyDbReference()
            End Try
        End Function


        ''' <summary>
        ''' Gets all recrods returning an ObjectList based on the specified wclause group.
        ''' </summary>
        ''' <param name="whereGroups">The where clause group to do a select operation on.</param>
        ''' <returns>A list of objects as ObjectList type.</returns>
        Protected Function GetAllRecords(ByVal whereGroups As WhereGroups) As DataTable
            Dim cq As New CustomQueryInfo
            cq.WhereGroups = whereGroups
            Return GetAllRecords(cq)
        End Function

        ''' <summary>
        ''' Gets all recrods returning an ObjectList based on the
        ''' </summary>
        ''' <param name="queryInfo">The where clause group to do a select operation on.</param>
        ''' <returns>A list of objects as ObjectList type.</returns>
        Protected Function GetAllRecords(ByVal queryInfo As CustomQueryInfo) As DataTable
            Try
                ' Set the where group in the custom query data structure with the current where
                ' structure.
                '
                Dim wg As New WhereGroup
                ' SelectWhere goes in as one AND group on the caller's query info, so reusing that
                ' object adds it again.
                wg.Add(SelectWhere)
                wg.Operator = WhereOperator.And
                queryInfo.WhereGroups.Add(wg)
                ' An order set by the caller is kept, and only a missing one gets the default
                ' order.
                If queryInfo.Order Is Nothing Then queryInfo.Order = MakeDefaultOrderList()

                Dim iDBProvider As IDatabaseProvider = GetDatabaseManager()

                Dim tData As DataTable = Nothing

                ' Configure the virtual mode parameters automatically if neded
                '
                Dim vmode As Boolean = iDBProvider.VirtualMode
                Try
                    ' A positive RowCount turns on paging for this query, with Offset counted in
                    ' rows. RowCount 0 returns everything.
                    If queryInfo.RowCount > 0 Then
                        iDBProvider.VirtualMode = True
                        iDBProvider.VirtualRowCount = queryInfo.RowCount
                        iDBProvider.VirtualRowOffset = queryInfo.Offset
                    End If

                    ' Perform the query action
                    '
                    tData = iDBProvider.TableSelect(SelectInfo, SelectColumns, SelectTables, queryInfo.WhereGroups, queryInfo.Order)

                    If iDBProvider.VirtualMode Then
                        Me.QueryRowsFound = iDBProvider.VirtualRowsFound
                    End If
                Finally
                    ' Restore the virtual mode.
                    '
                    iDBProvider.VirtualMode = vmode
                End Try

                If tData Is Nothing Then
                    If iDBProvider.GetLastError() Is Nothing Then
                        Throw New Exception("An invalid operation was performed.")
                    Else
                        Throw iDBProvider.GetLastError()
                    End If
                End If

                SetPrimaryKey(tData)

                ' Add this data table and object to the collection.
                tData.TableName = TableName

                Return tData
            Finally
                AutoDestroyDbReference()
            End Try
        End Function

#Region "Validation"

        ''' <summary>
        ''' Validates all keys and data fields in the object. This is a good place tp put requirment checks on the object before it is attempted to save or delete.
        ''' If there are problems, an exception will be thrown to the caller. This method calls the ValidateKeys() function first and then the ValidateDataFields() functions.
        ''' </summary>
        Public Sub ValidateAllFields()
            ' Keys are checked before data fields, and both report problems by throwing.
            ValidateKeys()
            ValidateDataFields()
        End Sub

        ''' <summary>
        ''' Performs a check to validate the key columns.
        ''' </summary>
        Protected Overridable Sub ValidateKeys()
        End Sub

        ''' <summary>
        ''' Performs a check to validate the data present in the data columns. This is a good place tp put requirment checks on the object before it is attempted to save or delete.
        ''' </summary>
        Protected Overridable Sub ValidateDataFields()
        End Sub

#End Region

#Region "Try Functions"

        ''' <summary>
        ''' Calls and returns CanSave(), returns false if there is any exception.
        ''' </summary>
        ''' <returns>A boolean result indicating if the record can be saved.</returns>
        Public Function TryCanSave() As Boolean
            Try
                Return CanSave()
            Catch ex As DatabaseException
                ' Database failures still propagate, so a broken connection is not mistaken for a
                ' refused permission.
                Throw
            Catch
                ' Any other exception, SecurityException included, means the action is not
                ' allowed.
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Calls and returns CanDelete(), returns false if there is any exception.
        ''' </summary>
        ''' <returns>A boolean result indicating if the record can be deleted.</returns>
        Public Function TryCanDelete() As Boolean
            Try
                Return CanDelete()
            Catch ex As DatabaseException
                Throw
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Calls and returns CanRead(), returns false if there is any exception.
        ''' </summary>
        ''' <returns>A boolean result indicating if the record can be seen.</returns>
        Public Function TryCanRead() As Boolean
            Try
                Return CanRead()
            Catch ex As DatabaseException
                Throw
            Catch
                Return False
            End Try
        End Function

#End Region

#End Region

#Region "Module Settings (Variable) Functions"

        ''' <summary>
        ''' Replaces properties in the input parser
        ''' </summary>
        ''' <param name="parser">the parser to process</param>
        Public Sub ReplacePropertyValues(parser As InputParser)
            ' The short type name is the prefix, so tokens look like "$[User.Email]" for a type named
            ' User.
            ReplacePropertyValues(Me.GetType().Name, parser)
        End Sub

        ''' <summary>
        ''' Loads the data of the current object into the dictionary object using the delimiter "."
        ''' </summary>
        ''' <param name="objectName">The name of the object to use as the key</param>
        ''' <param name="dictionary">The dictionary to load</param>
        Public Sub LoadPropertyValues(objectName As String, ByRef dictionary As Specialized.StringDictionary)
            ' With "." the keys look like "Domain.CreatedOn" for objectName "Domain".
            LoadPropertyValues(objectName, dictionary, ".")
        End Sub

        ''' <summary>
        ''' Loads the data of the current object into the dictionary object using the specified delimiter
        ''' </summary>
        ''' <param name="objectName">The name of the object to use as the key</param>
        ''' <param name="dictionary">The dictionary to load</param>
        ''' <param name="separator">The separator to use</param>
        Public Sub LoadPropertyValues(objectName As String, ByRef dictionary As Specialized.StringDictionary, separator As String)
            If Not ObjectPropertiesCache.ContainsKey(Me.GetType().Name) Then
                SyncLock ObjectPropertiesCache
                    ObjectPropertiesCache(Me.GetType().Name) = Me.GetType().GetProperties()
                End SyncLock
            End If

            For Each prop As PropertyInfo In ObjectPropertiesCache(Me.GetType().Name)
                Try
                    ' Indexed properties, excluded names and properties holding other objects or
                    ' object lists are skipped, so nested records are not loaded.
                    If (Array.IndexOf(ExcludeReplaceProperties, prop.Name) = -1 And prop.GetGetMethod().GetParameters().Length = 0) _
                        AndAlso (Not GetType(ObjectBase).IsAssignableFrom(prop.PropertyType) _
                        And Not GetType(ObjectList).IsAssignableFrom(prop.PropertyType)) Then
                        ' Reading properties can have side effects. CreatedOn and similar
                        ' properties load app_data, and a getter that throws only costs that one
                        ' entry.
                        Dim value As Object = prop.GetValue(Me, Nothing)

                        If value Is Nothing Then
                            dictionary(String.Format("{0}{1}{2}", objectName, separator, prop.Name)) = String.Empty
                        Else
                            dictionary(String.Format("{0}{1}{2}", objectName, separator, prop.Name)) = value.ToString()
                        End If
                    End If
                Catch ex As Exception
                    LogManager.WriteError(New Exception("Could not read property: " & prop.Name, ex))
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Replaces all the properties named "objname_property" with the value of property on the input.
        ''' </summary>
        ''' <param name="objectName">The name of the objct</param>
        ''' <param name="parser">The parser to process</param>
        Public Sub ReplacePropertyValues(objectName As String, parser As InputParser)
            ' Templates that never mention "name." are skipped without reflecting over any
            ' property. The test ignores case.
            If parser.Input.IndexOf(String.Format("{0}.", objectName), StringComparison.InvariantCultureIgnoreCase) <> -1 Then
                If Not ObjectPropertiesCache.ContainsKey(Me.GetType().Name) Then
                    SyncLock ObjectPropertiesCache
                        ObjectPropertiesCache(Me.GetType().Name) = Me.GetType().GetProperties()
                    End SyncLock
                End If

                For Each prop As PropertyInfo In ObjectPropertiesCache(Me.GetType().Name)
                    Try
                        If Array.IndexOf(ExcludeReplaceProperties, prop.Name) = -1 And prop.GetGetMethod().GetParameters().Length = 0 Then
                            Dim propertyKey As String = String.Format("{0}.{1}", objectName, prop.Name)

                            ' Only properties whose token appears in the input are read. Getters
                            ' the template does not use never run.
                            If parser.Input.IndexOf(propertyKey, StringComparison.InvariantCultureIgnoreCase) <> -1 Then
                                If Not GetType(ObjectBase).IsAssignableFrom(prop.PropertyType) And Not GetType(ObjectList).IsAssignableFrom(prop.PropertyType) Then
                                    Dim value As Object = prop.GetValue(Me, Nothing)

                                    If value Is Nothing Then
                                        parser.SetPropertyValue(propertyKey, String.Empty)
                                    Else
                                        parser.SetPropertyValue(propertyKey, value.ToString())
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        LogManager.WriteError(New Exception("Could not read property: " & prop.Name, ex))
                    End Try
                Next
            End If
        End Sub

        ''' <summary>
        ''' Loads a dictionary to be processed by a template.
        ''' </summary>
        ''' <param name="variables">The variables to process.</param>
        Public Sub AddVariables(ByVal variables As XmlField)
            If Not ObjectPropertiesCache.ContainsKey(Me.GetType().Name) Then
                SyncLock ObjectPropertiesCache
                    ObjectPropertiesCache(Me.GetType().Name) = Me.GetType().GetProperties()
                End SyncLock
            End If

            For Each prop As PropertyInfo In ObjectPropertiesCache(Me.GetType().Name)
                Try
                    If Array.IndexOf(ExcludeReplaceProperties, prop.Name) = -1 And prop.GetGetMethod().GetParameters().Length = 0 Then
                        ' Uses the same "Type_Property" tokens as ReplacePropertyValues.
                        Dim propertyKey As String = String.Format("{0}_{1}", Me.GetType().Name, prop.Name)
                        If Not GetType(ObjectBase).IsAssignableFrom(prop.PropertyType) And Not GetType(ObjectList).IsAssignableFrom(prop.PropertyType) Then
                            Dim value As Object = prop.GetValue(Me, Nothing)

                            If value Is Nothing Then
                                variables(propertyKey) = String.Empty
                            Else
                                variables(propertyKey) = value.ToString()
                            End If
                        End If
                    End If
                Catch ex As Exception
                    LogManager.WriteError(New Exception("Could not read property: " & prop.Name, ex))
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Takes the list of objects, matches them with properties in values and sets them on the current parser.
        ''' </summary>
        ''' <param name="customVariables">The variables with default values.</param>
        ''' <param name="values">The values to convert.</param>
        ''' <param name="parser">The input to set.</param>
        Public Sub ReplaceCustomVariables(customVariables As ObjectList, values As XmlField, parser As InputParser)
            For Each cv As CustomVariable In customVariables
                ' Only variables that the parser reports as used are filled.
                If Array.IndexOf(parser.CustomVariables, cv.Name) <> -1 Then
                    ' A missing value falls back to the variable's own default. Nothing becomes an
                    ' empty string.
                    Dim value As Object = values.GetValue(cv.Name, cv.DefaultValue)
                    If value Is Nothing Then
                        parser.SetCustomVariableValue(cv.Name, String.Empty)
                    Else
                        parser.SetCustomVariableValue(cv.Name, value.ToString())
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' Gets custom module settings as an .xml object from the app_data column.
        ''' </summary>
        ''' <param name="appKey">The name of the column to read the values from.</param>
        ''' <returns>XmlField data type.</returns>
        Public Function GetModuleSettings(ByVal appKey As String) As XmlField
            ' Retrieve the module settings as an XmlField from the app_data column
            '
            Dim moduleSettings = AppData.GetValue(appKey, String.Empty).ToString()

            ' If the module settings were found, construct an XmlField object from the
            ' data present. Otherwise use the default constructor for a blank XmlField.
            '
            If moduleSettings IsNot Nothing AndAlso Not moduleSettings.Trim().Equals(String.Empty) Then
                Return New XmlField(moduleSettings)
            Else
                Return New XmlField
            End If
        End Function

        ''' <summary>
        ''' Saves module settings as an .xml object within the app_data to the database.
        ''' </summary>
        ''' <param name="appKey">The name of the column to save the values in.</param>
        ''' <param name="settings">XmlField data type.</param>
        ''' <returns>boolean result</returns>
        ''' <remarks>Usually a seperate column in the database declared as the app_data column per object.</remarks>
        Public Function SaveModuleSettings(ByVal appKey As String, ByVal settings As XmlField) As Boolean
            ' Need to retrieve the application data if it's uninitilized
            '
            If Not XmlDataLoaded Then
                LoadXmlData()
            End If

            ' The block is stored as XML text under appKey, in the form GetModuleSettings reads
            ' back.
            AppData.SetValue(appKey, settings.ToString())

            ' Writes at once through SaveSingleColumn, which updates only app_data and leaves
            ' other pending column changes unsaved.
            Return SaveAppDataColumn()
        End Function

        ''' <summary>
        ''' Saves the app_data column to the database.
        ''' </summary>
        Public Function SaveAppDataColumn() As Boolean
            ' AppData must have been loaded first. Otherwise m_appData is Nothing here.
            Return SaveSingleColumn("app_data", m_appData.ToString)
        End Function

        ''' <summary>
        ''' Sets the app_data column value. This function adds to the value of app_data. To save, the
        ''' output action must be executed.
        ''' </summary>
        Public Sub SetAppDataColumn()
            ' Marks the row modified but writes nothing. Save does the write.
            SetValue("app_data", m_appData.ToString)
        End Sub

#End Region

#Region "Destruction Region"

        ''' <summary>
        ''' Sets, clears or updates the reference to the database connection.
        ''' </summary>
        Public Sub SetDatabaseManager(databaseManager As IDatabaseProvider)
            ' A provider handed in is treated as owned elsewhere and is never disposed by this
            ' object. Nothing makes the next operation fetch a provider again.
            autoDispose = False
            m_dbManager = databaseManager
        End Sub

        ''' <summary>
        ''' Explicitly disposes the database provider and sets it to "Nothing". This should be called at the end of any function
        ''' that uses the database connection. If AUTOMATIC DESTRUCTION of the database provider at the end of a function is not desirable,
        ''' pass SetDatabaseManager a nothing object reference instead.
        ''' </summary>
        Public Sub DestroyDbReference()
            If autoDispose Then
                If m_dbManager IsNot Nothing Then
                    ' Only an owned provider is disposed, and the reference is cleared either way.
                    m_dbManager.Dispose()
                End If
            End If
            m_dbManager = Nothing
            ' The next provider this object obtains is again treated as owned until
            ' GetDatabaseManager decides otherwise.
            autoDispose = True
        End Sub

        ''' <summary>
        ''' Explicitly disposes the database manager if the AutoDestroyDbReference is set to AUTOMATICALLY DESTROY the db reference
        ''' once commands are complete.
        ''' </summary>
        Protected Sub AutoDestroyDbReference()
            ' A provider that is not owned is kept, so later operations on this object reuse it.
            If autoDispose Then
                If m_dbManager IsNot Nothing Then
                    m_dbManager.Dispose()
                End If
                m_dbManager = Nothing
            End If
        End Sub


#End Region

    End Class
End Namespace
