''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GamePermissions.ascx (ASP.interface_gamehosting_usercontrols_gamepermissions_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GamePermissions
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents LabelLivePlayerStats As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLivePlayerStatsSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLivePlayerStatsResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLivePlayerStatsResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLivePlayerStatsUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelLiveCpuStats As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLiveCpuStatsSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLiveCpuStatsResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLiveCpuStatsResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelRepairOptions As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxRepairOptionsSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRepairOptionsResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRepairOptionsResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRepairOptionsUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelBukGet As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxBukGetSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxBukGetResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxBukGetResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxBukGetUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents PermissionsTable As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents LabelModManager As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxModManagerSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxModManagerResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxModManagerResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxModManagerUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelMapPacks As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxMapPacksSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxMapPacksResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelReinstall As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxReinstallSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReinstallResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReinstallResellerOverrides As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxReinstallUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelScheduledReinstall As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxScheduledReinstallSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledReinstallResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFastDownloadSyncResellerOverrides As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFastDownloadSyncUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPlayerStats As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxPlayerStatsSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPlayerStatsResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPlayerStatsResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPlayerStatsUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCPUStats As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLiveBandwidthStatsResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLiveBandwidthStatsResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLiveBandwidthStatsUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelRepair As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxRepairSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRepairResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRepairResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRepairUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGoogleDriveResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGoogleDriveResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGoogleDriveUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelFtpAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxFtpSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFtpResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFtpResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFtpUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRConClientUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelFileManagerAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxFileManagerSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFileManagerResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFileManagerResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFileManagerUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelGoogleDriveAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxGoogleDriveSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerTextConsoleUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelLogViewerServiceActivity As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLogViewerServiceActivitySubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerServiceActivityResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerServiceActivityResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerServiceActivityUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelWebConsole As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxWebConsoleSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWebConsoleResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelLogViewer As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLogViewerSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelLogViewerTextConsole As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLogViewerTextConsoleSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerTextConsoleResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLogViewerTextConsoleResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWebConsoleResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWebConsoleUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCmdLineChanger As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxCmdLineChangerSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCmdLineChangerResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCmdLineChangerResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCmdLineChangerUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelCmdLineBuilder As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxCmdLineBuilderSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCmdLineBuilderResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCmdLineBuilderResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxCmdLineBuilderUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelUpdates As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxUpdatesSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUpdatesResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUpdatesResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxUpdatesUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledGameSwitcherSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledGameSwitcherResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledGameSwitcherResellerOverrides As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledGameSwitcherUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelScheduledRestart As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxScheduledRestartSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledRestartResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledRestartResellerOverrides As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledRestartUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxMapPacksResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxMapPacksUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelSteamUpdate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxSteamUpdateSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSteamUpdateResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSteamUpdateResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxSteamUpdateUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelWorkshop As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLiveCpuStatsUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelLiveMemoryStats As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLiveMemoryStatsSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLiveMemoryStatsResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLiveMemoryStatsResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxLiveMemoryStatsUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelLiveBandwidthStats As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxLiveBandwidthStatsSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxWorkshopUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPunkbusterUpdate As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxPunkbusterUpdateSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPunkbusterUpdateResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPunkbusterUpdateResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxPunkbusterUpdateUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelScheduledScript As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxScheduledScriptSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledScriptResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledScriptResellerOverrides As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxScheduledScriptUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelFastDownloadSync As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxFastDownloadSyncSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxFastDownloadSyncResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelConfigFiles As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxConfigFilesSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxConfigFilesResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxConfigFilesResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxConfigFilesUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelRConClient As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxRConClientSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRConClientResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxRConClientResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGeneralAccessResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGeneralAccessResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxGeneralAccessUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelStartStop As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxStartStopSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxStartStopResellerAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxStartStopResellerOverride As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents CheckBoxStartStopUserAccess As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelExplain As SolneZa.SDK.Web.UI.Label
    Protected WithEvents PExplain As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents LabelPermission As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelSubAdminAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelResellerAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelResellerOverride As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelUserAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents LabelGeneralAccess As SolneZa.SDK.Web.UI.Label
    Protected WithEvents CheckBoxGeneralAccessSubAdminAccess As SolneZa.SDK.Web.UI.CheckBox

    Public Property SubUserMode As Boolean


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not IsPostBack AndAlso SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame() IsNot Nothing Then
            LoadPermissions(SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId)
        End If
    End Sub

    ''' <summary>Ticks each row's boxes from the game's permission under the row's PermissionKey.</summary>
    Public Sub LoadPermissions(ByVal gameId As Integer)
        For Each row As System.Web.UI.HtmlControls.HtmlTableRow In PermissionsTable.Rows
            Dim key As String = row.Attributes("PermissionKey")
            If String.IsNullOrEmpty(key) Then Continue For
            Dim permission As New SolneZa.GameHosting.SDK.Objects.GamePermission(gameId, key)
            SetChecked(row, "SubAdminAccess", permission.SubAdminAccess)
            SetChecked(row, "ResellerAccess", permission.ResellerAccess)
            SetChecked(row, "ResellerOverride", permission.ResellerOverride)
            SetChecked(row, "UserAccess", permission.UserAccess)
        Next
    End Sub

    ''' <summary>Saves each row's boxes as the game's permission under the row's PermissionKey.</summary>
    Public Sub SavePermissions(ByVal gameId As Integer)
        For Each row As System.Web.UI.HtmlControls.HtmlTableRow In PermissionsTable.Rows
            Dim key As String = row.Attributes("PermissionKey")
            If String.IsNullOrEmpty(key) Then Continue For
            Dim permission As New SolneZa.GameHosting.SDK.Objects.GamePermission(gameId, key)
            permission.SubAdminAccess = IsChecked(row, "SubAdminAccess")
            permission.ResellerAccess = IsChecked(row, "ResellerAccess")
            permission.ResellerOverride = IsChecked(row, "ResellerOverride")
            permission.UserAccess = IsChecked(row, "UserAccess")
            permission.Save()
        Next
    End Sub

    ''' <summary>The row's check box for one access column; a few are named "...ResellerOverrides".</summary>
    Private Shared Function FindCheckBox(ByVal parent As Control, ByVal column As String) As System.Web.UI.WebControls.CheckBox
        For Each child As Control In parent.Controls
            Dim box As System.Web.UI.WebControls.CheckBox = TryCast(child, System.Web.UI.WebControls.CheckBox)
            If box IsNot Nothing AndAlso box.ID IsNot Nothing AndAlso (box.ID.EndsWith(column) OrElse box.ID.EndsWith(column & "s")) Then Return box
            Dim found As System.Web.UI.WebControls.CheckBox = FindCheckBox(child, column)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Sub SetChecked(ByVal row As Control, ByVal column As String, ByVal value As Boolean)
        Dim box As System.Web.UI.WebControls.CheckBox = FindCheckBox(row, column)
        If box IsNot Nothing Then box.Checked = value
    End Sub

    Private Shared Function IsChecked(ByVal row As Control, ByVal column As String) As Boolean
        Dim box As System.Web.UI.WebControls.CheckBox = FindCheckBox(row, column)
        Return box IsNot Nothing AndAlso box.Checked
    End Function

End Class
