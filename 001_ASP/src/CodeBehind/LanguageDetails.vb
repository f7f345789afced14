Imports System.Globalization
Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/LanguageDetails.ascx (markup in 058):
    ''' a language of the control panel shown with its culture's formats, added (picked from the
    ''' cultures .NET knows) and saved from the tool bar.
    ''' </summary>
    Public Class LanguageDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadTabStripLanguageDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabLanguageInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents RadMultiPageLanguageDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PageViewLanguageInfo As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents DropDownListLanguages As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents CheckBoxDefault As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelNumberFormat As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelNumberDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTimeFormat As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelTimeDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelShortDateFormat As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelShortDateDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLongDateFormat As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLongDateDisplay As SolneZa.SDK.Web.UI.Label

        ''' <summary>
        ''' The language the langid query names; a new one has none.
        ''' </summary>
        Private ReadOnly Property LanguageId As String
            Get
                Return Request.QueryString("langid")
            End Get
        End Property

        Private ReadOnly Property ToolBarMessage As SolneZa.SDK.Web.UI.Message
            Get
                Return TabToolBar1.Message
            End Get
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            If IsPostBack Then Return

            Dim isNew As Boolean = String.IsNullOrEmpty(LanguageId)
            DropDownListLanguages.Visible = isNew
            TabToolBar1.ButtonDelete.Visible = Not isNew
            If isNew Then
                DropDownListLanguages.DataSource = CultureInfo.GetCultures(CultureTypes.SpecificCultures).OrderBy(Function(c) c.NativeName).ToList()
                DropDownListLanguages.DataBind()
                ShowCulture(DropDownListLanguages.SelectedValue)
                TextBoxName.Text = New CultureInfo(DropDownListLanguages.SelectedValue).NativeName
            Else
                Dim language As New Language(LanguageId)
                TextBoxName.Text = language.Name
                CheckBoxDefault.Checked = language.IsDefault
                ShowCulture(language.LanguageId)
            End If
        End Sub

        Protected Sub DropDownListLanguages_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DropDownListLanguages.SelectedIndexChanged
            ShowCulture(DropDownListLanguages.SelectedValue)
            TextBoxName.Text = New CultureInfo(DropDownListLanguages.SelectedValue).NativeName
        End Sub

        ''' <summary>
        ''' The language's id and the formats its culture writes numbers and dates in.
        ''' </summary>
        Private Sub ShowCulture(ByVal name As String)
            Dim culture As New CultureInfo(name)
            Dim sample As New DateTime(2026, 12, 31, 13, 45, 0)
            LabelIdDisplay.Text = culture.Name
            LabelNumberDisplay.Text = (1234567.89).ToString("N", culture)
            LabelTimeDisplay.Text = sample.ToString("T", culture)
            LabelShortDateDisplay.Text = sample.ToString("d", culture)
            LabelLongDateDisplay.Text = sample.ToString("D", culture)
        End Sub

        ''' <summary>
        ''' Saves the language (a new one under the culture picked) or deletes it, from the tool bar.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            Try
                Select Case e.Item.Value
                    Case "save"
                        Dim language As Language
                        If String.IsNullOrEmpty(LanguageId) Then
                            language = New Language() With {.LanguageId = DropDownListLanguages.SelectedValue}
                        Else
                            language = New Language(LanguageId)
                        End If
                        language.Name = TextBoxName.Text
                        language.IsDefault = CheckBoxDefault.Checked
                        language.Save()
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Saved"))
                    Case "delete"
                        Call New Language(LanguageId).Delete()
                        ToolBarMessage.ShowMessage(GetLocalResourceMessage("Message_Deleted"))
                End Select
            Catch ex As Exception
                ToolBarMessage.ShowErrorMessage(ex)
            End Try
        End Sub

    End Class
End Namespace
