Imports SolneZa.SDK.Web.References.ServerUtilities

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/About.aspx (ASP.interface_base_about_aspx): shows the licence the
    ''' master server's monitor holds (GetLicenseInfo) and hands a new key to the monitor to verify and
    ''' save (VerifyLicense); the monitor's own licence checks decide.
    ''' </summary>
    Public Class About
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
        Protected WithEvents TabLicenseInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripAbout As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents LabelKey As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelKeyDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxKey As SolneZa.SDK.Web.UI.MaskedTextBox
        Protected WithEvents LabelLicensedTo As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxLabelLicensedTo As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents RequiredFieldValidatorLicensedTo As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TextBoxLabelLicensedToCompany As SolneZa.SDK.Web.UI.TextBoxLabel
        Protected WithEvents RequiredFieldValidatorLicensedToCompany As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents ButtonSaveLicense As SolneZa.SDK.Web.UI.Button
        Protected WithEvents PlaceHolderSave As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelLicenseType As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicenseTypeDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedRemotes As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedRemotesDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRLicensedRemoteServers As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLicensedUserRemotes As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedUserRemotesDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDedicatedServers As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelDedicatedServersDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DivDedicatedServers As System.Web.UI.HtmlControls.HtmlGenericControl
        Protected WithEvents TRLicensedUserRemotes As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLicensedPackages As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLicensedPackagesDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRLicensePackages As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelApiKey As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelApiKeyDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TRApiKey As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelLastUpdate As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelLastUpdateDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PageViewLicenseInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageAbout As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

        Private ReadOnly Property ServerUtilities As ServerUtilities
            Get
                Return SolneZa.SDK.Objects.Server.GetServerFromCache(SolneZa.SDK.MonitorConfiguration.MasterServerId).ServerUtilitiesService
            End Get
        End Property

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Try
                ShowLicense(ServerUtilities.GetLicenseInfo())
            Catch ex As Exception
                ShowLicense(Nothing)
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Shows the licence; without one (or a demo) the key and owner can be entered.
        ''' </summary>
        Protected Sub ShowLicense(info As LicenseInfo)
            TabLicenseInfo.Visible = True
            Dim canEnter As Boolean = info Is Nothing OrElse info.IsDemo OrElse String.IsNullOrEmpty(info.LicenseKey)
            TextBoxKey.Visible = canEnter
            LabelKeyDisplay.Visible = Not canEnter
            PlaceHolderSave.Visible = canEnter
            If info Is Nothing Then Return
            LabelKeyDisplay.Text = HttpUtility.HtmlEncode(info.LicenseKey)
            TextBoxLabelLicensedTo.Text = info.LicenseName
            TextBoxLabelLicensedToCompany.Text = info.LicenseCompany
            LabelLicenseTypeDisplay.Text = HttpUtility.HtmlEncode(If(info.IsDemo, info.LicensedVersion & " " & info.DemoExpires, info.LicensedVersion))
            LabelLicensedRemotesDisplay.Text = info.RemoteServers.ToString()
            LabelLicensedUserRemotesDisplay.Text = info.UserRemoteServers.ToString()
            TRLicensedUserRemotes.Visible = info.UserRemoteServers > 0
            If info.DedicatedServers IsNot Nothing AndAlso info.DedicatedServers.Length > 0 Then
                LabelDedicatedServersDisplay.Text = String.Join(", ", info.DedicatedServers)
                DivDedicatedServers.Visible = True
            End If
            If info.DedicatedPackages IsNot Nothing AndAlso info.DedicatedPackages.Length > 0 Then
                LabelLicensedPackagesDisplay.Text = String.Join(", ", info.DedicatedPackages)
                TRLicensePackages.Visible = True
            End If
            LabelApiKeyDisplay.Text = HttpUtility.HtmlEncode(info.ApiKey)
            TRApiKey.Visible = Not String.IsNullOrEmpty(info.ApiKey)
            LabelLastUpdateDisplay.Text = info.LastUpdate.ToString()
        End Sub

        Private Sub ButtonSaveLicense_Click(sender As Object, e As EventArgs) Handles ButtonSaveLicense.Click
            Page.Validate("SaveLicense")
            If Not Page.IsValid Then Return
            Try
                ShowLicense(ServerUtilities.VerifyLicense(TextBoxKey.Text, TextBoxLabelLicensedTo.Text, TextBoxLabelLicensedToCompany.Text, True))
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
