Imports System.Web.Mvc
Imports SolneZa.Interfaces.Database
Imports SolneZa.SDK.Web.MVC.Models

Namespace Controllers
  ''' <summary>
  ''' Base of the control panel's MVC controllers: the site-map page a controller shows (found by
  ''' the page's CustomController and CustomAction), the replacement of value tokens in texts and
  ''' the page icons of a page.
  ''' </summary>
  Public Class BaseController
    Inherits System.Web.Mvc.Controller

    Private _pageInfo As DataRow
    Private _pageInfoLoaded As Boolean = False
    Private _viewEngineCollection As ViewEngineCollection

    ''' <summary>
    ''' The view engines that View and PartialView use: a copy of the application's engines, to
    ''' which a controller may add its own (MVC 3's Controller has no such collection).
    ''' </summary>
    Public Property ViewEngineCollection As ViewEngineCollection
      Get
        If _viewEngineCollection Is Nothing Then _viewEngineCollection = New ViewEngineCollection(ViewEngines.Engines.ToList())
        Return _viewEngineCollection
      End Get
      Set(value As ViewEngineCollection)
        _viewEngineCollection = value
      End Set
    End Property

    Protected Overrides Function View(viewName As String, masterName As String, model As Object) As ViewResult
      Dim result As ViewResult = MyBase.View(viewName, masterName, model)
      result.ViewEngineCollection = ViewEngineCollection
      Return result
    End Function

    Protected Overrides Function PartialView(viewName As String, model As Object) As PartialViewResult
      Dim result As PartialViewResult = MyBase.PartialView(viewName, model)
      result.ViewEngineCollection = ViewEngineCollection
      Return result
    End Function


    ''' <summary>The controller name of the current route, e.g. "Home".</summary>
    Public ReadOnly Property Controller As String
      Get
        Return CStr(RouteData.Values("controller"))
      End Get
    End Property

    ''' <summary>The action name of the current route, e.g. "Index".</summary>
    Public ReadOnly Property Action As String
      Get
        Return CStr(RouteData.Values("action"))
      End Get
    End Property

    ''' <summary>The name under which a service controller's custom actions are kept.</summary>
    Public Overridable ReadOnly Property CustomServiceControllerName As String
      Get
        Return Controller
      End Get
    End Property

    Public Overridable ReadOnly Property ModuleId As String
      Get
        Dim pageInfo As DataRow = GetPageInfo()
        If pageInfo Is Nothing Then Return String.Empty
        Return CStr(pageInfo("ModuleId"))
      End Get
    End Property

    Public Overridable ReadOnly Property PageId As Integer
      Get
        Dim pageInfo As DataRow = GetPageInfo()
        If pageInfo Is Nothing Then Return 0
        Return CInt(pageInfo("PageId"))
      End Get
    End Property

    ''' <summary>
    ''' The site-map row whose custom route is this controller and action; Nothing when none is.
    ''' </summary>
    Private Function GetPageInfo() As DataRow
      If Not _pageInfoLoaded Then
        _pageInfoLoaded = True
        For Each row As DataRow In Global.SolneZa.SDK.Web.Utility.GetSiteMap().Rows
          If Not IsDBNull(row("CustomController")) AndAlso Not IsDBNull(row("CustomAction")) AndAlso String.Equals(CStr(row("CustomController")), Controller, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(CStr(row("CustomAction")), Action, StringComparison.OrdinalIgnoreCase) Then
            _pageInfo = row
            Exit For
          End If
        Next
      End If
      Return _pageInfo
    End Function

    ''' <summary>
    ''' MVC 3 runs a controller synchronously (Execute, ExecuteCore); this runs the action at once
    ''' and hands back a completed result, for controllers that override the asynchronous start.
    ''' </summary>
    Protected Overridable Function BeginExecuteCore(callback As AsyncCallback, state As Object) As IAsyncResult
      Dim completion As New System.Threading.Tasks.TaskCompletionSource(Of Object)(state)
      ExecuteCore()
      completion.SetResult(Nothing)
      If callback IsNot Nothing Then callback(completion.Task)
      Return completion.Task
    End Function

    ''' <summary>
    ''' Fills the parser's variables from the view data; controllers that know more values (the
    ''' selected game, service, ...) override it.
    ''' </summary>
    Public Overridable Sub ReplaceValues(parser As Global.SolneZa.SDK.Scripting.InputParser)
      For Each variable As String In parser.Variables
        Dim value As Object = ViewData(variable)
        If value IsNot Nothing Then parser.SetVariableValue(variable, value.ToString())
      Next
    End Sub

    ''' <summary>
    ''' Replaces the value tokens of a text, e.g. a page title or a link.
    ''' </summary>
    Public Function ReplaceValues(text As String) As String
      Dim parser As New Global.SolneZa.SDK.Scripting.InputParser(text, False)
      ReplaceValues(parser)
      Return parser.GetOutput()
    End Function

    ''' <summary>
    ''' The icons of a page that this controller adds; the base adds none (Nothing).
    ''' </summary>
    Protected Overridable Function GetPageIcons(moduleId As String, pageId As Integer) As List(Of PageIconInfo)
      Return Nothing
    End Function

    ''' <summary>
    ''' The page-icon categories, keyed by category id.
    ''' </summary>
    Public Shared Function GetDataRows() As DataTable
      Dim categories As DataTable = Global.SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager().TableSelect(New TableList(ColumnsNames.PageIcon_CategoryTable), New WhereList)
      categories.PrimaryKey = New DataColumn() {categories.Columns(ColumnsNames.PageIcon_CategoryId)}
      Return categories
    End Function

  End Class
End Namespace
