''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceConfigFiles.ascx (ASP.interface_gamehosting_usercontrols_serviceconfigfiles_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class ServiceConfigFiles1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabConfigFiles As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripConfigFilesLines As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents GridConfigFiles As SolneZa.SDK.Web.UI.RadGrid
    Protected WithEvents PageViewConfigFiles As Telerik.Web.UI.RadPageView
    Protected WithEvents TextBoxEditor As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PageViewTextEditor As Telerik.Web.UI.RadPageView
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PageViewConfigEditor As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageConfigFiles As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock

    Protected ReadOnly Property Button_ConfigEditor As String
        Get
            Return GetLocalResourceMessage("Button_ConfigEditor")
        End Get
    End Property

    Protected ReadOnly Property Button_TextEditor As String
        Get
            Return GetLocalResourceMessage("Button_TextEditor")
        End Get
    End Property

    Protected Sub GridLinkButtonClick(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Protected Sub GridLinkButtonLoad(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
