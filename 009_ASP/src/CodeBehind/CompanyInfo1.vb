Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/CompanyInfo.ascx (ASP.interface_base_usercontrols_companyinfo_ascx): the controls its compiled class assigns, and the
    ''' page's logic: the company information of the user's owner shown and saved from the tool bar.
    ''' </summary>
    Public Class CompanyInfo1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabCompanyInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripCompanyInfo As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelCompanyName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCompanyEmail As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyEmail As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorCompanyEmailValid As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelCompanyUrl As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorCompanyUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelCompanyLogo As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompanyLogo As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RegularExpressionValidatorCompanyLogo As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelControlPanelUrl As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxControlPanelUrl As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorControlPanelUrl As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents RegularExpressionValidatorControlPanelUrl As SolneZa.SDK.Web.UI.RegularExpressionValidator
        Protected WithEvents LabelSignature As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelEmailHeader As SolneZa.SDK.Web.UI.Label
        Protected WithEvents RadPanelBarSignature As Telerik.Web.UI.RadPanelBar
        Protected WithEvents RadPanelBarEmailHeader As Telerik.Web.UI.RadPanelBar
        Protected WithEvents PageViewCompanyInfo As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageCompanyInfo As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf TabToolBar1_ButtonClick
            TabToolBar1.ButtonDelete.Visible = False
            If IsPostBack Then Return

            Dim info As New SolneZa.SDK.Mail.CompanyInfo()
            TextBoxCompanyName.Text = info.CompanyName
            TextBoxCompanyEmail.Text = info.CompanyEmail
            TextBoxCompanyUrl.Text = info.CompanyUrl
            TextBoxCompanyLogo.Text = info.CompanyLogo
            TextBoxControlPanelUrl.Text = info.ControlPanelUrl
            SetText(RadPanelBarSignature, "RadEditorSignature", info.SignatureHtml)
            SetText(RadPanelBarSignature, "TextBoxSignature", info.SignatureText)
            SetText(RadPanelBarEmailHeader, "RadEditorEmailHeader", info.HeaderHtml)
            SetText(RadPanelBarEmailHeader, "TextBoxEmailHeader", info.HeaderText)
        End Sub

        ''' <summary>
        ''' Saves the company information on the tool bar's Save button.
        ''' </summary>
        Protected Sub TabToolBar1_ButtonClick(ByVal sender As Object, ByVal e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Dim message = TabToolBar1.Message
            Page.Validate()
            If Not Page.IsValid Then Return

            Try
                Dim info As New SolneZa.SDK.Mail.CompanyInfo()
                info.CompanyName = TextBoxCompanyName.Text
                info.CompanyEmail = TextBoxCompanyEmail.Text
                info.CompanyUrl = TextBoxCompanyUrl.Text
                info.CompanyLogo = TextBoxCompanyLogo.Text
                info.ControlPanelUrl = TextBoxControlPanelUrl.Text
                info.SignatureHtml = GetText(RadPanelBarSignature, "RadEditorSignature", info.SignatureHtml)
                info.SignatureText = GetText(RadPanelBarSignature, "TextBoxSignature", info.SignatureText)
                info.HeaderHtml = GetText(RadPanelBarEmailHeader, "RadEditorEmailHeader", info.HeaderHtml)
                info.HeaderText = GetText(RadPanelBarEmailHeader, "TextBoxEmailHeader", info.HeaderText)
                info.Save()
                message.ShowMessage(GetLocalResourceMessage("Message_Saved"))
            Catch ex As Exception
                message.ShowErrorMessage(ex)
            End Try
        End Sub

        ''' <summary>
        ''' The signature and header editors sit in the panel bars' item templates.
        ''' </summary>
        Private Shared Sub SetText(ByVal panelBar As Control, ByVal id As String, ByVal value As String)
            Dim ctrl = SolneZa.SDK.Web.Utility.FindControlById(panelBar, id)
            If TypeOf ctrl Is Telerik.Web.UI.RadEditor Then
                CType(ctrl, Telerik.Web.UI.RadEditor).Content = value
            ElseIf TypeOf ctrl Is System.Web.UI.WebControls.TextBox Then
                CType(ctrl, System.Web.UI.WebControls.TextBox).Text = value
            End If
        End Sub

        Private Shared Function GetText(ByVal panelBar As Control, ByVal id As String, ByVal value As String) As String
            Dim ctrl = SolneZa.SDK.Web.Utility.FindControlById(panelBar, id)
            If TypeOf ctrl Is Telerik.Web.UI.RadEditor Then Return CType(ctrl, Telerik.Web.UI.RadEditor).Content
            If TypeOf ctrl Is System.Web.UI.WebControls.TextBox Then Return CType(ctrl, System.Web.UI.WebControls.TextBox).Text
            Return value
        End Function

    End Class
End Namespace
