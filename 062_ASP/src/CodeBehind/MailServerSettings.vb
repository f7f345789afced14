Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/MailServerSettings.aspx (ASP.interface_base_mailserversettings_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class MailServerSettings
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents TabMailSettings As Telerik.Web.UI.RadTab
        Protected WithEvents TabMailTest As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripMailSettings As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents CheckBoxUseDefault As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRUseDefaults As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxSendFromMaster As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelSendMethod As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonSmtp As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonHttp As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents LabelTlsMode As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListTlsMode As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelMailServer As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxMailServer As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorMailServer As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelMailServerPort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelUserName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxUserName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelFromEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromEmail As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorFromEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents RequiredFieldValidatorFromEmailRequired As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents PlaceHolderDefaults As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelFromName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFromName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PageViewMailSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents Label1 As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxSendTestTo As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents ButtonTest As SolneZa.SDK.Web.UI.Button
        Protected WithEvents RegularExpressionValidatorTestEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents RequiredFieldValidatorTestEmailRequired As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents PageViewMailTest As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageMailSettings As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
