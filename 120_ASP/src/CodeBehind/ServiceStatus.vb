Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/Grid/GridColumns/ServiceStatus.ascx (ASP.interface_base_usercontrols_grid_gridcolumns_servicestatus_ascx): the status of a grid row's service.
    ''' </summary>
    Public Class ServiceStatus
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents HiddenFieldServiceId As SolneZa.SDK.Web.UI.HiddenField
        Protected WithEvents HiddenFieldServiceStatus As SolneZa.SDK.Web.UI.HiddenField

        ''' <summary>
        ''' Shows the status of the row's service (HiddenFieldServiceId, bound to its ServiceId) from
        ''' the service manager's cache.
        ''' </summary>
        Protected Overrides Sub OnPreRender(e As EventArgs)
            MyBase.OnPreRender(e)
            If Not IsNumeric(HiddenFieldServiceId.Value) Then Return
            Dim status As SolneZa.SDK.Objects.ServiceStatusInfo = New SolneZa.SDK.Objects.Service(CInt(HiddenFieldServiceId.Value)).StatusFromCache
            HiddenFieldServiceStatus.Value = CInt(status.ServiceStatus).ToString()
            LabelStatus.Text = If(status.ServiceStatusTranslated, status.ServiceStatus.ToString())
        End Sub

    End Class
End Namespace
