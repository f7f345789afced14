Namespace WebGrid
''' <summary>
''' UserSelection class for selecting users from a grid or hybrid grid
''' </summary>
''' <remarks></remarks>
Public Class UserSelection
    <Serializable()>
    Public Structure UserSelectionInfo
        Public AllowNew As Boolean
        Public RedirectTo As String
        Public Message As String
        Public NewMessage As String
    End Structure

    ''' <summary>Prompts to select a user</summary>
    ''' <param name="message">A message</param>
    ''' <remarks></remarks>
    Public Shared Sub SelectUser(ByVal message As String)
        SelectUser(message, String.Empty, False, System.Web.HttpContext.Current.Request.RawUrl)
    End Sub

    ''' <summary>Prompts to select a user</summary>
    ''' <param name="message">A message</param>
    ''' <param name="newMessage">A new message</param>
    ''' <param name="allowNew">Allow new users</param>
    ''' <remarks></remarks>
    Public Shared Sub SelectUser(ByVal message As String, ByVal newMessage As String, ByVal allowNew As Boolean)
        SelectUser(message, newMessage, allowNew, System.Web.HttpContext.Current.Request.RawUrl)
    End Sub

    ''' <summary>Prompts to select a user</summary>
    ''' <param name="message">A message</param>
    ''' <param name="newMessage">A new message</param>
    ''' <param name="allowNew">Allow new users</param>
    ''' <param name="redirectTo">Redirect to address on success</param>
    ''' <remarks></remarks>
    Public Shared Sub SelectUser(ByVal message As String, ByVal newMessage As String, ByVal allowNew As Boolean,
        ByVal redirectTo As String)
        Dim info As UserSelectionInfo = New UserSelectionInfo()
        info.AllowNew = allowNew
        info.RedirectTo = redirectTo
        info.Message = message
        info.NewMessage = newMessage
        info.RedirectTo &= IIf(info.RedirectTo.IndexOf("?") = -1, "?", "&").ToString() & "selectUser=1"

        'Store information in the cache
        Dim key As String = Guid.NewGuid().ToString()
        Cache.StorePageParameter(key, info)

        'Redirect to the selectUser page
        Utility.Redirect("~/selectUser.aspx?key=" & System.Web.HttpUtility.UrlEncode(key))
    End Sub
End Class
End Namespace
