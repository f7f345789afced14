Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Web.UI
Imports SolneZa.Interfaces.Database

Namespace UI
    ''' <summary>
    ''' Base of the control panel's pages. A page names itself by module and page id (the
    ''' compiled pages set PageId and IsDialog), requires a signed-in user unless it says
    ''' otherwise, holds the request's database connection and adds the script manager, the AJAX
    ''' manager, the window manager and the message tooltip that the masters and controls use.
    ''' </summary>
    Public Class Page
        Inherits System.Web.UI.Page

#Region "Nested types"

        ''' <summary>
        ''' Fills the search box of a bread crumb or menu item (site-map column SearchProvider).
        ''' </summary>
        Public Interface IPageSearchProvider
            Function GetPageSearchItems(ByVal context As RadComboBoxContext) As RadComboBoxData
            Sub Initialize(ByVal sender As Object, ByVal e As PageSearchProviderInitiazeArgs)
        End Interface

        Public Class PageSearchProviderInitiazeArgs
            Inherits EventArgs

            Public ReadOnly ModuleId As String
            Public ReadOnly PageId As Integer
            Public ReadOnly ComboBox As RadComboBox
            Public ReadOnly Magnifier As HyperLink
            Public ReadOnly MenuItem As RadMenuItem

            Public Sub New(ByVal moduleId As String, ByVal pageId As Integer, ByVal comboBox As RadComboBox, ByVal magnifier As HyperLink, ByVal menuItem As RadMenuItem)
                Me.ModuleId = moduleId
                Me.PageId = pageId
                Me.ComboBox = comboBox
                Me.Magnifier = magnifier
                Me.MenuItem = menuItem
            End Sub
        End Class

        ''' <summary>
        ''' One page of the bread crumb trail, the current page first.
        ''' </summary>
        Public Class BreadCrumbItem
            Public ReadOnly PageModuleId As String
            Public ReadOnly PageId As Integer
            Public ReadOnly Label As String
            Public ReadOnly Url As String
            Public ReadOnly SearchProvider As String

            Public Sub New(ByVal pageModuleId As String, ByVal pageId As Integer, ByVal label As String, ByVal url As String, ByVal searchProvider As String)
                Me.PageModuleId = pageModuleId
                Me.PageId = pageId
                Me.Label = label
                Me.Url = url
                Me.SearchProvider = searchProvider
            End Sub
        End Class

        ''' <summary>
        ''' A page icon handed to an <see cref="IPostBackMenuIconEventHandler"/>, which sets client
        ''' attributes on it.
        ''' </summary>
        Public Class PageIconInfo
            Public ReadOnly Attributes As New Dictionary(Of String, String)
        End Class

#End Region

        ' Pages of the core module set only their PageId ("Core" is the module the SDK's own
        ' PageSearchProvider and PageManager serve); other modules' pages set ModuleId too.
        Private _moduleId As String = SecurityId.Server
        Private _pageId As Integer
        Private _isDialog As Boolean
        Private _requiresAuthentication As Boolean = True
        Private _databaseConnection As IDatabaseProvider
        Private _ajaxManager As RadAjaxManager
        Private _windowManager As RadWindowManager
        Private _messageToolTip As RadToolTip

