''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/ServiceWebConsoleInput.ascx (ASP.interface_gamehosting_usercontrols_servicewebconsoleinput_ascx): the controls its compiled class assigns.
''' </summary>
Public Class ServiceWebConsoleInput1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelRConPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelRConCommand As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxCommand As Telerik.Web.UI.RadTextBox
    Protected WithEvents CheckBoxSaveRConPassword As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents HiddenField1 As System.Web.UI.WebControls.HiddenField
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

End Class
