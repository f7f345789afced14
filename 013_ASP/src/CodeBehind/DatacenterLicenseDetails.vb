''' <summary>
''' Code-behind of ~/Interface/Base/UserControls/DatacenterLicenseDetails.ascx (ASP.interface_base_usercontrols_datacenterlicensedetails_ascx): the datacenter licence the
''' query string names: its status, notes and download settings, saved on Save, deleted on Delete.
''' </summary>
Public Class DatacenterLicenseDetails
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManagerProxy
    Protected WithEvents TabLicenseInfo As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripLicenseDetails As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
    Protected WithEvents LabelLicense As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelLicenseDisplay As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelStatus As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListStatus As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents LabelNotes As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxNotes As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCSyncUrl As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCSyncUrl As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCDownloadServer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCDownloadServer As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCDownloadUser As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCDownloadUser As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelDCDownloadPassword As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxDCDownloadPassword As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelInformation As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PageViewLicenseInformation As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageLicenseDetails As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    Private _selectedLicense As SolneZa.SDK.Objects.DatacenterLicense

    ''' <summary>
    ''' The datacenter licence the query string names (licenseId).
    ''' </summary>
    Public Property SelectedLicense As SolneZa.SDK.Objects.DatacenterLicense
        Get
            If _selectedLicense Is Nothing Then _selectedLicense = SolneZa.SDK.Objects.DatacenterLicense.GetSelectedLicense()
            Return _selectedLicense
        End Get
        Set(value As SolneZa.SDK.Objects.DatacenterLicense)
            _selectedLicense = value
        End Set
    End Property

    Protected Overrides Sub OnInit(e As EventArgs)
        MyBase.OnInit(e)
        AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
    End Sub

    Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not IsPostBack AndAlso SelectedLicense IsNot Nothing Then LoadLicense(SelectedLicense)
    End Sub

    Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
        If SelectedLicense Is Nothing Then Return
        Try
            Select Case e.Item.Value
                Case "save"
                    ApplyLicense(SelectedLicense)
                    SelectedLicense.Save()
                Case "delete"
                    SelectedLicense.Delete()
            End Select
        Catch ex As Exception
            TabToolBar1.Message.ShowErrorMessage(ex)
        End Try
    End Sub

    Protected Sub LoadLicense(license As SolneZa.SDK.Objects.DatacenterLicense)
        DropDownListStatus.Items.Clear()
        For Each status As SolneZa.SDK.Objects.BillingStatus In [Enum].GetValues(GetType(SolneZa.SDK.Objects.BillingStatus))
            DropDownListStatus.Items.Add(New ListItem(status.ToString(), CInt(status).ToString()))
        Next
        LabelLicenseDisplay.Text = license.LicenseIdWithFormat
        DropDownListStatus.SelectedValue = CInt(license.Status).ToString()
        TextBoxNotes.Text = license.Notes
        TextBoxDCSyncUrl.Text = license.DCSyncUrl
        TextBoxDCDownloadServer.Text = license.DCDownloadServer
        TextBoxDCDownloadUser.Text = license.DCDownloadUser
    End Sub

    ''' <summary>
    ''' Copies the values shown into the licence; an empty password box keeps the stored password.
    ''' </summary>
    Protected Sub ApplyLicense(license As SolneZa.SDK.Objects.DatacenterLicense)
        license.Status = CType(CInt(DropDownListStatus.SelectedValue), SolneZa.SDK.Objects.BillingStatus)
        license.Notes = TextBoxNotes.Text
        license.DCSyncUrl = TextBoxDCSyncUrl.Text.Trim()
        license.DCDownloadServer = TextBoxDCDownloadServer.Text.Trim()
        license.DCDownloadUser = TextBoxDCDownloadUser.Text.Trim()
        If TextBoxDCDownloadPassword.Text <> String.Empty Then license.DCDownloadPassword = TextBoxDCDownloadPassword.Text
    End Sub

End Class
