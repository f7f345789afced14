Imports SolneZa.SDK.Objects
Imports SolneZa.SDK.VirtualFileSystem

Namespace Web.SolneZaFtp

    ''' <summary>
    ''' Code-behind of ~/Interface/SolneZaFtp/UserControls/UserDetails.ascx (ASP.interface_solnezaftp_usercontrols_userdetails_ascx): the user's own virtual
    ''' directories (query string user), edited in VirtualFileSystem1 and saved in the user's app_data.
    ''' </summary>
    Public Class UserDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabCustomVirtualDirectories As Telerik.Web.UI.RadTab
        Protected WithEvents TabFtpSettings As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripFileSystemPermissions As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents VirtualFileSystem1 As Web.Base.VirtualFileSystem
        Protected WithEvents PageViewCustomVirtualDirectories As Telerik.Web.UI.RadPageView
        Protected WithEvents PageViewFtpSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageFileSystemPermissions As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


        ''' <summary>
        ''' The key of the user's app_data under which the file servers read the user's own virtual
        ''' directories (223 UserCommands).
        ''' </summary>
        Private Const FolderRedirectsKey As String = "TCAFolderRedirects"

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                Dim usr As User = User.GetSelectedUser()
                If usr IsNot Nothing Then VirtualFileSystem1.VirtualDirectories = LoadVirtualDirectories(usr)
            End If
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Try
                SaveVirtualDirectories(User.GetSelectedUser(), VirtualFileSystem1.VirtualDirectories)
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Protected Shared Function LoadVirtualDirectories(usr As User) As List(Of VirtualDirectorySecurity)
            Dim stored = TryCast(usr.AppData.GetObject(FolderRedirectsKey), VirtualDirectorySecurity())
            Return If(stored Is Nothing, New List(Of VirtualDirectorySecurity), stored.ToList())
        End Function

        Protected Shared Sub SaveVirtualDirectories(usr As User, directories As List(Of VirtualDirectorySecurity))
            usr.AppData.SetObject(FolderRedirectsKey, directories.ToArray())
            usr.SaveAppDataColumn()
        End Sub

    End Class
End Namespace
