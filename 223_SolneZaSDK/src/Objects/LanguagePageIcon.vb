' Represents one icon entry for a language, module and page, stored in the LanguagePageIcons table
' through ObjectBase under a four-part key. The parameterless constructor prepares an empty New
' row with placeholder keys. The keyed constructor fills those keys, validates them and loads the
' matching row, throwing if none exists. Setters reject empty strings before writing. The shared
' GetPageIcons overloads list every icon on one module page for a language, defaulting to the
' current culture.
Imports SolneZa.Interfaces.Database

Namespace Objects

Public Class LanguagePageIcon
    Inherits ObjectBase

    Public Sub New()
        Me.UseApplicationDataField = False
        Me.EnableCacheForObjectList = True
        Me.TableName = "LanguagePageIcons"
        ' The four columns together identify one row, and ValidateKeys checks each of them before
        ' Find runs.
        Me.KeyColumns = New String() {"LangID", "IconID", "ModuleID", "PageID"}
        Me.SetValue("LangID", String.Empty)
        ' -1 marks the integer keys as unset; ValidateKeys rejects anything below 1, so a
        ' default-built object needs real IconId and PageId values before it validates.
        Me.SetValue("IconID", -1)
        Me.SetValue("ModuleID", String.Empty)
        Me.SetValue("PageID", -1)
        Me.AdvancedSort.Add("LangID")
        Me.AdvancedSort.Add("IconID")
        Me.AdvancedSort.Add("ModuleID")
        Me.AdvancedSort.Add("PageID")
        Me.RowStatus = RowStatus.[New]
    End Sub

    Public Sub New(ByVal langId As String, ByVal iconId As Integer, ByVal moduleId As String, ByVal pageId As Integer)
        ' The default setup runs first so the table name, key columns and sort order exist before
        ' the keys are overwritten.
        Me.New()
        Me.SetValue("LangID", langId)
        Me.SetValue("IconID", iconId)
        Me.SetValue("ModuleID", moduleId)
        Me.SetValue("PageID", pageId)
        ' Validating before Find means a bad key, such as PageId 0, fails with an argument
        ' exception rather than the not-found message.
        Me.ValidateKeys()
        If Not Me.Find() Then
            Throw New Exception(Resources.Objects.Language.Message_IconNotFoundFormat(langId, iconId, moduleId, pageId))
        End If
    End Sub

#Region "Properties"

    Public Property LanguageId() As String
        Get
            Return Me.GetStringValue("LangID")
        End Get
        Set(ByVal value As String)
            ' Null and empty values are both rejected, so a stored LangID cannot be blanked
            ' through this property.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("LanguageId")
            End If
            Me.SetValue("LangID", value)
        End Set
    End Property

    Public Property IconId() As Integer
        Get
            Return Me.GetIntegerValue("IconID")
        End Get
        Set(ByVal value As Integer)
            Me.SetValue("IconID", value)
        End Set
    End Property

    Public Property ModuleId() As String
        Get
            Return Me.GetStringValue("ModuleID")
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("ModuleId")
            End If
            Me.SetValue("ModuleID", value)
        End Set
    End Property

    Public Property PageId() As Integer
        Get
            Return Me.GetIntegerValue("PageID")
        End Get
        Set(ByVal value As Integer)
            Me.SetValue("PageID", value)
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.GetStringValue("Name")
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Name")
            End If
            Me.SetValue("Name", value)
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Me.GetStringValue("Description")
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Description")
            End If
            Me.SetValue("Description", value)
        End Set
    End Property

#End Region

#Region "Methods"

    Protected Overrides Sub ValidateKeys()
        MyBase.ValidateKeys()
        If String.IsNullOrEmpty(Me.LanguageId) Then
            Throw New ArgumentNullException("LanguageId")
        End If
        ' Integer keys must be 1 or greater; the constructor defaults of -1 fail here, as does 0.
        If Me.IconId < 1 Then
            Throw New ArgumentOutOfRangeException("IconId")
        End If
        If String.IsNullOrEmpty(Me.ModuleId) Then
            Throw New ArgumentNullException("ModuleId")
        End If
        If Me.PageId < 1 Then
            Throw New ArgumentOutOfRangeException("PageId")
        End If
    End Sub

#End Region

#Region "Shared Methods"

    Public Shared Function GetPageIcons(ByVal moduleId As String, ByVal pageId As Integer) As ObjectList
        ' Uses the current culture's name, for example "en-US", as the LangID filter.
        Return GetPageIcons(System.Globalization.CultureInfo.CurrentCulture.Name, moduleId, pageId)
    End Function

    Public Shared Function GetPageIcons(ByVal langId As String, ByVal moduleId As String, ByVal pageId As Integer) As ObjectList
        Dim obj As New LanguagePageIcon
        Dim where As New WhereList
        ' Only language, module and page are filtered, so every IconID on that page comes back in
        ' one list.
        where.Add("LangID", langId)
        where.Add("ModuleID", moduleId)
        where.Add("PageID", pageId)
        Return obj.GetObjectList(where)
    End Function

#End Region

End Class

End Namespace
