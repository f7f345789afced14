Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Scripting

Namespace Objects
#Region "ScriptEngine"

    ''' <summary>
    ''' Represents a Script Engine
    ''' <code>Dim s = New SolneZa.SDK.Objects.ScriptEngine(1)</code>
    ''' </summary>
    Public Class ScriptEngine
        Inherits ObjectBase

#Region "Constructors"
        ''' <summary>
        ''' Creates a New <see cref="ScriptEngine"/>
        ''' </summary>
        Public Sub New()
            TableName = Resources.Objects.ScriptEngine.ClassName
            KeyColumns = Resources.Objects.ScriptEngine.Column_ScriptEngineId.Split
            SetValue(Resources.Objects.ScriptEngine.Column_ScriptEngineId, -1)
            DefaultSortColumn = Resources.Objects.ScriptEngine.Column_Name

            RowStatus = RowStatus.[New]
            EnableCacheForObjectList = True
        End Sub

        ''' <summary>
        ''' Creates a New <see cref="ScriptEngine"/> and Loads an existing record based on the provided ScriptEngineId
        ''' </summary>
        ''' <param name="scriptEngineId">Value of ScriptEngineId</param>
        Public Sub New(scriptEngineId As Integer)
            Me.New()

            SetValue(Resources.Objects.ScriptEngine.Column_ScriptEngineId, scriptEngineId)
            ValidateKeys()

            If Not Find() Then Throw New Exception(Resources.Objects.ScriptEngine.Message_ScriptEngineNotFoundFormat(scriptEngineId))
        End Sub
#End Region

#Region "Public Properties"

        ''' <summary>
        ''' Represents the ScriptEngine ID
        ''' </summary>
        ''' <remarks>Required</remarks>
        Public Property ScriptEngineId As Integer
            Get
                Return GetIntegerValue(Resources.Objects.ScriptEngine.Column_ScriptEngineId, 1)
            End Get
            Set(ByVal value As Integer)
                SetValue(Resources.Objects.ScriptEngine.Column_ScriptEngineId, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the ScriptEngine Name
        ''' </summary>
        ''' <remarks>Required</remarks>
        Public Property Name As String
            Get
                Return GetStringValue(Resources.Objects.ScriptEngine.Column_Name)
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.Section.Name"))
                End If

                SetValue(Resources.Objects.ScriptEngine.Column_Name, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents whether or not this ScriptEngine is embedded .net
        ''' </summary>
        Public Property EmbeddedDotNet As Boolean
            Get
                Return GetIntegerValue(Resources.Objects.ScriptEngine.Column_EmbeddedDotNet, 0).Equals(1)
            End Get
            Set(ByVal value As Boolean)
                SetValue(Resources.Objects.ScriptEngine.Column_EmbeddedDotNet, IIf(value, 1, 0)) 'Stored as an integer.
            End Set
        End Property

        ''' <summary>
        ''' Represents the Shortened Name of the Scripting Engine
        ''' </summary>
        Public Property ShortName As String
            Get
                Return GetStringValue(Resources.Objects.ScriptEngine.Column_ShortName)
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.ScriptEngine.ShortName"))
                End If
                SetValue(Resources.Objects.ScriptEngine.Column_ShortName, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the Script Engine Fullname
        ''' </summary>
        Public Property TypeName As String
            Get
                Return GetStringValue(Resources.Objects.ScriptEngine.Column_TypeName)
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) Then
                    Throw New ArgumentNullException(GetResourceString("Objects.ScriptEngine.TypeName"))
                End If
                SetValue(Resources.Objects.ScriptEngine.Column_TypeName, value)
            End Set
        End Property

        ''' <summary>
        ''' Represents the file that contains the symbols for that scripting engine
        ''' </summary>
        Public Property SyntaxFile As String
            Get
                Return GetStringValue(Resources.Objects.ScriptEngine.Column_SyntaxFile)
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then
                    value = String.Empty
                End If

                SetValue(Resources.Objects.ScriptEngine.Column_SyntaxFile, value)
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' Creates an Instance of <see cref="IScriptingEngine"/> based on <see cref="TypeName"/> specified.
        ''' </summary>
        ''' <returns>A <see cref="IScriptingEngine"/></returns>
        Public Function CreateInstance() As Scripting.Engines.IScriptingEngine
            If String.IsNullOrEmpty(Me.TypeName) Then
                Throw New NotImplementedException($"Scripting Engine {Me.Name} doesn't have an implementing class specified.")
            End If

            Return Activator.CreateInstance(Type.GetType(Me.TypeName, True))
        End Function

#End Region

#Region "Static Methods"

        ''' <summary>
        ''' Gets all ScriptEngines
        ''' </summary>
        ''' <returns></returns>
        Public Shared Function GetScriptEngines() As ObjectList
            Dim se As New ScriptEngine
            Dim whereList = New WhereList
            Return se.GetObjectList(whereList)
        End Function

#End Region

    End Class

#End Region
End Namespace
