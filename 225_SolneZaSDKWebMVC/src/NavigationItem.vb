' A value type for one entry in a navigation tree, holding display text, a link target, optional
' MVC action and controller names, visibility and category flags, and a list of child entries.
' Each constructor takes Id and Text and sets defaults for the other properties. Index is left at
' zero by every constructor.
Imports System.CodeDom.Compiler
Imports System.Web

''' <summary>
''' Because this is a Structure, copying an item copies the Items reference, so the copy and the
''' original share one child list.
''' </summary>
Public Structure NavigationItem

    Public Sub New(ByVal id As String, ByVal text As String)
        Me.Text = text
        Me.Id = id

        Me.Value = String.Empty
        Me.NavigateUrl = String.Empty
        Me.ImageUrl = String.Empty
        Me.Visible = True
        Me.IsCategory = False
        Me.CurrentCategory = False
        Me.ActionName = String.Empty
        Me.ControllerName = String.Empty
        ' A new list per item keeps children of separately constructed items apart.
        Me.Items = New List(Of NavigationItem)
    End Sub

    Public Sub New(ByVal id As String, ByVal text As String, ByVal url As String)
        Me.Text = text
        Me.NavigateUrl = url
        Me.Id = id

        Me.Value = String.Empty
        Me.NavigateUrl = url
        Me.ImageUrl = String.Empty
        Me.Visible = True
        Me.IsCategory = False
        Me.CurrentCategory = False
        Me.ActionName = String.Empty
        Me.ControllerName = String.Empty
        Me.Items = New List(Of NavigationItem)
    End Sub

    ''' <summary>
    ''' ActionName and ControllerName first get empty defaults and are then overwritten with the
    ''' arguments.
    ''' </summary>
    Public Sub New(ByVal id As String, ByVal text As String, ByVal url As String, ByVal action As String, ByVal controller As String)
        Me.Value = String.Empty
        Me.NavigateUrl = url
        Me.ImageUrl = String.Empty
        Me.Visible = True
        Me.IsCategory = False
        Me.CurrentCategory = False
        Me.ActionName = String.Empty
        Me.ControllerName = String.Empty
        Me.Items = New List(Of NavigationItem)

        Me.Text = text
        Me.NavigateUrl = url
        Me.ActionName = action
        Me.ControllerName = controller
        Me.Id = id
    End Sub

    Public Property Id As String
    Public Property Index As Integer
    Public Property Text As String
    Public Property Value As String
    Public Property NavigateUrl As String
    Public Property ImageUrl As String
    Public Property Visible As Boolean
    Public Property IsCategory As Boolean
    Public Property CurrentCategory As Boolean
    Public Property ActionName As String
    Public Property ControllerName As String
    Public Property Items As List(Of NavigationItem)

End Structure
