Imports SolneZa.SDK.Misc
Imports SolneZa.Interfaces.Database

Namespace Objects
    ''' <summary>
    ''' Represents a custom database attribute that can map a property to a custom column or sql formula.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property, AllowMultiple:=True)> _
    Public Class DatabaseFieldAttribute
        Inherits Attribute

#Region "Properties"
        ''' <summary>
        ''' Gets the column for this database field.
        ''' </summary>
        Public ReadOnly Property DbField() As Object
            Get
                ' The stored text goes through AppDatabase.GetValue on every read, so callers get
                ' that result rather than the constructor argument exactly as it was given.
                Return AppDatabase.GetValue(m_field, True)
            End Get
        End Property

        ''' <summary>
        ''' Gets the alias being used in the sql statement for the column.
        ''' </summary>
        Public ReadOnly Property DbFieldAlias() As String
            Get
                Return m_alias
            End Get
        End Property

        Private m_field As String
        Private m_alias As String

#End Region

#Region "Constructors"

        ''' <param name="field">The sql formula or database column.</param>
        Sub New(ByVal field As String)
            m_field = field
            ' Nothing marks a field that has no alias in the generated statement.
            m_alias = Nothing
        End Sub

        ''' <param name="field">The sql formula or database column.</param>
        ''' <param name="fieldAlias">The alias for the column.</param>
        Sub New(ByVal field As String, ByVal fieldAlias As String)
            m_field = field
            m_alias = fieldAlias
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' Represents a database field requirement for an object.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Field, AllowMultiple:=True)> _
    Public Class DatabaseObjectRequirementAttribute
        Inherits Attribute

#Region "Properties"

        ''' <summary>
        ''' Gets the requirement for the specified database field.
        ''' </summary>
        Public ReadOnly Property DatabaseField() As DatabaseField
            Get
                Return m_field
            End Get
        End Property

        ''' <summary>
        ''' AllowMultiple lets one field carry several requirements, and each attribute instance
        ''' holds exactly one DatabaseField.
        ''' </summary>
        Private m_field As DatabaseField

#End Region

#Region "Constructors"

        ''' <param name="field">The field to required.</param>
        Sub New(ByVal field As DatabaseField)
            ' The field is kept as passed and is only returned by DatabaseField.
            m_field = field
        End Sub

#End Region
    End Class

End Namespace
