' Builds the Games user control, whose only child is a grid listing game objects loaded by class
' name from an external assembly; clicking a row opens an edit page for that game id, and the
' add-new link opens a creation guide. FrameworkInitialize builds the tree, and a render delegate
' writes a ShowImportDialog script before drawing the grid.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_games_ascx
        Inherits Web.GameHosting.Games1

        ''' <summary>
        ''' Shared by all instances; the first instance constructed sets it to True.
        ''' </summary>
        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/Games.ascx"
            If Not __initialized Then
                __initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile property.
        '''</summary>
        '''<remarks>
        '''Auto-generated property.
        '''</remarks>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                ' Returning False stops the framework from wiring handlers such as Page_Load by
                ' method name.
                Return False
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance property.
        '''</summary>
        '''<remarks>
        '''Auto-generated property.
        '''</remarks>
        Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
            Get
                Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGridGames() As interface_base_usercontrols_grid_grid_ascx
            Dim __ctrl As New interface_base_usercontrols_grid_grid_ascx()
            ' Assigned before configuration so the inherited GridGames member refers to this same
            ' instance.
            Me.GridGames = __ctrl
            __ctrl.InitializeAsUserControl(Me.Page)
            __ctrl.ID = "GridGames"
            __ctrl.DataSourceAssembly = "SolneZa.GameHosting.SDK"
            __ctrl.DataSourceClass = "SolneZa.GameHosting.SDK.Objects.Game"
            __ctrl.CanAddNew = True
            ' Formatted with a game id of 42, this gives
            ' ~/Interface/GameHosting/EditGame.aspx?gameid=42.
            __ctrl.OnRowClickUrl = "~/Interface/GameHosting/EditGame.aspx?gameid={0}"
            __ctrl.AddNewUrl = "~/Interface/GameHosting/CreateGameGuide.aspx"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_games_ascx)
            Dim __ctrl1 As interface_base_usercontrols_grid_grid_ascx = Me.__BuildControlGridGames()
            Dim __parser As IParserAccessor = __ctrl
            ' The grid becomes child index 0, the position the render method reads.
            __parser.AddParsedSubObject(__ctrl1)
            ' The delegate replaces default child rendering, so the grid appears only where
            ' __Render__control1 draws it.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
        End Sub

        Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "    function ShowImportDialog() {" & vbCrLf & "        SolneZa.Utility.openWindow(""")
            ' ResolveUrl turns the app-relative path into a client URL, so the script works under
            ' any application root.
            __w.Write(Me.Page.ResolveUrl("~/Interface/GameHosting/GameImportDialog.aspx"))
            __w.Write(""", ""GameImportDialog"");" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The base runs first; the tree must exist before children are used.
            Me.__BuildControlTree(Me)
        End Sub
    End Class
End Namespace
