' Turns a task-grid row click into a redirect to ServiceScriptTasks.aspx, passing serviceid as id
' and rtaskid unchanged.
Imports SolneZa.GameHosting.SDK.Objects

Namespace ASP

Partial Class interface_gamehosting_servicetaskredirect
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rtaskID = Request("rtaskid")
        Dim serviceID = Request("serviceid")

        Response.Redirect(String.Format("ServiceScriptTasks.aspx?id={0}&rtaskid={1}", serviceID, rtaskID))
    End Sub

End Class

End Namespace
