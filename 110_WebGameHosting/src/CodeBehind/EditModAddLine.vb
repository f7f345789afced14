''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/EditModAddLine.ascx (ASP.interface_gamehosting_usercontrols_editmodaddline_ascx): the controls its compiled class assigns.
''' </summary>
Public Class EditModAddLine
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelOperatingSystem As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownOperatingSystem As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelEvent As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListEvent As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelFile As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFile As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelPosition As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListPosition As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelFindLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxFindLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxRegEx As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelAddLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxAddLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents CheckBoxSkipIfExists As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxError As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button


    ''' <summary>The line of the selected mod (GameId, ModId) that the query string's id names, or Nothing for a new one.</summary>
    Private Function FindLine(ByVal gameMod As SolneZa.GameHosting.SDK.Objects.GameMod) As SolneZa.GameHosting.SDK.Objects.GameModAddLine
        Return gameMod.AddLines.FirstOrDefault(Function(l) l.Id = Request.QueryString("id"))
    End Function

    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If DropDownOperatingSystem.Items.Count = 0 Then
            For Each os As SolneZa.SDK.Objects.OperatingSystem In [Enum].GetValues(GetType(SolneZa.SDK.Objects.OperatingSystem))
                DropDownOperatingSystem.Items.Add(New System.Web.UI.WebControls.ListItem(os.ToString(), CStr(CInt(os))))
            Next
            For Each lineEvent As SolneZa.GameHosting.SDK.Objects.AddLineEvent In [Enum].GetValues(GetType(SolneZa.GameHosting.SDK.Objects.AddLineEvent))
                DropDownListEvent.Items.Add(New System.Web.UI.WebControls.ListItem(lineEvent.ToString(), CStr(CInt(lineEvent))))
            Next
            For Each position As SolneZa.GameHosting.SDK.Objects.AddLineType In [Enum].GetValues(GetType(SolneZa.GameHosting.SDK.Objects.AddLineType))
                DropDownListPosition.Items.Add(New System.Web.UI.WebControls.ListItem(position.ToString(), CStr(CInt(position))))
            Next
        End If
        If IsPostBack Then Return
        Dim line As SolneZa.GameHosting.SDK.Objects.GameModAddLine = FindLine(SolneZa.GameHosting.SDK.Objects.GameMod.GetSelectedMod())
        ButtonDelete.Visible = line IsNot Nothing
        If line Is Nothing Then Return
        DropDownOperatingSystem.SelectedValue = CStr(CInt(line.OperatingSystem))
        DropDownListEvent.SelectedValue = CStr(CInt(line.Event))
        TextBoxFile.Text = line.File
        DropDownListPosition.SelectedValue = CStr(CInt(line.AddLineType))
        TextBoxFindLine.Text = line.FindLine
        CheckBoxRegEx.Checked = line.IsRegEx
        TextBoxAddLine.Text = line.AddLine
        CheckBoxSkipIfExists.Checked = line.SkipIfExists
        CheckBoxError.Checked = line.ErrorOnFailure
    End Sub

    ''' <summary>Adds the line to the mod's install lines, or changes the one the query string names.</summary>
    Protected Sub ButtonApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonApply.Click
        Dim gameMod As SolneZa.GameHosting.SDK.Objects.GameMod = SolneZa.GameHosting.SDK.Objects.GameMod.GetSelectedMod()
        Dim lines As List(Of SolneZa.GameHosting.SDK.Objects.GameModAddLine) = gameMod.AddLines.ToList()
        Dim line As SolneZa.GameHosting.SDK.Objects.GameModAddLine = FindLine(gameMod)
        If line Is Nothing Then
            line = New SolneZa.GameHosting.SDK.Objects.GameModAddLine()
            line.Id = Guid.NewGuid().ToString()
            lines.Add(line)
        End If
        line.OperatingSystem = CType(CInt(DropDownOperatingSystem.SelectedValue), SolneZa.SDK.Objects.OperatingSystem)
        line.Event = CType(CInt(DropDownListEvent.SelectedValue), SolneZa.GameHosting.SDK.Objects.AddLineEvent)
        line.File = TextBoxFile.Text
        line.AddLineType = CType(CInt(DropDownListPosition.SelectedValue), SolneZa.GameHosting.SDK.Objects.AddLineType)
        line.FindLine = TextBoxFindLine.Text
        line.IsRegEx = CheckBoxRegEx.Checked
        line.AddLine = TextBoxAddLine.Text
        line.SkipIfExists = CheckBoxSkipIfExists.Checked
        line.ErrorOnFailure = CheckBoxError.Checked
        gameMod.AddLines = lines.ToArray()
        gameMod.Save()
    End Sub

    Protected Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDelete.Click
        Dim gameMod As SolneZa.GameHosting.SDK.Objects.GameMod = SolneZa.GameHosting.SDK.Objects.GameMod.GetSelectedMod()
        gameMod.AddLines = gameMod.AddLines.Where(Function(l) l.Id <> Request.QueryString("id")).ToArray()
        gameMod.Save()
    End Sub

End Class
