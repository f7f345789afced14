''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceLogViewer.ascx (ASP.interface_gamehosting_usercontrols_servicelogviewer_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class ServiceLogViewer1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabServerLogs As Telerik.Web.UI.RadTab
    Protected WithEvents TabServiceLogs As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripLogs As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LogFiles As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewServerLogs As Telerik.Web.UI.RadPageView
    Protected WithEvents ServiceFiles As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewServiceLogs As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageLogs As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    Protected ReadOnly Property Button_Download As String
        Get
            Return GetLocalResourceMessage("Button_Download")
        End Get
    End Property

    Protected ReadOnly Property Button_NewWindow As String
        Get
            Return GetLocalResourceMessage("Button_NewWindow")
        End Get
    End Property

    Protected ReadOnly Property Button_StreamFile As String
        Get
            Return GetLocalResourceMessage("Button_StreamFile")
        End Get
    End Property

    Protected Sub GridLinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Protected Sub GridLinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
