Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/FileServerDetails.ascx (ASP.interface_base_usercontrols_fileserverdetails_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class FileServerDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabFileServerInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripFileServerDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFtpIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFtpIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorFtpIp As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFtpPort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxFtpPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelFtpUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFtpUser As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelFtpPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFtpPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxCaseSensitive As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PlaceHolderUserControls As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewFileServerInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageFileServerDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
