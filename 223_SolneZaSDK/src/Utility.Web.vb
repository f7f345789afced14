Imports System.Reflection

''' <summary>
''' The page helpers of the web assembly (SolneZa.SDK.Web.Utility) that Session uses. That assembly
''' references this one, so they are reached by reflection when a page runs.
''' </summary>
Partial Public Class Utility

    Private Shared _webUtility As Type

    Private Shared Function CallWebUtility(name As String, ParamArray args As Object()) As Object
        If _webUtility Is Nothing Then
            _webUtility = Type.GetType("SolneZa.SDK.Web.Utility, SolneZa.SDK.Web", True)
        End If
        ' The web helpers' overloads differ in their number of parameters.
        Dim method As MethodInfo = Array.Find(_webUtility.GetMethods(BindingFlags.Public Or BindingFlags.Static),
                                              Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length)
        Try
            Return method.Invoke(Nothing, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Friend Shared Function GetCookieValue(cookieName As String) As String
        Return CStr(CallWebUtility("GetCookieValue", cookieName))
    End Function

    Friend Shared Sub SetCookieValue(cookieName As String, value As String)
        CallWebUtility("SetCookieValue", cookieName, value)
    End Sub

    Friend Shared Sub SetCookieValue(cookieName As String, value As String, currentSessionOnly As Boolean)
        CallWebUtility("SetCookieValue", cookieName, value, currentSessionOnly)
    End Sub

    Friend Shared ReadOnly Property Page As Object
        Get
            If _webUtility Is Nothing Then
                _webUtility = Type.GetType("SolneZa.SDK.Web.Utility, SolneZa.SDK.Web", True)
            End If
            Return _webUtility.GetProperty("Page", BindingFlags.Public Or BindingFlags.Static).GetValue(Nothing, Nothing)
        End Get
    End Property

    Friend Shared Function GetCurrentPageName(removeQueryString As Boolean) As String
        Return CStr(CallWebUtility("GetCurrentPageName", removeQueryString))
    End Function

    Friend Shared Sub Redirect(url As String)
        CallWebUtility("Redirect", url)
    End Sub

    Friend Shared Sub RedirectToHomePage()
        CallWebUtility("RedirectToHomePage")
    End Sub

End Class
