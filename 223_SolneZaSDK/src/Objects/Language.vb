' Handles one language record, keyed by its language id, together with the cleanup, export and
' import of the five per-language tables that hang off it: page categories, pages, column headers,
' default strings and strings. Export gathers the language row and those tables into one DataSet
' and returns it as XML. The shared Import reads such XML back, stamps every row with the id from
' the first language row, and inserts rows table by table through a supplied database provider.
' PreDelete clears the dependent rows before the base delete proceeds. The shared helpers list
' languages, find the default one and resolve the language named in the current request.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc
Imports System.Globalization

Namespace Objects
Public Class Language
    Inherits ObjectBase
#Region " Constructor "
    Public Sub New()
        ' Language lists may be served from the object-list cache.
        EnableCacheForObjectList = True
        TableName = FileSystem.TDatabase.Languages
        ' The language id alone is the key, so no two rows can share an id.
        KeyColumns = New String() {FileSystem.TLanguages.LanguageId}
        SetValue(FileSystem.TLanguages.LanguageId, String.Empty)
        SetValue(FileSystem.TLanguages.Name, String.Empty)
        DefaultSortColumn = FileSystem.TLanguages.Name
        RowStatus = RowStatus.New
    End Sub

    Public Sub New(ByVal langId As String)
        Me.New()
        SetValue(FileSystem.TLanguages.LanguageId, langId)
        ' Empty ids are rejected before Find, so the database is only queried with a non-empty id.
        ValidateKeys()
        If Not Find() Then Throw New Exception(Resources.Objects.Language.Message_LanguageNotFoundFormat(langId))
    End Sub
#End Region

#Region " Properties "
    Public Property LanguageId() As String
        Get
            Return GetStringValue(FileSystem.TLanguages.LanguageId)
        End Get
        Set(ByVal value As String)
            ' Both empty and Nothing raise ArgumentNullException, so the key can never be cleared
            ' through this setter.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("LanguageId")
            End If
            SetValue(FileSystem.TLanguages.LanguageId, value)
        End Set
    End Property

    Public Property Name() As String
        Get
            Return GetStringValue(FileSystem.TLanguages.Name)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Name")
            End If
            SetValue(FileSystem.TLanguages.Name, value)
        End Set
    End Property

    Public Property IsDefault() As Boolean
        Get
            ' Kept as an integer flag; only 1 means default, and a missing value falls back to 0
            ' and reads as False.
            Return GetIntegerValue(FileSystem.TLanguages.IsDefault, 0) = 1
        End Get
        Set(ByVal value As Boolean)
            SetValue(FileSystem.TLanguages.IsDefault, IIf(value, 1, 0))
        End Set
    End Property
#End Region

