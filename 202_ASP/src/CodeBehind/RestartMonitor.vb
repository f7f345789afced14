Namespace Web.Configuration

    ''' <summary>
    ''' Code-behind of ~/Interface/Configuration/RestartMonitor.aspx (ASP.interface_configuration_restartmonitor_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class RestartMonitor
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents LabelMessage As SolneZa.SDK.Web.UI.Label
        Protected WithEvents Image2 As SolneZa.SDK.Web.UI.Image

    End Class
End Namespace
