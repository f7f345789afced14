Imports SolneZa.GameHosting.SDK.Objects
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceExecuteScript.ascx (ASP.interface_gamehosting_usercontrols_serviceexecutescript_ascx):
''' the script the query string names (serviceid, scriptid, modid, global) with the script
''' variables of the service's game in the form viewer; the tool bar's Save runs it on the
''' service's server with the values given, as the service page's script icons run it.
''' </summary>
Public Class ServiceExecuteScript
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewConfig As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageExecuteScript As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private _service As Service
    Private _values As New XmlField()
    Private _scriptId As Integer
    Private _modId As Integer
    Private _isGlobal As Boolean
    Private _scriptName As String
    Private _executeInPopup As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim toolBar As Web.Base.TabToolBar = CType(TabToolBar1, Web.Base.TabToolBar)
        Try
            _service = ServiceTasks.SelectedService()
            _scriptId = CInt(Request.QueryString("scriptid"))
            _modId = CInt(If(Request.QueryString("modid"), "0"))
            _isGlobal = Request.QueryString("global") = "1"
            Dim contents As String = String.Empty

            If _isGlobal Then
                Dim script As New GlobalGameScript(_scriptId)
                If Not script.CurrentUserHasExecutePermission(SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(_service.ServerId), _service) Then Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                _scriptName = script.Name
                _executeInPopup = script.ExecuteInPopup
                contents = script.ScriptContents
            Else
                Dim script As GameScript = _service.Game.AllScripts.Cast(Of GameScript)().First(Function(s) s.ScriptId = _scriptId AndAlso s.ModId = _modId)
                If Not script.CurrentUserHasExecutePermission(SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(_service.ServerId), _service) Then Throw New SolneZa.SDK.Security.SecurityException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                _scriptName = script.Name
                _executeInPopup = script.ExecuteInPopup
                contents = script.ScriptContents
            End If

            AddHandler toolBar.ToolBar.ButtonClick, AddressOf ToolBar_ButtonClick
            ' The script's variables are those whose names its text holds, as the automation finds them.
            Dim used As New HashSet(Of String)
            For Each variable As SolneZa.SDK.Objects.CustomVariable In _service.Game.CustomVariables
                If contents.IndexOf(variable.Name, StringComparison.OrdinalIgnoreCase) >= 0 Then used.Add(variable.Source & "|" & variable.VariableId)
            Next
            For Each variable As SolneZa.SDK.Objects.DefaultVariable In ServiceVariableItems.GetDefaultVariables()
                If contents.IndexOf(variable.Name, StringComparison.OrdinalIgnoreCase) >= 0 Then used.Add(variable.Source & "|" & variable.VariableId)
            Next
            Dim viewer As FormViewerInterface = CType(FormViewer1, FormViewerInterface)
            viewer.Message = toolBar.Message
            viewer.SetFormDataSource(ServiceVariableItems.GetDefaultVariables(), _service.Game.CustomVariables, _values, ServiceVariableItems.GetItems(_service, Function(c) c.ScriptParameter AndAlso used.Contains(c.Source & "|" & c.VariableId)))
        Catch ex As Exception
            PanelContainer.Visible = False
            toolBar.Message.ShowErrorMessage(ex)
        End Try
    End Sub

    Private Sub ToolBar_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
        If e.Item.Value <> "save" Then Return
        Try
            Dim script As New SolneZa.GameHosting.SDK.Web.RemoteCustomScript(SolneZa.GameHosting.SDK.Objects.Server.GetServerFromCache(_service.ServerId), _service.ServiceId, _scriptId, _modId, _isGlobal, _scriptName, _values, _executeInPopup)
            SolneZa.GameHosting.SDK.Web.PostBackIconEventHandlers.CustomScriptHandler.ExecuteScript(script, _service)
        Catch ex As Exception
            CType(TabToolBar1, Web.Base.TabToolBar).Message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
