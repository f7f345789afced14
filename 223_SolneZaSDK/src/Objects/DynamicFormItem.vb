' Maps a row of the dynamicFormItems table, one entry of a dynamic form, keyed by source,
' sourceId, dynamicFormId and itemId, where the first three values match the owning form's key.
' Besides label, description, configuration and view order, each item refers to a variable through
' VariableSource, VariableSourceId and VariableId, and can depend on a parent variable and one of
' its values. Boolean and enum properties are stored as integers. GetDynamicFormItems returns all
' items of one form, and DynamicForm uses it to remove them after the form is deleted.
Option Strict On
Option Explicit On
Option Infer Off
Namespace Objects
    Public Class DynamicFormItem
        Inherits ObjectBase
#Region "Constructor(s)"
        Public Sub New()
            UseApplicationDataField = False
            TableName = "dynamicFormItems"
            ' The first three key columns repeat the owning form's key, so itemId is what
            ' distinguishes items within one form.
            KeyColumns = "source,sourceId,dynamicFormId,itemId".Split(","c)
            SetValue("source", String.Empty)
            SetValue("sourceId", String.Empty)
            SetValue("dynamicFormId", -1)
            SetValue("itemId", -1)
            DefaultSortColumn = "viewOrder"
            RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub
        ''' <summary>
        ''' The editorId argument is stored as dynamicFormId. All four key values are set before
        ''' ValidateKeys, which rejects a dynamicFormId or itemId below 1 before Find is attempted.
        ''' </summary>
        Public Sub New(source As String, sourceId As String, editorId As Integer, itemId As Integer)
            Me.New()
            SetValue("source", source)
            SetValue("sourceId", sourceId)
            SetValue("dynamicFormId", editorId)
            SetValue("itemId", itemId)
            ValidateKeys()
            If Not Find() Then
                Throw New Exception(Resources.Objects.DynamicFormItem.Message_DynamicFormItemNotFoundFormat(source, sourceId, editorId, itemId))
            End If
        End Sub
