' Holds the translated title of one page, keyed by language id, module id and a numeric page id.
' The keyed constructor fills in all three keys, validates them and loads the row, throwing when
' it is missing. GetSiteMap lists every page of a language, either the one named or the current
' culture's.
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Misc

Namespace Objects
Public Class LanguagePage
    Inherits ObjectBase

#Region " Constructor "
    Public Sub New()
        UseApplicationDataField = False
        EnableCacheForObjectList = True
        TableName = FileSystem.TDatabase.LanguagePages
        ' The key order is language, module, page, which matches the sort order added below.
        KeyColumns = New String() {FileSystem.TLanguagePages.LanguageId, FileSystem.TLanguagePages.ModuleId, FileSystem.TLanguagePages.PageId}
        SetValue(FileSystem.TLanguagePages.LanguageId, String.Empty)
        ' -1 is a placeholder that ValidateKeys refuses, so a blank instance needs a real page id
        ' before any lookup.
        SetValue(FileSystem.TLanguagePages.PageId, -1)
        SetValue(FileSystem.TLanguagePages.ModuleId, String.Empty)
        AdvancedSort.Add(FileSystem.TLanguagePages.LanguageId)
        AdvancedSort.Add(FileSystem.TLanguagePages.ModuleId)
        AdvancedSort.Add(FileSystem.TLanguagePages.PageId)
        RowStatus = RowStatus.New
    End Sub

    Public Sub New(ByVal langId As String,
                   ByVal moduleId As String,
                   ByVal pageId As Integer)
        Me.New()
        SetValue(FileSystem.TLanguagePages.LanguageId, langId)
        SetValue(FileSystem.TLanguagePages.ModuleId, moduleId)
        SetValue(FileSystem.TLanguagePages.PageId, pageId)
        ValidateKeys()
        If Not Find() Then Throw New Exception(Resources.Objects.Language.Message_PageNotFoundFormat(langId, moduleId, pageId))
    End Sub
#End Region

#Region " Properties "
    Public Property LanguageId() As String
        Get
            Return GetStringValue(FileSystem.TLanguagePages.LanguageId)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("LanguageId")
            End If
            SetValue(FileSystem.TLanguagePages.LanguageId, value)
        End Set
    End Property

    Public Property ModuleId() As String
        Get
            Return GetStringValue(FileSystem.TLanguagePages.ModuleId)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("ModuleId")
            End If
            SetValue(FileSystem.TLanguagePages.ModuleId, value)
        End Set
    End Property

    Public Property PageId() As Integer
        Get
            ' No default is passed, so what a missing value reads as is left to GetIntegerValue.
            Return GetIntegerValue(FileSystem.TLanguagePages.PageId)
        End Get
        Set(ByVal value As Integer)
            ' Any integer is accepted here; ids below 1 are only refused by ValidateKeys.
            SetValue(FileSystem.TLanguagePages.PageId, value)
        End Set
    End Property

    Public Property Title() As String
        Get
            Return GetStringValue(FileSystem.TLanguagePages.Title)
        End Get
        Set(ByVal value As String)
            ' A title cannot be cleared; empty or Nothing raises ArgumentNullException.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Title")
            End If
            SetValue(FileSystem.TLanguagePages.Title, value)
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
        ' Page ids start at 1; both the -1 placeholder and 0 fail.
        If PageId < 1 Then
            Throw New ArgumentOutOfRangeException("PageId")
        End If
    End Sub
#End Region

#Region " Shared Methods "
    Public Shared Function GetSiteMap() As ObjectList
        ' Falls back to the current culture's name as the language id.
        Return GetSiteMap(Globalization.CultureInfo.CurrentCulture.Name)
    End Function
    Public Shared Function GetSiteMap(ByVal langId As String) As ObjectList
        Dim obj As New LanguagePage
        Dim where As New WhereList
        ' Only the language is filtered, so pages of every module are returned.
        where.Add(FileSystem.TLanguagePages.LanguageId, langId)

        Return obj.GetObjectList(where)
    End Function

#End Region

End Class
End Namespace
