Imports SolneZa.GameHosting.SDK.TeamSpeak

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/Grid/TeamSpeakUserEdit.ascx (ASP.interface_gamehosting_usercontrols_grid_teamspeakuseredit_ascx):
''' the edit form of a voice server's user in its grid; the grid hands the user in as DataItem, and
''' the Update, Delete and Cancel buttons send their commands to the grid.
''' </summary>
Public Class TeamSpeakUserEdit
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelId As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelIdDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxAdmin As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents TRAdmin As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelUserName As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxUserName As SolneZa.SDK.Web.UI.TextBoxLabel
    Protected WithEvents LabelPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRPassword As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents TRDescription As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents ButtonSave As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

    ''' <summary>The user being edited; Nothing for a new one.</summary>
    Public Property DataItem As Object

    Private Sub TeamSpeakUserEdit_DataBinding(sender As Object, e As EventArgs) Handles Me.DataBinding
        Dim user As TeamSpeakUser = TryCast(DataItem, TeamSpeakUser)
        ButtonDelete.Visible = user IsNot Nothing
        If user Is Nothing Then Return
        LabelIdDisplay.Text = CStr(user.Id)
        CheckBoxAdmin.Checked = user.ServerAdmin
        TextBoxUserName.Text = user.Name
        TextBoxDescription.Text = user.Description
    End Sub

End Class
