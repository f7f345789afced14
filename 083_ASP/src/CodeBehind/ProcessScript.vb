''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/ProcessScript.ascx (ASP.interface_base_usercontrols_processscript_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ProcessScript
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListScript As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents FormViewer1 As ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx
    Protected WithEvents PanelConfig As SolneZa.SDK.Web.UI.Panel

End Class
