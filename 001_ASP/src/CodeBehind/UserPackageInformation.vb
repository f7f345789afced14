Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserPackageInformation.ascx (markup in 157): the
    ''' selected user package's name and status, its record information saved with the Save button,
    ''' its summary and its actions.
    ''' </summary>
    Public Class UserPackageInformation
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadTabStripPackageHome As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabPackageInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabPackageSummary As Telerik.Web.UI.RadTab
        Protected WithEvents TabPackageActions As Telerik.Web.UI.RadTab
        Protected WithEvents RadMultiPagePackageHome As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PageViewPackageInfo As Telerik.Web.UI.RadPageView
        Protected WithEvents LabelUserPackageStatusDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderRecordInformation As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents ButtonSavePackage As SolneZa.SDK.Web.UI.Button
        Protected WithEvents Message1 As SolneZa.SDK.Web.UI.Message
        Protected WithEvents PageViewPackageSummary As Telerik.Web.UI.RadPageView
        Protected WithEvents PlaceHolderSummary As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents PageViewPackageActions As Telerik.Web.UI.RadPageView
        Protected WithEvents PanelActions As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents PlaceHolderActions As SolneZa.SDK.Web.UI.PlaceHolder

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            PlaceHolderSummary.Controls.Add(LoadControl("~/Interface/GameHosting/UserControls/UserPackageSummary.ascx"))
            PlaceHolderActions.Controls.Add(LoadControl("~/Interface/Base/UserControls/UserPackageActions.ascx"))
            Try
                Dim selected As UserPackage = UserPackage.GetSelectedUserPackage()
                ' The tab's text names the package: "$[UserPackage.PackageName]".
                TabPackageInfo.Text = TabPackageInfo.Text.Replace("$[UserPackage.PackageName]", HttpUtility.HtmlEncode(selected.PackageName))
                If IsPostBack Then Return
                LabelUserPackageStatusDisplay.Text = selected.Status.ToString()
                RecordInformation1.LoadRecord(selected)
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
                PanelContainer.Enabled = False
            End Try
        End Sub

        Private Sub ButtonSavePackage_Click(sender As Object, e As EventArgs) Handles ButtonSavePackage.Click
            Try
                Dim selected As UserPackage = UserPackage.GetSelectedUserPackage()
                RecordInformation1.SaveRecord(selected)
                Message1.ShowMessage(If(selected.Save(), SolneZa.SDK.Resources.Objects.UserPackage.Message_Saved, SolneZa.SDK.Resources.Objects.UserPackage.Message_SaveError))
            Catch ex As Exception
                Message1.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
