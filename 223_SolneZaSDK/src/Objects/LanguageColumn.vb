' Stores a translated column header for one field of one class in one language, keyed by those
' three strings together. An instance is either built blank by the parameterless constructor or
' loaded by the keyed one, which validates all three keys and throws when no row matches. The
' shared helpers return the headers of one class, for a given language or the current culture, or
' every header of a language.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc

Namespace Objects
Public Class LanguageColumn
    Inherits ObjectBase

#Region " Constructor "
    Public Sub New()
        UseApplicationDataField = False
        EnableCacheForObjectList = True
        TableName = FileSystem.TDatabase.LanguageColumns
        ' All three columns form the key, so the same class and field may carry a different header
        ' in each language.
        KeyColumns = New String() {FileSystem.TLanguageColumns.LanguageId, FileSystem.TLanguageColumns.ClassName, FileSystem.TLanguageColumns.Field}
        SetValue(FileSystem.TLanguageColumns.LanguageId, String.Empty)
        SetValue(FileSystem.TLanguageColumns.ClassName, String.Empty)
        SetValue(FileSystem.TLanguageColumns.Field, String.Empty)
        ' Lists come back ordered by language, then class, then field.
        AdvancedSort.Add(FileSystem.TLanguageColumns.LanguageId)
        AdvancedSort.Add(FileSystem.TLanguageColumns.ClassName)
        AdvancedSort.Add(FileSystem.TLanguageColumns.Field)
        RowStatus = RowStatus.New
    End Sub

    Public Sub New(ByVal langId As String,
                   ByVal className As String,
                   ByVal field As String)
        Me.New()
        SetValue(FileSystem.TLanguageColumns.LanguageId, langId)
        SetValue(FileSystem.TLanguageColumns.ClassName, className)
        SetValue(FileSystem.TLanguageColumns.Field, field)
        ' All three keys must be non-empty before Find is tried.
        ValidateKeys()
        If Not Find() Then Throw New Exception(Resources.Objects.Language.Message_ColumnNotFoundFormat(langId, className, field))
    End Sub
#End Region

#Region " Properties "
    Public Property LanguageId() As String
        Get
            Return GetStringValue(FileSystem.TLanguageColumns.LanguageId)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("LanguageId")
            End If
            SetValue(FileSystem.TLanguageColumns.LanguageId, value)
        End Set
    End Property

    Public Property ClassName() As String
        Get
            Return GetStringValue(FileSystem.TLanguageColumns.ClassName)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("ClassName")
            End If
            SetValue(FileSystem.TLanguageColumns.ClassName, value)
        End Set
    End Property

    Public Property Field() As String
        Get
            Return GetStringValue(FileSystem.TLanguageColumns.Field)
        End Get
        Set(ByVal value As String)
            ' Unlike the other setters, this one has no check; an empty field is only refused
            ' later by ValidateKeys.
            SetValue(FileSystem.TLanguageColumns.Field, value)
        End Set
    End Property

    Public Property HeaderText() As String
        Get
            Return GetStringValue(FileSystem.TLanguageColumns.HeaderText)
        End Get
        Set(ByVal value As String)
            ' A header cannot be cleared; empty or Nothing raises ArgumentNullException.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("HeaderText")
            End If
            SetValue(FileSystem.TLanguageColumns.HeaderText, value)
        End Set
    End Property
#End Region

#Region " Protected Methods "
    Protected Overrides Sub ValidateKeys()
        MyBase.ValidateKeys()
        If String.IsNullOrEmpty(LanguageId) Then
            Throw New ArgumentNullException("LanguageId")
        End If
        If String.IsNullOrEmpty(ClassName) Then
            Throw New ArgumentNullException("ClassName")
        End If
        If String.IsNullOrEmpty(Field) Then
            Throw New ArgumentNullException("Field")
        End If
    End Sub
#End Region

#Region " Shared Methods "
    Public Shared Function GetColumns(ByVal className As String) As ObjectList
        ' Uses the current culture's name, such as "fr-FR", as the language id, so the results
        ' depend on the calling thread's culture.
        Return GetColumns(Globalization.CultureInfo.CurrentCulture.Name, className)
    End Function
    ''' <summary>
    ''' Filters on both language and class, so only that class's headers in that language come back.
    ''' </summary>
    Public Shared Function GetColumns(ByVal langId As String, ByVal className As String) As ObjectList
        Dim obj As New LanguageColumn
        Dim where As New WhereList
        where.Add(FileSystem.TLanguageColumns.LanguageId, langId)
        where.Add(FileSystem.TLanguageColumns.ClassName, className)

        Return obj.GetObjectList(where)
    End Function

    ''' <summary>
    ''' Filters only on language, returning every class's headers for it.
    ''' </summary>
    Public Shared Function GetAllColumns(ByVal langId As String) As ObjectList
        Dim obj As New LanguageColumn
        Dim where As New WhereList
        where.Add(FileSystem.TLanguageColumns.LanguageId, langId)

        Return obj.GetObjectList(where)
    End Function

#End Region

End Class
End Namespace