#Region "Properties"

        Public Property ModuleId As String
            Get
                Return _moduleId
            End Get
            Set(value As String)
                _moduleId = value
            End Set
        End Property

        Public Property PageId As Integer
            Get
                Return _pageId
            End Get
            Set(value As Integer)
                _pageId = value
            End Set
        End Property

        Public Property IsDialog As Boolean
            Get
                Return _isDialog
            End Get
            Set(value As Boolean)
                _isDialog = value
            End Set
        End Property

        Public Property RequiresAuthentication As Boolean
            Get
                Return _requiresAuthentication
            End Get
            Set(value As Boolean)
                _requiresAuthentication = value
            End Set
        End Property

        ''' <summary>
        ''' The request's connection, also kept in HttpContext.Items("DatabaseProvider") where
        ''' SolneZa.SDK.Utility.PageDatabaseConnection reads it.
        ''' </summary>
        Public ReadOnly Property DatabaseConnection As IDatabaseProvider
            Get
                If _databaseConnection Is Nothing Then
                    _databaseConnection = SDK.Database.DatabaseManager.CreateDatabaseManager()
                    Context.Items("DatabaseProvider") = _databaseConnection
                End If
                Return _databaseConnection
            End Get
        End Property

        Public ReadOnly Property DefaultAjaxManager As RadAjaxManager
            Get
                If _ajaxManager Is Nothing Then
                    _ajaxManager = New RadAjaxManager()
                    _ajaxManager.ID = "DefaultAjaxManager"
                End If
                Return _ajaxManager
            End Get
        End Property

        Public ReadOnly Property DefaultWindowManager As RadWindowManager
            Get
                If _windowManager Is Nothing Then
                    _windowManager = New RadWindowManager()
                    _windowManager.ID = "DefaultWindowManager"
                End If
                Return _windowManager
            End Get
        End Property

        Public ReadOnly Property DefaultMessageToolTip As RadToolTip
            Get
                If _messageToolTip Is Nothing Then
                    _messageToolTip = New RadToolTip()
                    _messageToolTip.ID = "DefaultMessageToolTip"
                End If
                Return _messageToolTip
            End Get
        End Property

#End Region

