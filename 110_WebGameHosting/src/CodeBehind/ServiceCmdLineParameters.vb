Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Web.DynamicForms

''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceCmdLineParameters.ascx (ASP.interface_gamehosting_usercontrols_servicecmdlineparameters_ascx):
''' the command-line variables of the selected service's game in the form viewer; Apply saves their
''' values to the service and configures it, so its next start runs with them.
''' </summary>
Public Class ServiceCmdLineParameters
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
    Protected WithEvents FormViewer1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents ButtonApply As SolneZa.SDK.Web.UI.Button
    Protected WithEvents ButtonCancel As SolneZa.SDK.Web.UI.Button

    Private _service As SolneZa.GameHosting.SDK.Objects.Service
    Private _values As XmlField

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        _service = ServiceTasks.SelectedService()
        If _service Is Nothing Then
            Visible = False
            Return
        End If
        _values = New XmlField(_service.Variables.ToString())
        Dim viewer As FormViewerInterface = CType(FormViewer1, FormViewerInterface)
        viewer.Message = Message1
        viewer.SetFormDataSource(ServiceVariableItems.GetDefaultVariables(), _service.Game.CustomVariables, _values, ServiceVariableItems.GetItems(_service, Function(c) c.CmdLineParameter))
    End Sub

    Protected Sub ButtonApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonApply.Click
        If _service Is Nothing Then Return
        Try
            _service.Variables = _values
            _service.Save()
            _service.Configure()
        Catch ex As Exception
            Message1.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
