''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/TabToolBar.ascx (markup in 129): the tool bar with
''' the Save, Delete and Cancel buttons above a tab strip, and the message beside it.
''' </summary>
Public Class TabToolBar
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents PanelWrapper As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents RadToolBar1 As Telerik.Web.UI.RadToolBar
    Protected WithEvents PanelMessageTarget As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents PanelMessageRightTarget As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message

    Public Property DisableBottomBorder As Boolean
    Public Property CenterMessage As Boolean
    Public Property DisableLeftBorder As Boolean
    Public Property DisableRightBorder As Boolean
    Public Property UseCellCss As Boolean

    Public ReadOnly Property ToolBar As Telerik.Web.UI.RadToolBar
        Get
            Return RadToolBar1
        End Get
    End Property

    ''' <summary>
    ''' The message beside the tool bar, where the page behind it shows its outcome.
    ''' </summary>
    Public Overrides Property Message As SolneZa.SDK.Web.UI.Message
        Get
            Return Message1
        End Get
        Set(value As SolneZa.SDK.Web.UI.Message)
            Message1 = value
        End Set
    End Property

    Public ReadOnly Property ButtonSave As Telerik.Web.UI.RadToolBarButton
        Get
            Return FindButton("save")
        End Get
    End Property

    Public ReadOnly Property ButtonDelete As Telerik.Web.UI.RadToolBarButton
        Get
            Return FindButton("delete")
        End Get
    End Property

    Public ReadOnly Property ButtonCancel As Telerik.Web.UI.RadToolBarButton
        Get
            Return FindButton("cancel")
        End Get
    End Property

    Private Function FindButton(value As String) As Telerik.Web.UI.RadToolBarButton
        If RadToolBar1 Is Nothing Then Return Nothing
        For Each button As Telerik.Web.UI.RadToolBarButton In RadToolBar1.Items
            If String.Equals(button.Value, value, StringComparison.OrdinalIgnoreCase) Then Return button
        Next
        Return Nothing
    End Function

End Class