#Region "Life cycle"

        Private _pageStatePersister As PageStatePersister

        ''' <summary>
        ''' View and control state travel gzip-compressed in the hidden field
        ''' __Compressed_VIEWSTATE.
        ''' </summary>
        Protected Overrides ReadOnly Property PageStatePersister As PageStatePersister
            Get
                If _pageStatePersister Is Nothing Then _pageStatePersister = New ViewStateCompressor(Me)
                Return _pageStatePersister
            End Get
        End Property

        ''' <summary>The session key of the language chosen on the login page.</summary>
        Public Const SessionLanguage As String = "Language"

        ''' <summary>
        ''' The session's language is the request's culture, by which the translations of pages,
        ''' menus and control properties are looked up.
        ''' </summary>
        Protected Overrides Sub InitializeCulture()
            Dim language As String = If(Context.Session Is Nothing, Nothing, CStr(Context.Session(SessionLanguage)))
            If Not String.IsNullOrEmpty(language) Then
                Culture = language
                UICulture = language
            End If
            MyBase.InitializeCulture()
        End Sub

        Protected Overrides Sub OnPreInit(ByVal e As EventArgs)
            If RequiresAuthentication AndAlso Not SDK.Session.IsAuthenticated() Then
                Utility.Redirect("~/Default.aspx?returnUrl=" & HttpUtility.UrlEncode(Request.RawUrl))
            End If
            MyBase.OnPreInit(e)
        End Sub

        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            MyBase.OnInit(e)

            If Form IsNot Nothing Then
                If ScriptManager.GetCurrent(Me) Is Nothing Then
                    Dim manager As New ScriptManager()
                    manager.ID = "ScriptManager"
                    Form.Controls.AddAt(0, manager)
                End If
                DefaultAjaxManager.EnableAJAX = Utility.IsAjaxEnabled()
                Form.Controls.Add(DefaultAjaxManager)
                Form.Controls.Add(DefaultWindowManager)
                Form.Controls.Add(DefaultMessageToolTip)
            End If
        End Sub

#End Region

#Region "Methods"

        Public Function GetVariable(ByVal key As String) As Object
            If key Is Nothing Then Throw New ArgumentNullException("key")
            Return ViewState(key)
        End Function

        Public Sub SetVariable(ByVal key As String, ByVal value As Object)
            If key Is Nothing Then Throw New ArgumentNullException("key")
            ViewState(key) = value
        End Sub

        ''' <summary>
        ''' Fills the parser's variables from the page variables; pages that know more values
        ''' (the selected service, server, ...) override it.
        ''' </summary>
        Public Overridable Sub ReplaceValues(ByVal parser As SDK.Scripting.InputParser)
            For Each variable As String In parser.Variables
                Dim value As Object = ViewState(variable)
                If value IsNot Nothing Then parser.SetVariableValue(variable, value.ToString())
            Next
        End Sub

        ''' <summary>
        ''' Links a script file once per page, also on AJAX postbacks.
        ''' </summary>
        Public Sub IncludeScript(ByVal url As String)
            ScriptManager.RegisterClientScriptInclude(Me, GetType(Page), url, ResolveClientUrl(url))
        End Sub

        ''' <summary>
        ''' Controls loaded at run time miss the page's style sheet skins; this applies them.
        ''' </summary>
        Public Sub ParseControls(ByVal controls As ControlCollection)
            For Each ctrl As Control In controls
                ctrl.ApplyStyleSheetSkin(Me)
                If ctrl.HasControls() Then ParseControls(ctrl.Controls)
            Next
        End Sub

        ''' <summary>
        ''' The trail from this page up through its parents: a site-map row names its parent by
        ''' ParentModuleId and ParentPageId, or by a <see cref="Interfaces.Web.PageManager"/> type
        ''' in ParentUrlHandler.
        ''' </summary>
        Public Function LoadBreadCrumbItems() As List(Of BreadCrumbItem)
            Dim items As New List(Of BreadCrumbItem)
            Dim siteMap As DataTable = Utility.GetSiteMap()
            Dim languagePages = SDK.Objects.LanguagePage.GetSiteMap()
            Dim row As DataRow = siteMap.Rows.Find(New Object() {PageId, ModuleId})
            Dim forcedUrl As String = Nothing

            Do While row IsNot Nothing
                Dim pageModuleId As String = CStr(row("ModuleId"))
                Dim pageId As Integer = CInt(row("PageId"))
                Dim label As String = CStr(row("DisplayName"))
                Dim translation = languagePages.FindByKey(System.Globalization.CultureInfo.CurrentCulture.Name, pageModuleId, pageId)
                If translation IsNot Nothing Then label = CType(translation, SDK.Objects.LanguagePage).Title

                Dim url As String = forcedUrl
                If String.IsNullOrEmpty(url) AndAlso Not IsDBNull(row("PageUrl")) Then url = CStr(row("PageUrl"))
                Dim searchProvider As String = Nothing
                If Not IsDBNull(row("SearchProvider")) Then searchProvider = CStr(row("SearchProvider"))
                items.Add(New BreadCrumbItem(pageModuleId, pageId, Utility.ReplaceValues(label), url, searchProvider))

                forcedUrl = Nothing
                If Not IsDBNull(row("ParentUrlHandler")) AndAlso Not String.IsNullOrEmpty(CStr(row("ParentUrlHandler"))) Then
                    Dim manager = CType(Activator.CreateInstance(Type.GetType(CStr(row("ParentUrlHandler")), True)), Interfaces.Web.PageManager)
                    Dim parent = manager.GetParentPage(pageModuleId, pageId)
                    forcedUrl = parent.BreadCrumbUrl
                    row = If(String.IsNullOrEmpty(parent.ParentModuleId) OrElse parent.ParentPageId <= 0, Nothing,
                             siteMap.Rows.Find(New Object() {parent.ParentPageId, parent.ParentModuleId}))
                ElseIf Not IsDBNull(row("ParentPageId")) AndAlso Not IsDBNull(row("ParentModuleId")) AndAlso Not String.IsNullOrEmpty(CStr(row("ParentModuleId"))) Then
                    row = siteMap.Rows.Find(New Object() {row("ParentPageId"), row("ParentModuleId")})
                Else
                    row = Nothing
                End If
            Loop

            Return items
        End Function

        ''' <summary>
        ''' The icons of a page at the given control-panel location, keyed by IconId, ModuleId and
        ''' PageId.
        ''' </summary>
        Public Shared Function GetPageIconsDataTable(ByVal locations As String, ByVal pageId As Integer) As DataTable
            Dim where As New WhereList
            where.Add("Location", locations)
            where.Add("PageId", pageId)
            Dim icons As DataTable = Utility.GetPageDatabaseConnection().TableSelect(New TableList("SitePageIcons"), where)
            icons.PrimaryKey = New DataColumn() {icons.Columns("IconId"), icons.Columns("ModuleId"), icons.Columns("PageId")}
            Return icons
        End Function

#End Region

    End Class
End Namespace
