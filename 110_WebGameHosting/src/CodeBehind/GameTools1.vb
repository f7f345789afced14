''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameTools.ascx (ASP.interface_gamehosting_usercontrols_gametools_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameTools1
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabTools As Telerik.Web.UI.RadTab
    Protected WithEvents RadTabStripTools As Telerik.Web.UI.RadTabStrip
    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents LabelSchedule As SolneZa.SDK.Web.UI.Label
    Protected WithEvents RadioButtonExecuteNow As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents RadioButtonExecuteTime As SolneZa.SDK.Web.UI.RadioButton
    Protected WithEvents LabelExecuteTime As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DateTimeExecuteTime As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents TRExecuteTime As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents LabelTool As SolneZa.SDK.Web.UI.Label
    Protected WithEvents DropDownListTool As SolneZa.SDK.Web.UI.DropDownList
    Protected WithEvents PlaceHolderDynamic As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ProcessRestartServices1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolder1 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ProcessBatchUpdate1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolder2 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ProcessBatchCreate1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolder3 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ProcessBatchDelete1 As Web.GameHosting.ProcessBatchDelete
    Protected WithEvents PlaceHolder5 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ProcessBatchSteamUpdate1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolder6 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ProcessSteamGameDownloader1 As Web.GameHosting.ProcessSteamGameDownloader
    Protected WithEvents PlaceHolder7 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents ProcessBatchModInstall1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents PlaceHolder8 As SolneZa.SDK.Web.UI.PlaceHolder
    Protected WithEvents PanelToolsContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PageViewTools As Telerik.Web.UI.RadPageView
    Protected WithEvents RadMultiPageTools As Telerik.Web.UI.RadMultiPage
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    ''' <summary>
    ''' Shows the chosen tool's process control: the tool list's values name the place holders
    ''' (PlaceHolder1 holds the restart, PlaceHolder2 the batch update, and so on); the time row
    ''' shows when the tool runs at a set time.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        For Each holder As Control In New Control() {PlaceHolder1, PlaceHolder2, PlaceHolder3, PlaceHolder5, PlaceHolder6, PlaceHolder7, PlaceHolder8}
            holder.Visible = holder.ID = "PlaceHolder" & DropDownListTool.SelectedValue
        Next
        TRExecuteTime.Visible = RadioButtonExecuteTime.Checked
    End Sub

End Class
