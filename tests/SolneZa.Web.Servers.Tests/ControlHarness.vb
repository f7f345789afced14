Imports System.Reflection
Imports System.Web.UI

' The tests share the SDK's settings and the test database: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Builds a code-behind class with plain instances of the controls its compiled class would assign
''' (those of the page assembly's ASP classes stay Nothing), and calls its members.
''' </summary>
Public Module ControlHarness

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public Function Build(Of T As New)() As T
        Dim target As New T()
        Dim type As Type = GetType(T)
        Do Until type Is GetType(SolneZa.SDK.Web.UI.UserControl) OrElse type Is GetType(Object)
            For Each prop In type.GetProperties(Flags Or BindingFlags.DeclaredOnly)
                If prop.CanWrite AndAlso prop.GetIndexParameters().Length = 0 AndAlso GetType(Control).IsAssignableFrom(prop.PropertyType) AndAlso
                   prop.PropertyType.Namespace <> "ASP" AndAlso Not prop.PropertyType.IsAbstract AndAlso
                   prop.PropertyType.GetConstructor(Type.EmptyTypes) IsNot Nothing AndAlso prop.GetValue(target) Is Nothing Then
                    prop.SetValue(target, Activator.CreateInstance(prop.PropertyType))
                End If
            Next
            type = type.BaseType
        Loop
        Return target
    End Function

    Public Function Control(Of T)(target As Object, name As String) As T
        Return CType(target.GetType().GetProperty(name, Flags).GetValue(target), T)
    End Function

    Public Function Invoke(target As Object, name As String, ParamArray args As Object()) As Object
        Try
            Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

End Module
