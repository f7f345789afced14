' Maps a row of the dynamicForms table, identified by the three-part key source, sourceId and
' dynamicFormId, onto typed properties. The loading constructor fills all three key values,
' validates them and reads the row with Find, throwing when the row is absent. GetDynamicForms
' lists the forms for one source and sourceId pair. Deleting a form also deletes its items through
' DynamicFormItem.GetDynamicFormItems.
Option Strict On
Option Explicit On
Option Infer Off
Namespace Objects
    Public Class DynamicForm
        Inherits ObjectBase
#Region "Constructor(s)"
        ''' <summary>
        ''' Create a dynamic form
        ''' </summary>
        Public Sub New()
            TableName = "dynamicForms"
            KeyColumns = "source,sourceId,dynamicFormId".Split(","c)
            ' Key defaults are written with SetValue, bypassing the property setters, so a new
            ' object holds -1 for dynamicFormId even though the DynamicFormId setter refuses
            ' values below 1.
            SetValue("source", String.Empty)
            SetValue("sourceId", String.Empty)
            SetValue("dynamicFormId", -1)
            RowStatus = SolneZa.SDK.Objects.RowStatus.[New]
        End Sub
        ''' <summary>
        ''' Create a dynamic form object
        ''' </summary>
        ''' <param name="source">Source</param>
        ''' <param name="sourceId">Source Id</param>
        ''' <param name="editorId">Editor Id</param>
        Public Sub New(source As String, sourceId As String, editorId As Integer)
            Me.New()
            SetValue("source", source)
            SetValue("sourceId", sourceId)
            SetValue("dynamicFormId", editorId)
            ValidateKeys()
            If Not Find() Then
                Throw New Exception(Resources.Objects.DynamicForm.Message_DynamicFormNotFoundFormat(source, sourceId, editorId))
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
                If Value <= 0 Then
                    Throw New ArgumentOutOfRangeException("dynamicFormId can not be less than 1")
                End If
                SetValue("dynamicFormId", Value)
            End Set
        End Property
        ''' <summary>
        ''' Name of the form(s)
        ''' </summary>
        Public Property Name() As String
            Get
                Return GetStringValue("name")
            End Get
            Set
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException("name can not be null")
                End If
                SetValue("name", Value)
            End Set
        End Property
#End Region
#Region "Method(s)"
        Protected Overrides Sub ValidateKeys()
            ' Only dynamicFormId is checked; empty source and sourceId values pass.
            If DynamicFormId <= 0 Then
                Throw New ArgumentOutOfRangeException("dynamicFormId can not be less than 1")
            End If
        End Sub
        Public Shared Function GetDynamicForms(source As String, sourceId As String) As ObjectList
            Dim whereList As New SolneZa.Interfaces.Database.WhereList()
            ' Both filters are added without an explicit operator, narrowing the list to the given
            ' source and sourceId pair.
            whereList.Add("source", source)
            whereList.Add("sourceId", sourceId)
            Return (New DynamicForm()).GetObjectList(whereList)
        End Function

        Protected Overrides Sub PostDelete()
            ' Runs after the form row is removed and deletes every item sharing this form's
            ' source, sourceId and dynamicFormId, so no items remain keyed to a form that no
            ' longer exists.
            Dim items As ObjectList = DynamicFormItem.GetDynamicFormItems(Source, SourceId, DynamicFormId)
            items.DeleteAll()
        End Sub
#End Region
    End Class

End Namespace
