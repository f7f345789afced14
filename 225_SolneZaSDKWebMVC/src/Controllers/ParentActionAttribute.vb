Namespace Controllers
  ''' <summary>
  ''' Only valid on methods. The one-argument constructor leaves ParentController as Nothing.
  ''' </summary>
  <System.AttributeUsage(System.AttributeTargets.Method)>
  Public Class ParentActionAttribute
    Inherits Attribute

    ''' <summary>
    ''' Both constructors set this field and nothing changes it afterwards, so ParentAction stays
    ''' fixed once the attribute is built.
    ''' </summary>
    Private _action As String
    Private _controller As String

    Public Sub New(parentAction As String)
      _action = parentAction
    End Sub

    ''' <summary>
    ''' The controller name comes first here, so swapping the two arguments stores each name in the
    ''' other's field.
    ''' </summary>
    Public Sub New(parentController As String, parentAction As String)
      _action = parentAction
      _controller = parentController
    End Sub

    Public ReadOnly Property ParentAction As String
      Get
        Return _action
      End Get
    End Property

    Public ReadOnly Property ParentController As String
      Get
        Return _controller
      End Get
    End Property
  End Class
End Namespace
