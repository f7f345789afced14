''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/WorkshopBrowser.ascx (ASP.interface_gamehosting_usercontrols_workshopbrowser_ascx): the controls its compiled class assigns and the handlers it wires.
''' </summary>
Public Class WorkshopBrowser1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents CheckBoxCollections As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PlaceHolderCollections As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelSortBy As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelBatchActions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSortBy As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents DownloadButtonSpan As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonBatchUpdate As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PlaceHolderButtonSpacer As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents RefreshButtonSpan As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonBatchReinstall As SolneZa.SDK.Web.UI.Button
    Protected WithEvents PlaceHolderButtonSpacer2 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents DeleteButtonSpan As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonBatchUninstall As SolneZa.SDK.Web.UI.Button
    Protected WithEvents LabelSortOverTimePeriod As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListSortTrendDays As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PlaceHolderSortTrendDays As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents LabelContentTypes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListContentType As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents TextboxSearch As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents DivFilters As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Repeater1 As System.Web.UI.WebControls.Repeater
    Protected WithEvents LabelTitle As SolneZa.SDK.Web.UI.Label
    Protected WithEvents HyperLinkPageSize9 As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents HyperLinkPageSize18 As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents HyperLinkPageSize30 As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents ImageFirst As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkFirstPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents ImagePrev As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkPrevPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderPageLinks As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ImageNext As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkNextPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents ImageLast As SolneZa.SDK.Web.UI.Image
    Protected WithEvents HyperLinkLastPage As SolneZa.SDK.Web.UI.HyperLink
    Protected WithEvents PlaceHolderWorkshopFooter As System.Web.UI.WebControls.PlaceHolder

    Protected ReadOnly Property Message_Uninstall As String
        Get
            Return GetLocalResourceMessage("Message_Uninstall")
        End Get
    End Property

    Protected ReadOnly Property Message_Install As String
        Get
            Return GetLocalResourceMessage("Message_Install")
        End Get
    End Property

    Protected ReadOnly Property Message_Details As String
        Get
            Return GetLocalResourceMessage("Message_Details")
        End Get
    End Property

    Protected ReadOnly Property Message_By As String
        Get
            Return GetLocalResourceMessage("Message_By")
        End Get
    End Property

    Protected Sub Install(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Protected Sub LinkButtonInstall_OnLoad(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
