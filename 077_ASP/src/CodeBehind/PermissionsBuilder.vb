Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/PermissionsBuilder.aspx (ASP.interface_base_permissionsbuilder_aspx): the controls its compiled class assigns and the handlers it wires.
    ''' </summary>
    Public Class PermissionsBuilder
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents TextBoxSource As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxUpdatedSource As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents ButtonParse As SolneZa.SDK.Web.UI.Button
        Protected WithEvents ButtonGetSource As SolneZa.SDK.Web.UI.Button
        Protected WithEvents RepeaterGroups As System.Web.UI.WebControls.Repeater
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Protected Sub ButtonAddGroup_Click(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

    End Class
End Namespace
