''' <summary>
''' Holds one breadcrumb entry's position, id, display text, link URL and MVC action and controller
''' names, all filled in by the single constructor.
''' </summary>
Public Class BreadCrumbItem
    Public Property Id As String = String.Empty
    Public Property Index As Integer = -1
    Public Property Text As String = String.Empty
    Public Property NavigateUrl As String = String.Empty
    Public Property ActionName As String = String.Empty
    Public Property ControllerName As String = String.Empty
    ''' <summary>
    ''' Parameter order differs from property order: index, id, text, url, action, controller.
    ''' </summary>
    Sub New(ByVal index As Integer, id As String, text As String, url As String, ByVal action As String, ByVal controller As String)
        Me.Text = text
        Me.NavigateUrl = url
        Me.ActionName = action
        Me.ControllerName = controller
        Me.Id = id
        Me.Index = index
    End Sub
End Class
