Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/FileManager/FileManager.ascx (ASP.interface_base_usercontrols_filemanager_filemanager_ascx): the controls its compiled class assigns and the handlers it wires.
    ''' </summary>
    Public Class FileManager
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManagerProxy1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents HiddenFieldNodeValue As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents FolderBrowser As Telerik.Web.UI.RadTreeView
        Protected WithEvents RadPaneLeft As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitBar1 As Telerik.Web.UI.RadSplitBar
        Protected WithEvents UnSelectableItems As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents HiddenFieldRename As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents FolderContents As SolneZa.SDK.Web.UI.RadGrid
        Protected WithEvents TextBoxEditor As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PanelContents As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadPaneRight As Telerik.Web.UI.RadPane
        Protected WithEvents RadSplitter1 As Telerik.Web.UI.RadSplitter
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

        Protected ReadOnly Property Message_Rename As String
            Get
                Return GetLocalResourceMessage("Message_Rename")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Download As String
            Get
                Return GetLocalResourceMessage("ToolTip_Download")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Edit As String
            Get
                Return GetLocalResourceMessage("ToolTip_Edit")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Extract As String
            Get
                Return GetLocalResourceMessage("ToolTip_Extract")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Favorite As String
            Get
                Return GetLocalResourceMessage("ToolTip_Favorite")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_RemoveFavorite As String
            Get
                Return GetLocalResourceMessage("ToolTip_RemoveFavorite")
            End Get
        End Property

        Protected ReadOnly Property ToolTip_Rename As String
            Get
                Return GetLocalResourceMessage("ToolTip_Rename")
            End Get
        End Property

        Protected Sub GridImageButtonClick(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs)
        End Sub

        Protected Sub GridLinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Protected Sub GridLinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Protected Sub ImageButtonActionLoad(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

        Protected Sub ImageButtonProcessAction(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs)
        End Sub

        Protected Sub LinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

    End Class
End Namespace
