Imports System.Reflection

''' <summary>Reads and writes members by name, public or not, including those of base classes.</summary>
Public NotInheritable Class Reflector

    Private Const InstanceMembers As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    Private Const StaticMembers As BindingFlags = BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.FlattenHierarchy

    Private Sub New()
    End Sub

    ''' <summary>Sets an instance field, looking in the object's type and then its base types.</summary>
    Public Shared Sub SetField(target As Object, fieldName As String, value As Object)
        Dim type As Type = target.GetType()
        While type IsNot Nothing
            Dim field As FieldInfo = type.GetField(fieldName, InstanceMembers Or BindingFlags.DeclaredOnly)
            If field IsNot Nothing Then
                field.SetValue(target, value)
                Return
            End If
            type = type.BaseType
        End While
        Throw New MissingFieldException(target.GetType().FullName, fieldName)
    End Sub

    ''' <summary>The value of an instance property.</summary>
    Public Shared Function GetProperty(target As Object, propertyName As String) As Object
        Dim type As Type = target.GetType()
        While type IsNot Nothing
            Dim prop As PropertyInfo = type.GetProperty(propertyName, InstanceMembers Or BindingFlags.DeclaredOnly)
            If prop IsNot Nothing Then Return prop.GetValue(target, Nothing)
            type = type.BaseType
        End While
        Throw New MissingMemberException(target.GetType().FullName, propertyName)
    End Function

    ''' <summary>Calls an instance method whose parameter count fits the arguments (Nothing = none).</summary>
    Public Shared Function CallMethod(target As Object, methodName As String, arguments As Object()) As Object
        If arguments Is Nothing Then arguments = New Object() {}
        Dim type As Type = target.GetType()
        While type IsNot Nothing
            For Each method As MethodInfo In type.GetMethods(InstanceMembers Or BindingFlags.DeclaredOnly)
                If method.Name = methodName AndAlso method.GetParameters().Length = arguments.Length Then
                    Return method.Invoke(target, arguments)
                End If
            Next
            type = type.BaseType
        End While
        Throw New MissingMethodException(target.GetType().FullName, methodName)
    End Function

    ''' <summary>Whether the type has a static property of that name.</summary>
    Public Shared Function StaticHasProperty(type As Type, propertyName As String) As Boolean
        Return type IsNot Nothing AndAlso Not String.IsNullOrEmpty(propertyName) AndAlso type.GetProperty(propertyName, StaticMembers) IsNot Nothing
    End Function

    ''' <summary>The value of a static property.</summary>
    Public Shared Function StaticGetProperty(type As Type, propertyName As String) As Object
        Dim prop As PropertyInfo = type.GetProperty(propertyName, StaticMembers)
        If prop Is Nothing Then Throw New MissingMemberException(type.FullName, propertyName)
        Return prop.GetValue(Nothing, Nothing)
    End Function

End Class
