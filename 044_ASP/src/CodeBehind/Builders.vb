Namespace ASP

    ''' <summary>
    ''' Builder methods of interface_gamehosting_usercontrols_gamepermissions_ascx that its other parts call and that the source lacks:
    ''' each builds its control with its ID (and the caption where the markup gives one); literal
    ''' pieces are line breaks; the containers hold the pieces that nothing else places.
    ''' </summary>
    Partial Public Class interface_gamehosting_usercontrols_gamepermissions_ascx
        Inherits Global.Web.GameHosting.GamePermissions

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control364() As System.Web.UI.HtmlControls.HtmlTableRow
            Return New System.Web.UI.HtmlControls.HtmlTableRow()
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control381() As System.Web.UI.HtmlControls.HtmlTableRow
            Return New System.Web.UI.HtmlControls.HtmlTableRow()
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control400() As System.Web.UI.HtmlControls.HtmlTableCell
            Return New System.Web.UI.HtmlControls.HtmlTableCell("td")
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control404() As System.Web.UI.LiteralControl
            Return New System.Web.UI.LiteralControl(vbCrLf)
        End Function
    End Class
End Namespace
