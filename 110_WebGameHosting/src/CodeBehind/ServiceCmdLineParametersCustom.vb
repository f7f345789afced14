Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceCmdLineParametersCustom.ascx (ASP.interface_gamehosting_usercontrols_servicecmdlineparameterscustom_ascx):
''' a custom command line of the selected service (cmdlineid in the query string, none for a new
''' one): its description, and the command-line variables picked in the form viewer with their
''' values. Preview shows the line as the automation runs it; Save and Delete store or remove it.
''' </summary>
Public Class ServiceCmdLineParametersCustom
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents LabelDescription As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDescription As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelMessageTarget As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ButtonPreview As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonDelete As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

    Private _service As Service
    Private _commandLine As CustomCmdLine

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = ServiceTasks.SelectedService()
        If _service Is Nothing Then
            Visible = False
            Return
        End If
        Dim cmdLineId As String = Request.QueryString("cmdlineid")
        If cmdLineId IsNot Nothing AndAlso IsNumeric(cmdLineId) Then
            _commandLine = New CustomCmdLine(_service.ServiceId, CInt(cmdLineId))
            If Not IsPostBack Then TextBoxDescription.Text = _commandLine.Description
        Else
            _commandLine = New CustomCmdLine() With {.ServiceId = _service.ServiceId}
            ButtonDelete.Visible = False
        End If

        Dim selected As String() = If(_commandLine.CmdLineId <= 0, Nothing,
            _commandLine.CommandLine.Split(" "c).Where(Function(p) p.StartsWith("![") AndAlso p.EndsWith("]")).Select(Function(p) p.Substring(2, p.Length - 3)).ToArray())
        Dim viewer As FormViewerInterface = CType(FormViewer1, FormViewerInterface)
        viewer.Message = Message1
        viewer.SetFormDataSource(ServiceVariableItems.GetDefaultVariables(), _service.Game.CustomVariables, _commandLine.Variables, ServiceVariableItems.GetItems(_service, Function(c) c.CmdLineParameter), Nothing, Nothing, SolneZa.SDK.DynamicForms.CommentTypes.None, selected)
    End Sub

    ''' <summary>The picked variables as their markers, in the form's order.</summary>
    Private Function BuildCommandLine() As String
        Return String.Join(" ", CObj(FormViewer1).GetSelectedVariables().Select(Function(name As String) "![" & name & "]"))
    End Function

    Protected Sub ButtonPreview_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPreview.Click
        Dim parser As New SolneZa.SDK.Scripting.InputParser(GameVariableConfig.ReplaceVariablesWithCustomTemplates(_service.Game.CustomVariables, BuildCommandLine()))
        _service.Game.ReplaceCustomVariables(_service.Game.CustomVariables, _commandLine.Variables, parser)
        Message1.ShowMessage(parser.GetOutput())
    End Sub

    Protected Sub ButtonApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonApply.Click
        Try
            _commandLine.Description = TextBoxDescription.Text
            _commandLine.CommandLine = BuildCommandLine()
            If _commandLine.CmdLineId <= 0 Then
                _commandLine.CmdLineId = CustomCmdLine.GetCustomCommandLines(_service.ServiceId).Cast(Of CustomCmdLine)().Select(Function(c) c.CmdLineId).DefaultIfEmpty(0).Max() + 1
            End If
            _commandLine.Save()
        Catch ex As Exception
            Message1.ShowErrorMessage(ex)
        End Try
    End Sub

    Protected Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonDelete.Click
        Try
            _commandLine.Delete()
        Catch ex As Exception
            Message1.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
