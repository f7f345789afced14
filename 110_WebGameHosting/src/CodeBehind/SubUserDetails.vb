''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/SubUserDetails.ascx (ASP.interface_gamehosting_usercontrols_subuserdetails_ascx): the controls its compiled class assigns, and the
''' page logic: what the selected sub-user may do with each of their owner's services (general
''' access, start and stop, the game's features), saved with the sub-user as the sub-user's own
''' permission rows of the service.
''' </summary>
Public Class SubUserDetails
    Inherits SolneZa.SDK.Web.UI.DynamicUserControl

    Protected WithEvents LabelService As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListService As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents GamePermissions1 As Web.GameHosting.GamePermissions
    Protected WithEvents TRGamePermissions As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelPermission As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelUserAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelGeneralAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxGeneralAccessUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelStartStop As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxStartStopUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelTeamSpeakBrowser As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxTeamSpeakBrowserUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PermissionsTable As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents TRTeamSpeakPermissions As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    ''' <summary>
    ''' Each permission row (this control's and the game permissions' in sub-user mode) by its
    ''' PermissionKey, with the user-access box that grants it to the sub-user.
    ''' </summary>
    Private Iterator Function PermissionBoxes() As IEnumerable(Of KeyValuePair(Of String, System.Web.UI.WebControls.CheckBox))
        For Each table As System.Web.UI.HtmlControls.HtmlTable In {PermissionsTable, CType(GamePermissions1.FindControl("PermissionsTable"), System.Web.UI.HtmlControls.HtmlTable)}
            If table Is Nothing Then Continue For
            For Each row As System.Web.UI.HtmlControls.HtmlTableRow In table.Rows
                Dim key As String = row.Attributes("PermissionKey")
                If String.IsNullOrEmpty(key) Then Continue For
                Dim box As System.Web.UI.WebControls.CheckBox = FindUserAccessBox(row)
                If box IsNot Nothing Then Yield New KeyValuePair(Of String, System.Web.UI.WebControls.CheckBox)(key, box)
            Next
        Next
    End Function

    Private Shared Function FindUserAccessBox(parent As System.Web.UI.Control) As System.Web.UI.WebControls.CheckBox
        For Each child As System.Web.UI.Control In parent.Controls
            Dim box As System.Web.UI.WebControls.CheckBox = TryCast(child, System.Web.UI.WebControls.CheckBox)
            If box IsNot Nothing AndAlso box.ID IsNot Nothing AndAlso box.ID.EndsWith("UserAccess") Then Return box
            Dim found As System.Web.UI.WebControls.CheckBox = FindUserAccessBox(child)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>The sub-user's own permission row of the service for the key (a new one if none).</summary>
    Private Shared Function SubUserPermission(serviceId As Integer, userId As Integer, key As String) As SolneZa.GameHosting.SDK.Objects.GamePermission
        Dim permission As New SolneZa.GameHosting.SDK.Objects.GamePermission()
        permission.ServiceId = serviceId
        permission.UserId = userId
        permission.PermissionKey = key
        permission.Find()
        Return permission
    End Function

    Public Overrides Sub ParentCallback(sender As Object, e As SolneZa.SDK.Web.UI.DynamicControlCallbackArgs)
        If e.Action <> "Save" OrElse Not TypeOf e.Object Is SolneZa.SDK.Objects.User OrElse DropDownListService.SelectedValue = String.Empty Then Return
        Try
            Dim user As SolneZa.SDK.Objects.User = CType(e.Object, SolneZa.SDK.Objects.User)
            For Each entry In PermissionBoxes()
                Dim permission = SubUserPermission(CInt(DropDownListService.SelectedValue), user.UserId, entry.Key)
                permission.SubUserAccess = entry.Value.Checked
                permission.Save()
            Next
        Catch ex As Exception
            e.ErrorMessage = ex.Message
            e.ReturnStatus = SolneZa.SDK.Integration.ReturnStatus.AbortError
        End Try
    End Sub

    ''' <summary>The services of the sub-user's owner; the one picked shows what the sub-user may do with it.</summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        TRTeamSpeakPermissions.Visible = False
        If IsPostBack Then Return
        Dim user As SolneZa.SDK.Objects.User = SolneZa.SDK.Objects.User.GetSelectedUser()
        If user Is Nothing OrElse Not user.IsSubUser Then
            PanelContainer.Visible = False
            Return
        End If
        Dim owner As New SolneZa.SDK.Objects.User() With {.SkipSecurityCheck = True, .UserId = user.SubUserOwnerId}
        owner.Find()
        For Each service As SolneZa.GameHosting.SDK.Objects.Service In SolneZa.GameHosting.SDK.Objects.Service.GetServices(owner, True)
            DropDownListService.Items.Add(New System.Web.UI.WebControls.ListItem(service.GameShortNameAndConnectionInfo, CStr(service.ServiceId)))
        Next
        LoadPermissions()
    End Sub

    Protected Sub DropDownListService_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListService.SelectedIndexChanged
        LoadPermissions()
    End Sub

    Private Sub LoadPermissions()
        Dim user As SolneZa.SDK.Objects.User = SolneZa.SDK.Objects.User.GetSelectedUser()
        TRGamePermissions.Visible = DropDownListService.SelectedValue <> String.Empty
        If user Is Nothing OrElse DropDownListService.SelectedValue = String.Empty Then Return
        For Each entry In PermissionBoxes()
            entry.Value.Checked = SubUserPermission(CInt(DropDownListService.SelectedValue), user.UserId, entry.Key).SubUserAccess
        Next
    End Sub

End Class
