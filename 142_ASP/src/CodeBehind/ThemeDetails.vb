Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ThemeDetails.ascx (ASP.interface_base_usercontrols_themedetails_ascx): the controls its compiled class assigns and the handlers it wires, and the
    ''' page logic: a custom theme (~/themes/owner/id/Theme.config) shown, saved, deleted and applied, with
    ''' its own stylesheets, script and background kept in its folder.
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

        ''' <summary>
        ''' A theme option's list shows the option's value.
        ''' </summary>
        Protected Sub DropDownList_Databinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim list = CType(sender, System.Web.UI.WebControls.DropDownList)
            Dim value As String = CStr(DataBinder.Eval(list.BindingContainer, "DataItem.Value"))
            If list.Items.FindByValue(value) IsNot Nothing Then list.SelectedValue = value
        End Sub

        ''' <summary>
        ''' The theme's owner and id: from the query string, or a new id for a new theme.
        ''' </summary>
        Private ReadOnly Property ThemeOwner As String
            Get
                Dim owner As String = Request.QueryString("themeowner")
                If String.IsNullOrEmpty(owner) Then owner = If(SolneZa.SDK.Session.IsAuthenticated(), SolneZa.SDK.Session.GetCurrentUser().UserId, 1).ToString()
                Return CInt(owner).ToString()
            End Get
        End Property

        Private ReadOnly Property ThemeId As String
            Get
                If ViewState("ThemeId") Is Nothing Then
                    Dim id As String = Request.QueryString("themeid")
                    ViewState("ThemeId") = If(String.IsNullOrEmpty(id), Guid.NewGuid(), New Guid(id)).ToString()
                End If
                Return CStr(ViewState("ThemeId"))
            End Get
        End Property

        Private ReadOnly Property ThemeFolder As String
            Get
                Return Server.MapPath(String.Format("~/themes/{0}/{1}/", ThemeOwner, ThemeId))
            End Get
        End Property

        ''' <summary>
        ''' The theme's own files and their upload and delete boxes. They are kept beside Theme.config,
        ''' where the site serves them: Theme.GetThemeFileUrl takes a custom theme's file over the system
        ''' theme's of the same name, and the header and footer reach them through {THEMEBASEURL}.
        ''' </summary>
        Private Function ThemeFiles() As Tuple(Of String, FileUpload, SolneZa.SDK.Web.UI.CheckBox)()
            Return {Tuple.Create("Custom.css", FileUploadCustomCss, CheckBoxDeleteCustomCss),
                    Tuple.Create("CustomMvc.css", FileUploadCustomMvcCss, CheckBoxDeleteCustomMvcCss),
                    Tuple.Create("CustomMvc.js", FileUploadCustomMvcJavascript, CheckBoxDeleteCustomMvcJavascript),
                    Tuple.Create("Background.jpg", FileUploadCustomMvcBackground, CheckBoxDeleteCustomBackground)}
        End Function

        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            If IsPostBack Then Return

            Dim systemThemes As New IO.DirectoryInfo(Server.MapPath("~/themes/system"))
            DropDownListSystemTheme.Items.Clear()
            If systemThemes.Exists Then
                For Each folder As IO.DirectoryInfo In systemThemes.GetDirectories()
                    DropDownListSystemTheme.Items.Add(folder.Name)
                Next
            End If
            LabelThemeLocationDisplay.Text = String.Format("~/themes/{0}/{1}/", ThemeOwner, ThemeId)
            ' The variables the SDK replaces in the header and footer (Theme.GetCustomHtml).
            DropDownListVariables.Items.Clear()
            For Each variable As String In {"{THEMEBASEURL}", "{SYSTEMBASEURL}", "{ROLEID}", "%UserID%", "%Username%", "%FirstName%", "%LastName%", "%Email%", "%Email2%", "%RegisterDate%", "%RegisterTimestamp%"}
                DropDownListVariables.Items.Add(variable)
            Next
            For Each themeFile In ThemeFiles()
                themeFile.Item3.Visible = IO.File.Exists(IO.Path.Combine(ThemeFolder, themeFile.Item1))
            Next

            Dim configFile As String = IO.Path.Combine(ThemeFolder, "Theme.config")
            TabToolBar1.ButtonDelete.Visible = IO.File.Exists(configFile)
            If Not IO.File.Exists(configFile) Then Return

            Dim config As New SolneZa.SDK.Database.XmlField()
            config.LoadFromFile(configFile)
            DropDownListSystemTheme.SelectedValue = CStr(config.GetValue("ThemeName", "Default"))
            TextBoxName.Text = CStr(config.GetValue("Name", String.Empty))
            TextBoxPageTitle.Text = CStr(config.GetValue("ThemeTitle", String.Empty))
            TextBoxLogOutUrl.Text = CStr(config.GetValue("ThemeLogoutUrl", String.Empty))
            TextBoxHtmlHeader.Text = CStr(config.GetValue("ThemeHtmlHeader", String.Empty))
            TextBoxHtmlFooter.Text = CStr(config.GetValue("ThemeHtmlFooter", String.Empty))
            CheckBoxEnabled.Checked = CBool(config.GetValue("Enabled", True))
            CheckBoxDefaultResellerTheme.Checked = CBool(config.GetValue("DefaultResellerTheme", False))
            TextBoxConsoleBackgroundColor.Text = CStr(config.GetValue("BackgroundColor", String.Empty))
            TextBoxConsoleTextColor.Text = CStr(config.GetValue("TextColor", String.Empty))
            TextBoxTextEditorTheme.Text = CStr(config.GetValue("TextEditorTheme", String.Empty))
            CheckBoxEnableCDN.Checked = CBool(config.GetValue("EnableCDN", False))
            For Each hostNameFile As String In IO.Directory.GetFiles(ThemeFolder, "*.HostName")
                TextBoxHostName.Text = IO.Path.GetFileNameWithoutExtension(hostNameFile)
            Next
        End Sub

        ''' <summary>
        ''' Saves the theme on the tool bar's Save button, deletes it on Delete.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            Try
                Select Case e.Item.Value
                    Case "save"
                        Page.Validate()
                        If Not Page.IsValid Then Return
                        SaveTheme()
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
                    Case "delete"
                        If IO.Directory.Exists(ThemeFolder) Then IO.Directory.Delete(ThemeFolder, True)
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Deleted"))
                End Select
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub

        Private Sub SaveTheme()
            IO.Directory.CreateDirectory(ThemeFolder)
            Dim configFile As String = IO.Path.Combine(ThemeFolder, "Theme.config")
            Dim config As New SolneZa.SDK.Database.XmlField()
            If IO.File.Exists(configFile) Then config.LoadFromFile(configFile)
            config("ThemeName") = If(DropDownListSystemTheme.SelectedValue = String.Empty, "Default", DropDownListSystemTheme.SelectedValue)
            config("Name") = TextBoxName.Text
            config("ThemeTitle") = TextBoxPageTitle.Text
            config("ThemeLogoutUrl") = TextBoxLogOutUrl.Text
            config("ThemeHtmlHeader") = TextBoxHtmlHeader.Text
            config("ThemeHtmlFooter") = TextBoxHtmlFooter.Text
            config("Enabled") = CheckBoxEnabled.Checked
            config("DefaultResellerTheme") = CheckBoxDefaultResellerTheme.Checked
            ' The console colours under the names the custom script handler (216) reads; an empty box
            ' leaves its default colour.
            If TextBoxConsoleBackgroundColor.Text = String.Empty Then config.RemoveValue("BackgroundColor") Else config("BackgroundColor") = TextBoxConsoleBackgroundColor.Text
            If TextBoxConsoleTextColor.Text = String.Empty Then config.RemoveValue("TextColor") Else config("TextColor") = TextBoxConsoleTextColor.Text
            config("TextEditorTheme") = TextBoxTextEditorTheme.Text
            config("EnableCDN") = CheckBoxEnableCDN.Checked
            config.SaveToFile(configFile)

            ' The host name that selects the theme is the name of an empty file beside it.
            For Each hostNameFile As String In IO.Directory.GetFiles(ThemeFolder, "*.HostName")
                IO.File.Delete(hostNameFile)
            Next
            If TextBoxHostName.Text.Trim() <> String.Empty Then IO.File.WriteAllText(IO.Path.Combine(ThemeFolder, IO.Path.GetFileName(TextBoxHostName.Text.Trim()) & ".HostName"), String.Empty)

            ' A file whose delete box is ticked is removed; an uploaded one takes its place.
            For Each themeFile In ThemeFiles()
                Dim path As String = IO.Path.Combine(ThemeFolder, themeFile.Item1)
                If themeFile.Item3.Checked AndAlso IO.File.Exists(path) Then IO.File.Delete(path)
                If themeFile.Item2.HasFile Then themeFile.Item2.SaveAs(path)
                themeFile.Item3.Checked = False
                themeFile.Item3.Visible = IO.File.Exists(path)
            Next
        End Sub

        ''' <summary>
        ''' Makes this theme the one the control panel shows.
        ''' </summary>
        Protected Sub LinkButtonApplyAspx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkButtonApplyAspx.Click
            SolneZa.SDK.Web.Theme.SetSelectedTheme(String.Format("{0}:{1}", ThemeOwner, ThemeId))
        End Sub

    End Class
End Namespace
