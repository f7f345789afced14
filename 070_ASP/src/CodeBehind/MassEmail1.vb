Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/MassEmail.ascx (ASP.interface_base_usercontrols_massemail_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class MassEmail1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelEmailType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListEmailType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents PlaceHolderMailer As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelFromName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxFromEmail As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorFromEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents PlaceHolderMailTemplate As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents CheckBoxOnePerUser As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxSendSubUsers As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxForceView As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxDisableEmail As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelSendDelay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxMaxBlock As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelEmails As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxEmailBlockDelay As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelSeconds As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