#Region " Protected Methods "
    Protected Overrides Sub ValidateKeys()
        ' The base checks run first, then the language id must be non-empty.
        MyBase.ValidateKeys()
        If String.IsNullOrEmpty(LanguageId) Then
            Throw New ArgumentNullException("LanguageId")
        End If
    End Sub

    ''' <summary>
    ''' A language cannot be saved without a name.
    ''' </summary>
    Protected Overrides Sub ValidateDataFields()
        If String.IsNullOrEmpty(Name) Then
            Throw New ArgumentNullException("Name")
        End If
    End Sub

    Protected Overrides Function PreDelete() As Boolean
        ' Child rows are deleted only when the base check allows the delete. Otherwise the
        ' function ends without a Return, yields False, and the delete is stopped.
        If MyBase.PreDelete Then
            ' Reuses the provider already attached to this object when there is one, so the
            ' deletes share its connection; otherwise a fresh manager is created.
            Dim dbman As Interfaces.Database.IDatabaseProvider = GetDatabaseManager()
            If dbman Is Nothing Then dbman = Database.DatabaseManager.CreateDatabaseManager()

            ' Each statement removes every row of one child table whose language id matches. The
            ' id is passed through PrepareSqlValue before it is placed in the SQL text.
            dbman.ExecuteNonQuery(String.Format("DELETE FROM {0} WHERE {1} = {2}", FileSystem.TDatabase.LanguagePageCategories, FileSystem.TLanguagePageCategories.LanguageId, dbman.PrepareSqlValue(LanguageId)))
            dbman.ExecuteNonQuery(String.Format("DELETE FROM {0} WHERE {1} = {2}", FileSystem.TDatabase.LanguagePages, FileSystem.TLanguagePages.LanguageId, dbman.PrepareSqlValue(LanguageId)))
            dbman.ExecuteNonQuery(String.Format("DELETE FROM {0} WHERE {1} = {2}", FileSystem.TDatabase.LanguageColumns, FileSystem.TLanguageColumns.LanguageId, dbman.PrepareSqlValue(LanguageId)))
            dbman.ExecuteNonQuery(String.Format("DELETE FROM {0} WHERE {1} = {2}", FileSystem.TDatabase.LanguageDefaultStrings, FileSystem.TLanguageDefaultStrings.LanguageId, dbman.PrepareSqlValue(LanguageId)))
            dbman.ExecuteNonQuery(String.Format("DELETE FROM {0} WHERE {1} = {2}", FileSystem.TDatabase.LanguageStrings, FileSystem.TLanguageStrings.LanguageId, dbman.PrepareSqlValue(LanguageId)))

            Return True
        End If
    End Function
#End Region

#Region " Public Methods "
    Public Function Export() As String
        Dim ds As New DataSet()
        ' The language id becomes the DataSet name once characters invalid in file names are
        ' stripped; if nothing is left, "Language" is used.
        Dim dir As String = SolneZa.SDK.Misc.FileSystem.RemoveInvalidFileSystemCharacters(LanguageId)
        If String.IsNullOrEmpty(dir) Then dir = "Language"
        ds.DataSetName = dir

        ' The UniqueId column is dropped from the object's own table so it does not appear in the
        ' exported XML.
        ObjectData.Columns.Remove("UniqueId")
        ' A DataTable can belong to only one DataSet, so it is detached from its current one
        ' before being added; adding it while still attached would throw.
        If ObjectData.DataSet IsNot Nothing Then
            ObjectData.DataSet.Tables.Remove(ObjectData)
        End If
        ds.Tables.Add(ObjectData)

        Dim dbman As Interfaces.Database.IDatabaseProvider = GetDatabaseManager()
        If dbman Is Nothing Then dbman = Database.DatabaseManager.CreateDatabaseManager()

        ' Column headers are sorted by class, then field, so the same data always exports in the
        ' same order.
        Dim dt As DataTable = dbman.Execute(String.Format("SELECT * FROM {0} WHERE {1}={2} ORDER BY {3}, {4}",
                                                                                FileSystem.TDatabase.LanguageColumns,
                                                                                FileSystem.TLanguageColumns.LanguageId,
                                                                                dbman.PrepareSqlValue(LanguageId),
                                                                                FileSystem.TLanguageColumns.ClassName,
                                                                                FileSystem.TLanguageColumns.Field))
        If dt.DataSet IsNot Nothing Then
            dt.DataSet.Tables.Remove(dt)
        End If
        ' Renaming the result to the table's own name lets Import find it again with
        ' Tables.Contains.
        dt.TableName = FileSystem.TDatabase.LanguageColumns
        ds.Tables.Add(dt)

        ' Strings are ordered by module, then key, then the default flag.
        dt = dbman.Execute(String.Format("SELECT * FROM {0} WHERE {1}={2} ORDER BY {3}, {4}, {5}",
                                                                                FileSystem.TDatabase.LanguageStrings,
                                                                                FileSystem.TLanguageStrings.LanguageId,
                                                                                dbman.PrepareSqlValue(LanguageId),
                                                                                FileSystem.TLanguageStrings.ModuleId,
                                                                                FileSystem.TLanguageStrings.Key,
                                                                                FileSystem.TLanguageStrings.IsDefault))
        If dt.DataSet IsNot Nothing Then
            dt.DataSet.Tables.Remove(dt)
        End If
        dt.TableName = FileSystem.TDatabase.LanguageStrings
        ds.Tables.Add(dt)

        dt = dbman.Execute(String.Format("SELECT * FROM {0} WHERE {1}={2} ORDER BY {3}, {4}",
                                                                                FileSystem.TDatabase.LanguagePageCategories,
                                                                                FileSystem.TLanguagePageCategories.LanguageId,
                                                                                dbman.PrepareSqlValue(LanguageId),
                                                                                FileSystem.TLanguagePageCategories.ModuleId,
                                                                                FileSystem.TLanguagePageCategories.CategoryId))
        If dt.DataSet IsNot Nothing Then
            dt.DataSet.Tables.Remove(dt)
        End If
        dt.TableName = FileSystem.TDatabase.LanguagePageCategories
        ds.Tables.Add(dt)

        dt = dbman.Execute(String.Format("SELECT * FROM {0} WHERE {1}={2} ORDER BY {3}",
                                                                                FileSystem.TDatabase.LanguageDefaultStrings,
                                                                                FileSystem.TLanguageDefaultStrings.LanguageId,
                                                                                dbman.PrepareSqlValue(LanguageId),
                                                                                FileSystem.TLanguageDefaultStrings.Key))
        If dt.DataSet IsNot Nothing Then
            dt.DataSet.Tables.Remove(dt)
        End If
        dt.TableName = FileSystem.TDatabase.LanguageDefaultStrings
        ds.Tables.Add(dt)

        dt = dbman.Execute(String.Format("SELECT * FROM {0} WHERE {1}={2} ORDER BY {3}, {4}",
                                                                                FileSystem.TDatabase.LanguagePages,
                                                                                FileSystem.TLanguagePages.LanguageId,
                                                                                dbman.PrepareSqlValue(LanguageId),
                                                                                FileSystem.TLanguagePages.ModuleId,
                                                                                FileSystem.TLanguagePages.PageId))
        If dt.DataSet IsNot Nothing Then
            dt.DataSet.Tables.Remove(dt)
        End If
        dt.TableName = FileSystem.TDatabase.LanguagePages
        ds.Tables.Add(dt)

        ' The database reference is released before returning; from here on the DataSet alone
        ' carries the data into GetXml.
        DestroyDbReference()
        Return ds.GetXml
    End Function

    ''' <summary>
    ''' Returns the imported language id and sets updated to True when a language with that id
    ''' already existed. If it exists and updateIfExists is False, the import throws before touching
    ''' any table.
    ''' </summary>
    Public Shared Function [Import](ByVal dbman As Interfaces.Database.IDatabaseProvider, ByVal languageXml As String, ByVal updateIfExists As Boolean, ByRef updated As Boolean) As String
        Dim ds As New DataSet()
        Using sr As New System.IO.StringReader(languageXml)
            ds.ReadXml(sr)
            sr.Close()
        End Using

        ' The language id comes from the first row of the languages table, which must be present.
        ' Every imported row is later stamped with this id, whatever it held in the XML.
        Dim langId As String = CStr(ds.Tables(FileSystem.TDatabase.Languages).Rows(0)(FileSystem.TLanguages.LanguageId))
        Dim doUpdate As Boolean = False

        Dim l As New Language()
        ' The probe object uses the caller's provider, so the existence check and the inserts run
        ' against the same database.
        l.SetDatabaseManager(dbman)
        l.LanguageId = langId
        ' When the language already exists, doUpdate stays False and each row below is inserted
        ' only if no row with the same key fields exists. When the language is new, doUpdate is
        ' True and every row is inserted without a check.
        If l.Find() Then
            If Not updateIfExists Then Throw New Exception(Resources.Objects.Language.Message_LanguageExistsFormat(langId))
            doUpdate = False
        Else
            doUpdate = True
        End If
        l.DestroyDbReference()

        Dim table As String = FileSystem.TDatabase.Languages
        For Each row As DataRow In ds.Tables(table).Rows
            Dim canSkip As Boolean = False
            ' Each row is stamped with the same id, so all imported rows land under the id read
            ' from the first languages row.
            row(FileSystem.TLanguages.LanguageId) = langId
            If Not doUpdate Then
                Dim where As New WhereList()
                where.Add(FileSystem.TLanguages.LanguageId, langId)
                canSkip = dbman.TableSelect(New TableList(table), where).Rows.Count > 0
            End If
            If Not canSkip Then
                dbman.Insert(table, row)
            End If
            ' Insert reports failures through GetLastError rather than throwing, so the error is
            ' raised here. This stops the import at the first failing row and leaves rows already
            ' inserted in place.
            If dbman.GetLastError IsNot Nothing Then Throw dbman.GetLastError
        Next

        table = FileSystem.TDatabase.LanguageColumns
        ' Child tables are optional; an XML holding only the language row imports just that row.
        If ds.Tables.Contains(table) Then
            For Each row As DataRow In ds.Tables(table).Rows
                Dim canSkip As Boolean = False
                row(FileSystem.TLanguageColumns.LanguageId) = langId
                If Not doUpdate Then
                    Dim where As New WhereList()
                    where.Add(FileSystem.TLanguages.LanguageId, langId)
                    where.Add(FileSystem.TLanguageColumns.ClassName, row(FileSystem.TLanguageColumns.ClassName))
                    where.Add(FileSystem.TLanguageColumns.Field, row(FileSystem.TLanguageColumns.Field))
                    canSkip = dbman.TableSelect(New TableList(table), where).Rows.Count > 0
                End If
                If Not canSkip Then
                    dbman.Insert(table, row)
                End If
                If dbman.GetLastError IsNot Nothing Then Throw dbman.GetLastError
            Next
        End If

        table = FileSystem.TDatabase.LanguageStrings
        If ds.Tables.Contains(table) Then
            For Each row As DataRow In ds.Tables(table).Rows
                Dim canSkip As Boolean = False
                row(FileSystem.TLanguageStrings.LanguageId) = langId
                If Not doUpdate Then
                    Dim where As New WhereList()
                    where.Add(FileSystem.TLanguages.LanguageId, langId)
                    ' A string is matched on language, key, module and page together; a row that
                    ' differs in any of these is inserted as a separate entry.
                    where.Add(FileSystem.TLanguageStrings.Key, row(FileSystem.TLanguageStrings.Key))
                    where.Add(FileSystem.TLanguageStrings.ModuleId, row(FileSystem.TLanguageStrings.ModuleId))
                    where.Add(FileSystem.TLanguageStrings.PageId, row(FileSystem.TLanguageStrings.PageId))
                    canSkip = dbman.TableSelect(New TableList(table), where).Rows.Count > 0
                End If
                If Not canSkip Then
                    dbman.Insert(table, row)
                End If
                If dbman.GetLastError IsNot Nothing Then Throw dbman.GetLastError
            Next
        End If

        table = FileSystem.TDatabase.LanguagePageCategories
        If ds.Tables.Contains(table) Then
            For Each row As DataRow In ds.Tables(table).Rows
                Dim canSkip As Boolean = False
                row(FileSystem.TLanguagePageCategories.LanguageId) = langId
                If Not doUpdate Then
                    Dim where As New WhereList()
                    where.Add(FileSystem.TLanguages.LanguageId, langId)
                    where.Add(FileSystem.TLanguagePageCategories.CategoryId, row(FileSystem.TLanguagePageCategories.CategoryId))
                    where.Add(FileSystem.TLanguagePageCategories.ModuleId, row(FileSystem.TLanguagePageCategories.ModuleId))
                    canSkip = dbman.TableSelect(New TableList(table), where).Rows.Count > 0
                End If
                If Not canSkip Then
                    dbman.Insert(table, row)
                End If
                If dbman.GetLastError IsNot Nothing Then Throw dbman.GetLastError
            Next
        End If

        table = FileSystem.TDatabase.LanguageDefaultStrings
        If ds.Tables.Contains(table) Then
            For Each row As DataRow In ds.Tables(table).Rows
                Dim canSkip As Boolean = False
                row(FileSystem.TLanguageDefaultStrings.LanguageId) = langId
                If Not doUpdate Then
                    Dim where As New WhereList()
                    where.Add(FileSystem.TLanguages.LanguageId, langId)
                    ' Default strings are matched on key, control type and property name within
                    ' the language.
                    where.Add(FileSystem.TLanguageDefaultStrings.Key, row(FileSystem.TLanguageDefaultStrings.Key))
                    where.Add(FileSystem.TLanguageDefaultStrings.ControlType, row(FileSystem.TLanguageDefaultStrings.ControlType))
                    where.Add(FileSystem.TLanguageDefaultStrings.PropertyName, row(FileSystem.TLanguageDefaultStrings.PropertyName))
                    canSkip = dbman.TableSelect(New TableList(table), where).Rows.Count > 0
                End If
                If Not canSkip Then
                    dbman.Insert(table, row)
                End If
                If dbman.GetLastError IsNot Nothing Then Throw dbman.GetLastError
            Next
        End If

        table = FileSystem.TDatabase.LanguagePages
        If ds.Tables.Contains(table) Then
            For Each row As DataRow In ds.Tables(table).Rows
                Dim canSkip As Boolean = False
                row(FileSystem.TLanguagePages.LanguageId) = langId
                If Not doUpdate Then
                    Dim where As New WhereList()
                    where.Add(FileSystem.TLanguages.LanguageId, langId)
                    where.Add(FileSystem.TLanguagePages.PageId, row(FileSystem.TLanguagePages.PageId))
                    where.Add(FileSystem.TLanguagePages.ModuleId, row(FileSystem.TLanguagePages.ModuleId))
                    canSkip = dbman.TableSelect(New TableList(table), where).Rows.Count > 0
                End If
                If Not canSkip Then
                    dbman.Insert(table, row)
                End If
                If dbman.GetLastError IsNot Nothing Then Throw dbman.GetLastError
            Next
        End If

        ' True exactly when the language existed before the call, that is, when existing rows were
        ' kept and only missing ones were added.
        updated = Not doUpdate
        Return langId
    End Function
