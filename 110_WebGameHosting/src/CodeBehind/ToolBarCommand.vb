''' <summary>
''' The button of a page's tab tool bar (Web.Base.TabToolBar) that posted the request back: its
''' RadToolBar posts with the button's index as the event argument, and the details pages of the
''' games area save or delete on "save" and "delete".
''' </summary>
Friend Module ToolBarCommand

    Friend Function GetPostedCommand(ByVal page As System.Web.UI.Page, ByVal tabToolBar As System.Web.UI.Control) As String
        Dim bar As Global.Web.Base.TabToolBar = TryCast(tabToolBar, Global.Web.Base.TabToolBar)
        If page Is Nothing OrElse Not page.IsPostBack OrElse bar Is Nothing OrElse bar.ToolBar Is Nothing Then Return String.Empty
        If page.Request.Form("__EVENTTARGET") <> bar.ToolBar.UniqueID Then Return String.Empty
        Dim index As Integer
        If Not Integer.TryParse(page.Request.Form("__EVENTARGUMENT"), index) OrElse index < 0 OrElse index >= bar.ToolBar.Items.Count Then Return String.Empty
        Return CType(bar.ToolBar.Items(index), Telerik.Web.UI.RadToolBarButton).Value
    End Function

    ''' <summary>The tool bar's message, where the page shows the SDK's messages.</summary>
    Friend Function GetMessage(ByVal tabToolBar As System.Web.UI.Control) As SolneZa.SDK.Web.UI.Message
        Dim bar As SolneZa.SDK.Web.UI.UserControl = TryCast(tabToolBar, SolneZa.SDK.Web.UI.UserControl)
        If bar Is Nothing Then Return Nothing
        Return TryCast(bar.FindControl("Message1"), SolneZa.SDK.Web.UI.Message)
    End Function

    ''' <summary>
    ''' Shows one of the SDK's resource texts (Resources.Objects.*.Message_*) in the message. Those
    ''' resource sets are hidden (not in the source), so a text that cannot be had is not shown.
    ''' </summary>
    Friend Sub ShowSdkMessage(ByVal message As SolneZa.SDK.Web.UI.Message, ByVal getText As Func(Of String))
        If message Is Nothing Then Return
        Dim text As String = Nothing
        Try
            text = getText()
        Catch ex As System.Resources.MissingManifestResourceException
        End Try
        If text IsNot Nothing Then message.ShowMessage(text)
    End Sub

End Module
