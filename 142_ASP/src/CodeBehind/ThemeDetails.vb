Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ThemeDetails.ascx (ASP.interface_base_usercontrols_themedetails_ascx): the controls its compiled class assigns and the handlers it wires.
    ''' </summary>
    Public Class ThemeDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadScriptBlock1 As Telerik.Web.UI.RadScriptBlock
        Protected WithEvents TabThemeInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabThemeOptions As Telerik.Web.UI.RadTab
        Protected WithEvents TabThemeAdvanced As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelSystemTheme As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListSystemTheme As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRSystemTheme As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelThemeLocation As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelThemeLocationDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelMVCThemeLocation As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelMVCThemeLocationDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRMVCThemeLocation As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelThemeOwner As SolneZa.SDK.Web.UI.Label
        Protected WithEvents UsersOwner As ASP.interface_base_usercontrols_objectselection_users_ascx
        Protected WithEvents TRColorizeLogo As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelMvcThemeType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonLight As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonDark As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents TRThemeDarkLight As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLightTheme As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDarkTheme As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListAlternateTheme As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents TRThemeDarkLight2 As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents PanelThemeInfo As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PageViewThemeInfo As Telerik.Web.UI.RadPageView
        Protected WithEvents TRThemeOwner As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelPageTitle As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPageTitle As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorPageTitle As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelHostName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxHostName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelLogOutUrl As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLogOutUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxDefaultResellerTheme As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRDefaultResellerTheme As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxEnabled As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TREnabled As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxDefault As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelThemeType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RepeaterConfigFile As System.Web.UI.WebControls.Repeater
        Protected WithEvents PlaceHolderThemeOptions As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PlaceHolderBasic As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PageViewThemeOptions As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelVariables As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListVariables As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents HyperLinkInsertVariable As SolneZa.SDK.Web.UI.HyperLink
        Protected WithEvents LabelHtmlHeader As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxHtmlHeader As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelHtmlFooter As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxHtmlFooter As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents PlaceHolderHtmlHeaderAndFooter As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelCustomCss As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadCustomCss As System.Web.UI.WebControls.FileUpload
        Protected WithEvents CheckBoxDeleteCustomCss As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelCustomMvcCss As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadCustomMvcCss As System.Web.UI.WebControls.FileUpload
        Protected WithEvents CheckBoxDeleteCustomMvcCss As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRCustomMvcCss As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelCustomMvcJavascript As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadCustomMvcJavascript As System.Web.UI.WebControls.FileUpload
        Protected WithEvents CheckBoxDeleteCustomMvcJavascript As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRCustomMvcJavascript As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelBackground As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonNoBackground As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonCustomBackground As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonRandomBackground As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents LabelCustomBackground As SolneZa.SDK.Web.UI.Label
        Protected WithEvents FileUploadCustomMvcBackground As System.Web.UI.WebControls.FileUpload
        Protected WithEvents CheckBoxDeleteCustomBackground As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelBackgroundLocation As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonBackgroundSideBar As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonBackgroundContent As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonBackgroundBoth As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents LabelBackgroundTransparency As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelBackgroundTransparencyValue As SolneZa.SDK.Web.UI.Label
        Protected WithEvents SliderBackgroundTransparency As Telerik.Web.UI.RadSlider
        Protected WithEvents LabelPageIcons As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadioButtonOriginalIcons As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonFontColored As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonFont As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents LabelConsoleBackgroundColor As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxConsoleBackgroundColor As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelConsoleTextColor As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxConsoleTextColor As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelTextEditorTheme As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxTextEditorTheme As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxEnableCDN As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PlaceHolderMvcBackground As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PageViewAdvanced As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageThemeDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents KendoIframe As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents RadioButtonBasicTheme As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents RadioButtonAdvancedTheme As SolneZa.SDK.Web.UI.RadioButton
        Protected WithEvents LabelKendoTheme As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListKendoThemes As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LinkButtonApplyAspx As SolneZa.SDK.Web.UI.LinkButton
        Protected WithEvents LabelInformation As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRKendoTheme As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxApplyPrimaryColorToSideBar As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRApplyColorsToSideBar As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxApplyPrimaryColorToSessionToolBar As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TRApplyColorsToSessionToolBar As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents CheckBoxColorizeLogo As SolneZa.SDK.Web.UI.CheckBox

        Protected ReadOnly Property Message_ThemeOptionsHeader As String
            Get
                Return GetLocalResourceMessage("Message_ThemeOptionsHeader")
            End Get
        End Property

        Protected Sub DropDownList_Databinding(ByVal sender As Object, ByVal e As EventArgs)
        End Sub

    End Class
End Namespace
