' Holds the translated name of one page category, keyed by language id, module id and a numeric
' category id. A blank constructor sets placeholder keys, and a keyed constructor validates the
' keys and loads the row or throws. GetCategories lists every category of a language, either the
' one named or the current culture's.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc

Namespace Objects
Public Class LanguagePageCategory
    Inherits ObjectBase

#Region " Constructor "
    Public Sub New()
        UseApplicationDataField = False
        EnableCacheForObjectList = True
        TableName = FileSystem.TDatabase.LanguagePageCategories
        ' Because of the three-part key, the same module and category may have one name per
        ' language.
        KeyColumns = New String() {FileSystem.TLanguagePageCategories.LanguageId, FileSystem.TLanguagePageCategories.ModuleId, FileSystem.TLanguagePageCategories.CategoryId}
        SetValue(FileSystem.TLanguagePageCategories.LanguageId, String.Empty)
        SetValue(FileSystem.TLanguagePageCategories.ModuleId, String.Empty)
        ' This -1 placeholder fails the range check in ValidateKeys.
        SetValue(FileSystem.TLanguagePageCategories.CategoryId, -1)
        AdvancedSort.Add(FileSystem.TLanguagePageCategories.LanguageId)
        AdvancedSort.Add(FileSystem.TLanguagePageCategories.ModuleId)
        AdvancedSort.Add(FileSystem.TLanguagePageCategories.CategoryId)
        RowStatus = RowStatus.New
    End Sub

    Public Sub New(ByVal langId As String,
                   ByVal moduleId As String,
                   ByVal categoryId As Integer)
        Me.New()
        SetValue(FileSystem.TLanguagePageCategories.LanguageId, langId)
        SetValue(FileSystem.TLanguagePageCategories.ModuleId, moduleId)
        SetValue(FileSystem.TLanguagePageCategories.CategoryId, categoryId)
        ' Keys are checked before Find, so empty ids or category ids under 1 never reach the
        ' query.
        ValidateKeys()
        If Not Find() Then Throw New Exception(Resources.Objects.Language.Message_PageNotFoundFormat(langId, moduleId, categoryId))
    End Sub
#End Region

#Region " Properties "
    Public Property LanguageId() As String
        Get
            Return GetStringValue(FileSystem.TLanguagePageCategories.LanguageId)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("LanguageId")
            End If
            SetValue(FileSystem.TLanguagePageCategories.LanguageId, value)
        End Set
    End Property

    Public Property ModuleId() As String
        Get
            Return GetStringValue(FileSystem.TLanguagePageCategories.ModuleId)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("ModuleId")
            End If
            SetValue(FileSystem.TLanguagePageCategories.ModuleId, value)
        End Set
    End Property

    Public Property CategoryId() As Integer
        Get
            Return GetIntegerValue(FileSystem.TLanguagePageCategories.CategoryId)
        End Get
        Set(ByVal value As Integer)
            ' Any integer is stored here; the range is only enforced when the keys are validated.
            SetValue(FileSystem.TLanguagePageCategories.CategoryId, value)
        End Set
    End Property

    Public Property Name() As String
        Get
            Return GetStringValue(FileSystem.TLanguagePageCategories.Name)
        End Get
        Set(ByVal value As String)
            ' A category name cannot be cleared; empty or Nothing raises ArgumentNullException.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Name")
            End If
            SetValue(FileSystem.TLanguagePageCategories.Name, value)
        End Set
    End Property
#End Region

#Region " Protected Methods "
    Protected Overrides Sub ValidateKeys()
        MyBase.ValidateKeys()
        If String.IsNullOrEmpty(LanguageId) Then
            Throw New ArgumentNullException("LanguageId")
        End If
        If String.IsNullOrEmpty(ModuleId) Then
            Throw New ArgumentNullException("ModuleId")
        End If
        ' Category ids start at 1, so both the -1 placeholder and 0 are refused.
        If CategoryId < 1 Then
            Throw New ArgumentOutOfRangeException("CategoryId")
        End If
    End Sub
#End Region

#Region " Shared Methods "
    Public Shared Function GetCategories() As ObjectList
        ' Uses the current culture's name as the language id, so the results follow the calling
        ' thread's culture.
        Return GetCategories(Globalization.CultureInfo.CurrentCulture.Name)
    End Function
    Public Shared Function GetCategories(ByVal langId As String) As ObjectList
        Dim obj As New LanguagePageCategory
        Dim where As New WhereList
        ' Only the language is filtered, so categories of every module are returned.
        where.Add(FileSystem.TLanguagePageCategories.LanguageId, langId)

        Return obj.GetObjectList(where)
    End Function

#End Region

End Class
End Namespace
