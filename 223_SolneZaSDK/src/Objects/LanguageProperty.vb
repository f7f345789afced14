' Represents one localized property value, addressed by language, object, item and property name,
' in the LanguageProperties table through ObjectBase. The parameterless constructor sets up an
' empty New row with blank keys. The keyed constructor sets and validates all four keys and then
' loads the row, throwing a formatted not-found message if Find fails. Setters and validation
' refuse empty strings for keys and for Value. The shared GetProperties overloads list entries for
' one object in a language, optionally narrowed to a single item.
Imports SolneZa.Interfaces.Database

Namespace Objects

Public Class LanguageProperty
    Inherits ObjectBase

    Public Sub New()
        Me.UseApplicationDataField = False
        Me.EnableCacheForObjectList = True
        Me.TableName = "LanguageProperties"
        ' A row is identified only by all four columns together, so two entries may share
        ' language, object and item as long as PropertyName differs.
        Me.KeyColumns = New String() {"LangID", "Object", "Item", "PropertyName"}
        Me.SetValue("LangID", String.Empty)
        Me.SetValue("Object", String.Empty)
        Me.SetValue("Item", String.Empty)
        ' Blank keys are placeholders; ValidateKeys throws on any of them, so each must be set
        ' before validation.
        Me.SetValue("PropertyName", String.Empty)
        Me.AdvancedSort.Add("LangID")
        Me.AdvancedSort.Add("Object")
        Me.AdvancedSort.Add("Item")
        Me.RowStatus = RowStatus.[New]
    End Sub

    Public Sub New(ByVal langId As String, ByVal objectName As String, ByVal item As String, ByVal prop As String)
        Me.New()
        Me.SetValue("LangID", langId)
        Me.SetValue("Object", objectName)
        Me.SetValue("Item", item)
        Me.SetValue("PropertyName", prop)
        ' Keys are checked before the lookup, so an empty item raises ArgumentNullException rather
        ' than the not-found exception.
        Me.ValidateKeys()
        If Not Me.Find() Then
            Throw New Exception(Resources.Objects.Language.Message_WebFormItemPropertyNotFoundFormat(langId, objectName, item, prop))
        End If
    End Sub

#Region "Properties"

    Public Property LanguageId() As String
        Get
            Return Me.GetStringValue("LangID")
        End Get
        Set(ByVal value As String)
            ' Null and empty both throw, so an existing key cannot be cleared through the
            ' property.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("LanguageId")
            End If
            Me.SetValue("LangID", value)
        End Set
    End Property

    Public Property [Object]() As String
        Get
            Return Me.GetStringValue("Object")
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Object")
            End If
            Me.SetValue("Object", value)
        End Set
    End Property

    Public Property Item() As String
        Get
            Return Me.GetStringValue("Item")
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Item")
            End If
            Me.SetValue("Item", value)
        End Set
    End Property

    Public Property [Property]() As String
        Get
            Return Me.GetStringValue("PropertyName")
        End Get
        Set(ByVal value As String)
            ' The exception names "Property" while the value is written to the PropertyName
            ' column.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Property")
            End If
            Me.SetValue("PropertyName", value)
        End Set
    End Property

    Public Property Value() As String
        Get
            Return Me.GetStringValue("Value")
        End Get
        Set(ByVal value As String)
            ' Value follows the same rule as the keys: an empty translation cannot be assigned.
            If String.IsNullOrEmpty(value) Then
                Throw New ArgumentNullException("Value")
            End If
            Me.SetValue("Value", value)
        End Set
    End Property

#End Region

#Region "Methods"

    Protected Overrides Sub ValidateKeys()
        MyBase.ValidateKeys()
        If String.IsNullOrEmpty(Me.LanguageId) Then
            Throw New ArgumentNullException("LanguageId")
        End If
        If String.IsNullOrEmpty(Me.Object) Then
            Throw New ArgumentNullException("Object")
        End If
        If String.IsNullOrEmpty(Me.Item) Then
            Throw New ArgumentNullException("Item")
        End If
        If String.IsNullOrEmpty(Me.Property) Then
            Throw New ArgumentNullException("Property")
        End If
    End Sub

    ''' <summary>
    ''' Value is the only data field checked here; a row with valid keys but an empty Value still
    ''' throws.
    ''' </summary>
    Protected Overrides Sub ValidateDataFields()
        If String.IsNullOrEmpty(Me.Value) Then
            Throw New ArgumentNullException("Value")
        End If
    End Sub

#End Region

#Region "Shared Methods"

    ''' <summary>
    ''' Filters on language and object only, so every item and property of that object is returned.
    ''' </summary>
    Public Shared Function GetProperties(ByVal langId As String, ByVal objectName As String) As ObjectList
        Dim obj As New LanguageProperty
        Dim where As New WhereList
        where.Add("LangID", langId)
        where.Add("Object", objectName)
        Return obj.GetObjectList(where)
    End Function

    Public Shared Function GetProperties(ByVal langId As String, ByVal objectName As String, ByVal item As String) As ObjectList
        Dim obj As New LanguageProperty
        Dim where As New WhereList
        where.Add("LangID", langId)
        where.Add("Object", objectName)
        ' Adding Item narrows the result to the properties of one item, for example every property
        ' of a single field on a form.
        where.Add("Item", item)
        Return obj.GetObjectList(where)
    End Function

#End Region

End Class

End Namespace
