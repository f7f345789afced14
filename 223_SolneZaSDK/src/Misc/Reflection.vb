Imports System.Reflection

Namespace Misc
Public Class Reflection

#Region "Public Methods"
    ''' <summary>
    ''' Check if object has a property
    ''' </summary>
    ''' <param name="obj">Object to check</param>
    ''' <param name="propertyName">Property name</param>
    Public Shared Function HasProperty(obj As Object, propertyName As String) As Boolean
        If obj Is Nothing Then
            Throw New ArgumentNullException("obj")
        End If
        If propertyName Is Nothing Then
            Throw New ArgumentNullException("propertyName")
        End If
        If obj.GetType().GetProperty(propertyName) Is Nothing Then
            Return False
        Else
            Return (obj.GetType().GetProperty(propertyName).CanRead Or obj.GetType().GetProperty(propertyName).CanWrite)
        End If
    End Function

    ''' <summary>
    ''' Checks if the object has a method
    ''' </summary>
    ''' <param name="obj">Object to check</param>
    ''' <param name="methodName">Method name</param>
    Public Shared Function HasMethod(obj As Object, methodName As String) As Boolean
        If obj Is Nothing Then
            Throw New ArgumentNullException("obj")
        End If
        If methodName Is Nothing Then
            Throw New ArgumentNullException("methodName")
        End If
        Dim Methods() As MethodInfo = obj.GetType().GetMethods()
        For Each Method In Methods
            If Method.Name.ToLower().Equals(methodName.ToLower()) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Can set object property value
    ''' </summary>
    ''' <param name="obj"> object to set the value</param>
    ''' <param name="propertyName">Property name</param>
    Public Shared Function CanSetPropertyValue(obj As Object, propertyName As String) As Boolean
        If obj Is Nothing Then
            Throw New ArgumentNullException("obj")
        End If
        If propertyName Is Nothing Then
            Throw New ArgumentNullException("propertyName")
        End If
        If Not HasProperty(obj, propertyName) Then
            Return False
        End If
        Return obj.GetType().GetProperty(propertyName).CanWrite
    End Function
    ''' <summary>
    ''' Can get object property value
    ''' </summary>
    ''' <param name="obj">object to get the value</param>
    ''' <param name="propertyName">Property name</param>
    Public Shared Function CanGetPropertyValue(obj As Object, propertyName As String) As Boolean
        If obj Is Nothing Then
            Throw New ArgumentNullException("obj")
        End If
        If propertyName Is Nothing Then
            Throw New ArgumentNullException("propertyName")
        End If
        If Not HasProperty(obj, propertyName) Then
            Return False
        End If
        Return obj.GetType().GetProperty(propertyName).CanRead
    End Function
    ''' <summary>
    ''' Set object property value
    ''' </summary>
    ''' <param name="obj">object to get the value</param>
    ''' <param name="propertyName">Property name</param>
    ''' <param name="propertyValue">Value</param>
    Public Shared Sub SetPropertyValue(obj As Object, propertyName As String, propertyValue As Object)
        If obj Is Nothing Then
            Throw New ArgumentNullException("obj")
        End If
        If propertyName Is Nothing Then
            Throw New ArgumentNullException("propertyName")
        End If
        obj.[GetType]().InvokeMember(propertyName, BindingFlags.SetProperty, Nothing, obj, New Object() {propertyValue})
    End Sub

    ''' <summary>
    ''' Get object property value
    ''' </summary>
    ''' <param name="obj">Object to get the value</param>
    ''' <param name="propertyName">Property Name</param>
    Public Shared Function GetPropertyValue(obj As Object, propertyName As String) As Object
        If obj Is Nothing Then
            Throw New ArgumentNullException("obj")
        End If
        If propertyName Is Nothing Then
            Throw New ArgumentNullException("propertyName")
        End If
        Return obj.[GetType]().InvokeMember(propertyName, BindingFlags.GetProperty, Nothing, obj, Nothing)
    End Function

    ''' <summary>
    ''' get object field value
    ''' </summary>
    ''' <param name="obj">Object to get the value</param>
    ''' <param name="fieldName">Field Name</param>
    Public Shared Function GetFieldValue(obj As Object, fieldName As String) As Object
        If obj Is Nothing Then
            Throw New ArgumentNullException("obj")
        End If
        If fieldName Is Nothing Then
            Throw New ArgumentNullException("fieldName")
        End If
        Return obj.[GetType]().InvokeMember(fieldName, BindingFlags.GetField, Nothing, obj, Nothing)
    End Function
#End Region

End Class
End Namespace