#End Region
#Region "Propert(y/ies)"
        Public Property Source() As String
            Get
                Return GetStringValue("source")
            End Get
            Set
                If value Is Nothing Then
                    Throw New ArgumentNullException("source can not be null")
                End If
                SetValue("source", Value)
            End Set
        End Property
        Public Property SourceId() As String
            Get
                Return GetStringValue("sourceId")
            End Get
            Set
                If value Is Nothing Then
                    Throw New ArgumentNullException("sourceId can not be null")
                End If
                SetValue("sourceId", Value)
            End Set
        End Property
        Public Property DynamicFormId() As Integer
            Get
                Return GetIntegerValue("dynamicFormId", -1)
            End Get
            Set
                ' The setter only accepts 1 or more, although the constructor's default of -1 is
                ' written directly with SetValue.
                If Value <= 0 Then
                    Throw New ArgumentOutOfRangeException("dynamicFormId can not be less than 1")
                End If
                SetValue("dynamicFormId", Value)
            End Set
        End Property
        Public Property ItemId() As Integer
            Get
                Return GetIntegerValue("itemId", -1)
            End Get
            Set
                ' There is no range check here; an itemId below 1 is caught only when ValidateKeys
                ' runs, as it does in the loading constructor.
                SetValue("itemId", Value)
            End Set
        End Property
        ''' <summary>
        ''' Source of the variable (e2DefaultVariables, servers, sharedIps)
        ''' </summary>
        Public Property VariableSource() As String
            Get
                Return GetStringValue("variableSource")
            End Get
            Set
                ' VariableSource and VariableSourceId must not be null. Together with VariableId,
                ' they identify the variable this item refers to.
                If Value Is Nothing Then
                    Throw New ArgumentNullException("variableSource can not be null")
                End If
                SetValue("variableSource", Value)
            End Set
        End Property
        ''' <summary>
        ''' Source Id Value(0, serverId, IpAddressId)
        ''' </summary>
        Public Property VariableSourceId() As String
            Get
                Return GetStringValue("variableSourceId")
            End Get
            Set
                If Value Is Nothing Then
                    Throw New ArgumentNullException("variableSourceId can not be null")
                End If
                SetValue("variableSourceId", Value)
            End Set
        End Property
        Public Property VariableId() As Integer
            Get
                Return GetIntegerValue("variableId", -1)
            End Get
            Set
                If Value < 0 Then
                    ' Allow a 0 variable id for section or something
                    Throw New ArgumentOutOfRangeException("variableId can not be less than 0")
                End If
                SetValue("variableId", Value)
            End Set
        End Property
        ''' <summary>
        ''' Is the variable required
        ''' </summary>
        Public Property ValueRequired() As Boolean
            Get
                ' Only a stored 1 reads as True; any other number, or the fallback 0 when no value
                ' is present, reads as False. The setter writes 1 or 0.
                Return GetIntegerValue("valueRequired", 0).Equals(1)
            End Get
            Set
                SetValue("valueRequired", IIf(Value, 1, 0))
            End Set
        End Property
        ''' <summary>
        ''' Custom Required Message
        ''' </summary>
        Public Property RequiredMessage() As String
            Get
                Return GetStringValue("requiredMessage")
            End Get
            Set
                ' Null becomes an empty string here, whereas Label, Description, Configuration and
                ' the variable and parent source setters throw on null; all of them accept an
                ' empty string.
                If Value Is Nothing Then
                    Value = String.Empty
                End If
                SetValue("requiredMessage", Value)
            End Set
        End Property
        ''' <summary>
        ''' Type of the item
        ''' </summary>
        Public Property ItemType() As DynamicFormItemType
            Get
                ' The stored integer, 0 when absent, is turned into text and parsed back with
                ' Enum.Parse. A numeric string that matches no named member still parses, so a
                ' stored 7 comes back as DynamicFormItemType value 7 without an error.
                Return CType([Enum].Parse(GetType(DynamicFormItemType), GetIntegerValue("itemType", 0).ToString()), DynamicFormItemType)
            End Get
            Set
                Dim cvalue As Integer = CInt(Value)
                SetValue("itemType", cvalue)
            End Set
        End Property
        ''' <summary>
        ''' Label text for the item
        ''' </summary>
        Public Property Label() As String
            Get
                Return GetStringValue("label")
            End Get
            Set
                If Value Is Nothing Then
                    Throw New ArgumentNullException("label can not be null")
                End If
                SetValue("label", Value)
            End Set
        End Property
        ''' <summary>
        ''' Get or set a description for the item
        ''' </summary>
        Public Property Description() As String
            Get
                Return GetStringValue("description")
            End Get
            Set
                If value Is Nothing Then
                    Throw New ArgumentNullException("description can not be null")
                End If
                SetValue("description", Value)
            End Set
        End Property
        Public Property ViewOrder() As Integer
            Get
                Return GetIntegerValue("viewOrder", -1)
            End Get
            Set
                SetValue("viewOrder", Value)
            End Set
        End Property
        ''' <summary>
        ''' Any configurations needed for the input type
        ''' </summary>
        Public Property Configuration() As String
            Get
                Return GetStringValue("configuration")
            End Get
            Set
                If value Is Nothing Then
                    Throw New ArgumentNullException("configuration can not be null")
                End If
                SetValue("configuration", Value)
            End Set
        End Property
        ''' <summary>
        ''' Gets the Repeat Section Id
        ''' </summary>
        Public Property RepeatSectionId() As Integer
            Get
                ' Returns -1 when no repeat section is stored; the setter accepts any integer.
                Return GetIntegerValue("repeatSectionId", -1)
            End Get
            Set
                SetValue("repeatSectionId", Value)
            End Set
        End Property
        ''' <summary>
        ''' Get or set the parents source
        ''' </summary>
        Public Property ParentVariableSource() As String
            Get
                Return GetStringValue("parentVariableSource")
            End Get
            Set
                If Value Is Nothing Then
                    Throw New ArgumentNullException("parentVariableSource cannot be null")
                End If
                SetValue("parentVariableSource", Value)
            End Set
        End Property
        ''' <summary>
        ''' Get or set the parents source Id
        ''' </summary>
        Public Property ParentVariableSourceId() As String
            Get
                Return GetStringValue("parentVariableSourceId")
            End Get
            Set
                If Value Is Nothing Then
                    Throw New ArgumentNullException("parentVariableSourceId cannot be null")
                End If
                SetValue("parentVariableSourceId", Value)
            End Set
        End Property
        ''' <summary>
        ''' Get or set the parent variableId
        ''' </summary>
        Public Property ParentVariableId() As Integer
            Get
                Return GetIntegerValue("parentVariableId", -1)
            End Get
            Set
                ' Zero is accepted, matching VariableId, while negative ids are rejected.
                If value < 0 Then
                    Throw New ArgumentOutOfRangeException("parentVariableId can not be less than 0")
                End If
                SetValue("parentVariableId", Value)
            End Set
        End Property
        ''' <summary>
        ''' Get or set the parents variable value for the current select box or checkbox
        ''' </summary>
        Public Property ParentVariableValue() As String
            Get
                Return GetStringValue("parentVariableValue")
            End Get
            Set
                ' The parent value is stored as given, with no null check or normalisation, unlike
                ' the other string properties.
                SetValue("parentVariableValue", Value)
            End Set
        End Property
#End Region

#Region "Method(s)"
        Protected Overrides Sub ValidateKeys()
            If DynamicFormId <= 0 Then
                Throw New ArgumentOutOfRangeException("dynamicFormId can not be less than 1")
            End If
            If ItemId <= 0 Then
                Throw New ArgumentOutOfRangeException("itemId can not be less than 1")
            End If
            ' variableId is read with a fallback of 0 rather than the -1 used by the VariableId
            ' getter. An item with no stored variableId passes; only an explicitly stored negative
            ' value fails.
            If GetIntegerValue("variableId", 0) < 0 Then
                Throw New ArgumentOutOfRangeException("variableId can not be less than 0")
            End If
        End Sub
        ''' <summary>
        ''' Filters on all three form-key columns and returns every item of one form, whatever its
        ''' itemId. DynamicForm.PostDelete calls DeleteAll on this list.
        ''' </summary>
        Public Shared Function GetDynamicFormItems(source As String, sourceId As String, dynamicFormId As Integer) As ObjectList
            Dim whereList As New SolneZa.Interfaces.Database.WhereList()
            whereList.Add("source", source)
            whereList.Add("sourceId", sourceId)
            whereList.Add("dynamicFormId", dynamicFormId)
            Return (New DynamicFormItem()).GetObjectList(whereList)
        End Function
#End Region
    End Class
End Namespace