#End Region

#Region " Shared Methods "
    ''' <summary>
    ''' An empty WhereList adds no filter here, so the list follows the Name sort set by the
    ''' constructor.
    ''' </summary>
    Public Shared Function GetLanguages() As ObjectList
        Dim obj As New Language
        Dim where As New WhereList
        Return obj.GetObjectList(where)
    End Function

    Public Shared Function GetSelectedLanguage() As Language
        Dim p As Hashtable = SolneZa.SDK.Utility.PageLoadVariables
        If p.Item("SelectedLanguage") Is Nothing Then
            ' Only a successful lookup is stored in the page-load table under "SelectedLanguage".
            ' Without a langid query value nothing is cached and Nothing is returned.
            Dim langid As String = System.Web.HttpContext.Current.Request.QueryString.Item("langid")
            ' GetCultureInfo throws for a name it does not recognise rather than returning
            ' Nothing. New Language also throws when the table has no row for the id, so an
            ' unknown value ends in an exception.
            If langid IsNot Nothing AndAlso CultureInfo.GetCultureInfo(langid) IsNot Nothing Then
                p.Item("SelectedLanguage") = New Language(langid)
                Return CType(p.Item("SelectedLanguage"), Language)
            Else
                Return Nothing
            End If
        Else
            Return CType(p.Item("SelectedLanguage"), Language)
        End If
    End Function

    Public Shared Function GetDefaultLanguageId() As String
        Dim obj As New Language
        Dim where As New WhereList()
        ' Filters on the integer flag being 1. When several languages carry it, the first in the
        ' list's order wins; when none does, the result is Nothing.
        where.Add(FileSystem.TLanguages.IsDefault, 1)
        Dim langs As ObjectList = obj.GetObjectList(where)
        If langs.Count > 0 Then
            Return CType(langs(0), Language).LanguageId
        Else
            Return Nothing
        End If
    End Function
#End Region
End Class
End Namespace
