''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/EditPredefCmdLine.ascx (ASP.interface_gamehosting_usercontrols_editpredefcmdline_ascx): the controls its compiled class assigns.
''' </summary>
Public Class EditPredefCmdLine
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelCmdLine As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCmdLine As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button


    ''' <summary>The predefined command line of the selected game that the query string's id names, or Nothing for a new one.</summary>
    Private Function FindCmdLine(ByVal cmdLines As SolneZa.GameHosting.SDK.Objects.GameCmdLines) As SolneZa.GameHosting.SDK.Objects.PredefinedCommandLine
        Return cmdLines.PredefinedCmdLines.FirstOrDefault(Function(c) c.Id = Request.QueryString("id"))
    End Function

    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim cmdLine As SolneZa.GameHosting.SDK.Objects.PredefinedCommandLine = FindCmdLine(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().CommandLines)
        ButtonDelete.Visible = cmdLine IsNot Nothing
        If cmdLine Is Nothing Then Return
        TextDescription.Text = cmdLine.Description
        TextBoxCmdLine.Text = cmdLine.CommandLine
    End Sub

    ''' <summary>Adds the command line to the game's predefined ones, or changes the one the query string names.</summary>
    Protected Sub ButtonApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonApply.Click
        Dim cmdLines As SolneZa.GameHosting.SDK.Objects.GameCmdLines = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().CommandLines
        Dim list As List(Of SolneZa.GameHosting.SDK.Objects.PredefinedCommandLine) = cmdLines.PredefinedCmdLines.ToList()
        Dim cmdLine As SolneZa.GameHosting.SDK.Objects.PredefinedCommandLine = FindCmdLine(cmdLines)
        If cmdLine Is Nothing Then
            cmdLine = New SolneZa.GameHosting.SDK.Objects.PredefinedCommandLine()
            cmdLine.Id = Guid.NewGuid().ToString()
            list.Add(cmdLine)
        End If
        cmdLine.Description = TextDescription.Text
        cmdLine.CommandLine = TextBoxCmdLine.Text
        cmdLines.PredefinedCmdLines = list.ToArray()
        cmdLines.Save()
    End Sub

    Protected Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDelete.Click
        Dim cmdLines As SolneZa.GameHosting.SDK.Objects.GameCmdLines = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().CommandLines
        cmdLines.PredefinedCmdLines = cmdLines.PredefinedCmdLines.Where(Function(c) c.Id <> Request.QueryString("id")).ToArray()
        cmdLines.Save()
    End Sub

End Class
