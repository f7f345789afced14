''' <summary>
''' The tab tool bar (Web.Base.TabToolBar) of the games area's details pages: they save or delete
''' when its "save" or "delete" button posts the page back.
''' </summary>
Friend Module ToolBarCommand

    ''' <summary>Runs the handler with the value of the tool bar button that posts the page back.</summary>
    Friend Sub OnButtonClick(ByVal tabToolBar As System.Web.UI.Control, ByVal handler As Action(Of String))
        Dim bar As Global.Web.Base.TabToolBar = TryCast(tabToolBar, Global.Web.Base.TabToolBar)
        If bar Is Nothing OrElse bar.ToolBar Is Nothing Then Return
        AddHandler bar.ToolBar.ButtonClick, Sub(sender, e) handler(e.Item.Value)
    End Sub

    ''' <summary>The tool bar's message, where the page shows the SDK's messages.</summary>
    Friend Function GetMessage(ByVal tabToolBar As System.Web.UI.Control) As SolneZa.SDK.Web.UI.Message
        Dim bar As Global.Web.Base.TabToolBar = TryCast(tabToolBar, Global.Web.Base.TabToolBar)
        If bar Is Nothing Then Return Nothing
        Return bar.Message
    End Function

    ''' <summary>
    ''' Shows one of the SDK's resource texts (Resources.Objects.*.Message_*) in the message. A text
    ''' that cannot be had (a resource set opened under a hidden name) is not shown.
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
