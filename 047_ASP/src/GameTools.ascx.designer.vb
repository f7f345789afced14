Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_gametools_ascx
    Inherits Global.Web.GameHosting.GameTools1

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameTools.ascx"
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function BuildLiteralHeaderStart() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<div>" & vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlTabTools() As Global.Telerik.Web.UI.RadTab
        Dim tab As New Global.Telerik.Web.UI.RadTab()
        TabTools = tab
        tab.ApplyStyleSheetSkin(Me.Page)
        tab.Text = "Game Tools"
        tab.PageViewID = "PageViewTools"
        CType(tab, IAttributeAccessor).SetAttribute("ID", "TabTools")
        tab.Visible = False
        Return tab
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildTabsRadTabStripTools(ByVal tabs As Global.Telerik.Web.UI.RadTabCollection)
        Dim tab As Global.Telerik.Web.UI.RadTab = BuildControlTabTools()
        tabs.Add(tab)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildControlRadTabStripTools() As Global.Telerik.Web.UI.RadTabStrip
        Dim tabStrip As New Global.Telerik.Web.UI.RadTabStrip()
        RadTabStripTools = tabStrip
        tabStrip.SkinID = "RadTabStrip"
        tabStrip.ApplyStyleSheetSkin(Me.Page)
        tabStrip.ID = "RadTabStripTools"
        tabStrip.MultiPageID = "RadMultiPageTools"
        tabStrip.SelectedIndex = 0
        BuildTabsRadTabStripTools(tabStrip.Tabs)
        Return tabStrip
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforeToolBar() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlTabToolBar1() As interface_base_usercontrols_tabtoolbar_ascx
        Dim toolBar As New interface_base_usercontrols_tabtoolbar_ascx()
        TabToolBar1 = toolBar
        toolBar.InitializeAsUserControl(Me.Page)
        toolBar.ID = "TabToolBar1"
        Return toolBar
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralHeaderEnd() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePageView() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforeToolsContainer() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralTableStart() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabelSchedule() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelSchedule = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelSchedule"
        label.EnableViewState = False
        label.Text = "Execute:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterLabelSchedule() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlRadioButtonExecuteNow() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radioButton As New Global.SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonExecuteNow = radioButton
        radioButton.SkinID = "RadioButton"
        radioButton.ApplyStyleSheetSkin(Me.Page)
        radioButton.ID = "RadioButtonExecuteNow"
        radioButton.Checked = True
        radioButton.GroupName = "CreateSchedule"
        radioButton.Text = "Now"
        radioButton.AutoPostBack = True
        Return radioButton
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBetweenRadioButtons() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlRadioButtonExecuteTime() As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim radioButton As New Global.SolneZa.SDK.Web.UI.RadioButton()
        RadioButtonExecuteTime = radioButton
        radioButton.SkinID = "RadioButton"
        radioButton.ApplyStyleSheetSkin(Me.Page)
        radioButton.ID = "RadioButtonExecuteTime"
        radioButton.GroupName = "CreateSchedule"
        radioButton.Text = "At the specified time"
        radioButton.AutoPostBack = True
        Return radioButton
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterRadioButtons() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforeLabelExecuteTime() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabelExecuteTime() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelExecuteTime = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelExecuteTime"
        label.EnableViewState = False
        label.Text = "Execute Time:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterLabelExecuteTime() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildCellExecuteTimeName() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldName")
        Dim literalBefore As LiteralControl = BuildLiteralBeforeLabelExecuteTime()
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        label = BuildControlLabelExecuteTime()
        parser.AddParsedSubObject(label)
        literalAfter = BuildLiteralAfterLabelExecuteTime()
        parser.AddParsedSubObject(literalAfter)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforeDateTimeExecuteTime() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlDateTimeExecuteTime() As interface_base_usercontrols_objectselection_datetime_ascx
        Dim picker As New interface_base_usercontrols_objectselection_datetime_ascx()
        DateTimeExecuteTime = picker
        picker.InitializeAsUserControl(Me.Page)
        picker.ID = "DateTimeExecuteTime"
        Return picker
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterDateTimeExecuteTime() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildCellExecuteTimeValue() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "FieldValue")
        Dim literalBefore As LiteralControl = BuildLiteralBeforeDateTimeExecuteTime()
        Dim picker As interface_base_usercontrols_objectselection_datetime_ascx
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literalBefore)
        picker = BuildControlDateTimeExecuteTime()
        parser.AddParsedSubObject(picker)
        literalAfter = BuildLiteralAfterDateTimeExecuteTime()
        parser.AddParsedSubObject(literalAfter)
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildCellsTRExecuteTime(ByVal cells As HtmlTableCellCollection)
        Dim nameCell As HtmlTableCell = BuildCellExecuteTimeName()
        cells.Add(nameCell)
        Dim valueCell As HtmlTableCell = BuildCellExecuteTimeValue()
        cells.Add(valueCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildControlTRExecuteTime() As HtmlTableRow
        Dim row As New HtmlTableRow()
        TRExecuteTime = row
        row.ID = "TRExecuteTime"
        row.Visible = False
        BuildCellsTRExecuteTime(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforeLabelTool() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""FieldName"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabelTool() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelTool = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelTool"
        label.Text = "Tool:"
        label.EnableViewState = False
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterLabelTool() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""FieldValue"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemEmpty() As ListItem
        Dim item As New ListItem()
        item.Text = ""
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemBatchUpdate() As ListItem
        Dim item As New ListItem()
        item.Text = "Batch update"
        item.Value = "2"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemBatchCreate() As ListItem
        Dim item As New ListItem()
        item.Text = "Batch create"
        item.Value = "3"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemBatchDelete() As ListItem
        Dim item As New ListItem()
        item.Text = "Batch delete"
        item.Value = "5"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemBatchModInstall() As ListItem
        Dim item As New ListItem()
        item.Text = "Batch mod install"
        item.Value = "8"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemSteamUpdateFile() As ListItem
        Dim item As New ListItem()
        item.Text = "Create Steam update file"
        item.Value = "6"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemSteamGameDownloader() As ListItem
        Dim item As New ListItem()
        item.Text = "Steam game downloader"
        item.Value = "7"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemRestartServices() As ListItem
        Dim item As New ListItem()
        item.Text = "Stop/start/restart services"
        item.Value = "1"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildItemRepairAccounts() As ListItem
        Dim item As New ListItem()
        item.Text = "Verify/repair game accounts"
        item.Value = "4"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildItemsDropDownListTool(ByVal items As ListItemCollection)
        Dim emptyItem As ListItem = BuildItemEmpty()
        items.Add(emptyItem)
        Dim batchUpdateItem As ListItem = BuildItemBatchUpdate()
        items.Add(batchUpdateItem)
        Dim batchCreateItem As ListItem = BuildItemBatchCreate()
        items.Add(batchCreateItem)
        Dim batchDeleteItem As ListItem = BuildItemBatchDelete()
        items.Add(batchDeleteItem)
        Dim batchModInstallItem As ListItem = BuildItemBatchModInstall()
        items.Add(batchModInstallItem)
        Dim steamUpdateFileItem As ListItem = BuildItemSteamUpdateFile()
        items.Add(steamUpdateFileItem)
        Dim steamGameDownloaderItem As ListItem = BuildItemSteamGameDownloader()
        items.Add(steamGameDownloaderItem)
        Dim restartServicesItem As ListItem = BuildItemRestartServices()
        items.Add(restartServicesItem)
        Dim repairAccountsItem As ListItem = BuildItemRepairAccounts()
        items.Add(repairAccountsItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildControlDropDownListTool() As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim dropDownList As New Global.SolneZa.SDK.Web.UI.DropDownList()
        DropDownListTool = dropDownList
        dropDownList.SkinID = "DropDownList"
        dropDownList.ApplyStyleSheetSkin(Me.Page)
        dropDownList.ID = "DropDownListTool"
        dropDownList.AutoPostBack = True
        BuildItemsDropDownListTool(dropDownList.Items)
        Return dropDownList
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterDropDownListTool() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolderDynamic() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolderDynamic = placeHolder
        placeHolder.ID = "PlaceHolderDynamic"
        placeHolder.EnableViewState = False
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePlaceHolder1() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlProcessRestartServices1() As interface_gamehosting_usercontrols_processrestartservices_ascx
        Dim process As New interface_gamehosting_usercontrols_processrestartservices_ascx()
        ProcessRestartServices1 = process
        process.InitializeAsUserControl(Me.Page)
        process.ID = "ProcessRestartServices1"
        Return process
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolder1() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder1 = placeHolder
        placeHolder.ID = "PlaceHolder1"
        placeHolder.Visible = False
        Dim process As interface_gamehosting_usercontrols_processrestartservices_ascx = BuildControlProcessRestartServices1()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(process)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePlaceHolder2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlProcessBatchUpdate1() As interface_gamehosting_usercontrols_processbatchupdate_ascx
        Dim process As New interface_gamehosting_usercontrols_processbatchupdate_ascx()
        ProcessBatchUpdate1 = process
        process.InitializeAsUserControl(Me.Page)
        process.ID = "ProcessBatchUpdate1"
        Return process
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolder2() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder2 = placeHolder
        placeHolder.ID = "PlaceHolder2"
        placeHolder.Visible = False
        Dim process As interface_gamehosting_usercontrols_processbatchupdate_ascx = BuildControlProcessBatchUpdate1()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(process)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePlaceHolder3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlProcessBatchCreate1() As interface_gamehosting_usercontrols_processbatchcreate_ascx
        Dim process As New interface_gamehosting_usercontrols_processbatchcreate_ascx()
        ProcessBatchCreate1 = process
        process.InitializeAsUserControl(Me.Page)
        process.ID = "ProcessBatchCreate1"
        Return process
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolder3() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder3 = placeHolder
        placeHolder.ID = "PlaceHolder3"
        placeHolder.Visible = False
        Dim process As interface_gamehosting_usercontrols_processbatchcreate_ascx = BuildControlProcessBatchCreate1()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(process)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePlaceHolder5() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlProcessBatchDelete1() As interface_gamehosting_usercontrols_processbatchdelete_ascx
        Dim process As New interface_gamehosting_usercontrols_processbatchdelete_ascx()
        ProcessBatchDelete1 = process
        process.InitializeAsUserControl(Me.Page)
        process.ID = "ProcessBatchDelete1"
        Return process
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolder5() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder5 = placeHolder
        placeHolder.ID = "PlaceHolder5"
        placeHolder.Visible = False
        Dim process As interface_gamehosting_usercontrols_processbatchdelete_ascx = BuildControlProcessBatchDelete1()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(process)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePlaceHolder6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlProcessBatchSteamUpdate1() As interface_gamehosting_usercontrols_processbatchsteamupdate_ascx
        Dim process As New interface_gamehosting_usercontrols_processbatchsteamupdate_ascx()
        ProcessBatchSteamUpdate1 = process
        process.InitializeAsUserControl(Me.Page)
        process.ID = "ProcessBatchSteamUpdate1"
        Return process
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolder6() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder6 = placeHolder
        placeHolder.ID = "PlaceHolder6"
        placeHolder.Visible = False
        Dim process As interface_gamehosting_usercontrols_processbatchsteamupdate_ascx = BuildControlProcessBatchSteamUpdate1()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(process)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePlaceHolder7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlProcessSteamGameDownloader1() As interface_gamehosting_usercontrols_processsteamgamedownloader_ascx
        Dim process As New interface_gamehosting_usercontrols_processsteamgamedownloader_ascx()
        ProcessSteamGameDownloader1 = process
        process.InitializeAsUserControl(Me.Page)
        process.ID = "ProcessSteamGameDownloader1"
        Return process
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolder7() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder7 = placeHolder
        placeHolder.ID = "PlaceHolder7"
        placeHolder.Visible = False
        Dim process As interface_gamehosting_usercontrols_processsteamgamedownloader_ascx = BuildControlProcessSteamGameDownloader1()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(process)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralBeforePlaceHolder8() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlProcessBatchModInstall1() As interface_gamehosting_usercontrols_processbatchmodinstall_ascx
        Dim process As New interface_gamehosting_usercontrols_processbatchmodinstall_ascx()
        ProcessBatchModInstall1 = process
        process.InitializeAsUserControl(Me.Page)
        process.ID = "ProcessBatchModInstall1"
        Return process
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPlaceHolder8() As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim placeHolder As New Global.SolneZa.SDK.Web.UI.PlaceHolder()
        PlaceHolder8 = placeHolder
        placeHolder.ID = "PlaceHolder8"
        placeHolder.Visible = False
        Dim process As interface_gamehosting_usercontrols_processbatchmodinstall_ascx = BuildControlProcessBatchModInstall1()
        Dim parser As IParserAccessor = placeHolder
        parser.AddParsedSubObject(process)
        Return placeHolder
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralTableEnd() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPanelToolsContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelToolsContainer = panel
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelToolsContainer"
        Dim tableStart As LiteralControl = BuildLiteralTableStart()
        Dim labelToolControl As Global.SolneZa.SDK.Web.UI.Label
        Dim afterLabelTool As LiteralControl
        Dim dropDownList As Global.SolneZa.SDK.Web.UI.DropDownList
        Dim afterDropDownList As LiteralControl
        Dim placeHolderDynamicControl As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforePlaceHolder1 As LiteralControl
        Dim placeHolder1Control As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforePlaceHolder2 As LiteralControl
        Dim placeHolder2Control As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforePlaceHolder3 As LiteralControl
        Dim labelScheduleControl As Global.SolneZa.SDK.Web.UI.Label
        Dim placeHolder3Control As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforePlaceHolder5 As LiteralControl
        Dim placeHolder5Control As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforePlaceHolder6 As LiteralControl
        Dim placeHolder6Control As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforePlaceHolder7 As LiteralControl
        Dim placeHolder7Control As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim beforePlaceHolder8 As LiteralControl
        Dim placeHolder8Control As Global.SolneZa.SDK.Web.UI.PlaceHolder
        Dim tableEnd, afterLabelSchedule As LiteralControl
        Dim executeNow As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim betweenRadioButtons As LiteralControl
        Dim executeTime As Global.SolneZa.SDK.Web.UI.RadioButton
        Dim afterRadioButtons As LiteralControl
        Dim executeTimeRow As HtmlTableRow
        Dim beforeLabelTool As LiteralControl
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(tableStart)
        labelScheduleControl = BuildControlLabelSchedule()
        parser.AddParsedSubObject(labelScheduleControl)
        afterLabelSchedule = BuildLiteralAfterLabelSchedule()
        parser.AddParsedSubObject(afterLabelSchedule)
        executeNow = BuildControlRadioButtonExecuteNow()
        parser.AddParsedSubObject(executeNow)
        betweenRadioButtons = BuildLiteralBetweenRadioButtons()
        parser.AddParsedSubObject(betweenRadioButtons)
        executeTime = BuildControlRadioButtonExecuteTime()
        parser.AddParsedSubObject(executeTime)
        afterRadioButtons = BuildLiteralAfterRadioButtons()
        parser.AddParsedSubObject(afterRadioButtons)
        executeTimeRow = BuildControlTRExecuteTime()
        parser.AddParsedSubObject(executeTimeRow)
        beforeLabelTool = BuildLiteralBeforeLabelTool()
        parser.AddParsedSubObject(beforeLabelTool)
        labelToolControl = BuildControlLabelTool()
        parser.AddParsedSubObject(labelToolControl)
        afterLabelTool = BuildLiteralAfterLabelTool()
        parser.AddParsedSubObject(afterLabelTool)
        dropDownList = BuildControlDropDownListTool()
        parser.AddParsedSubObject(dropDownList)
        afterDropDownList = BuildLiteralAfterDropDownListTool()
        parser.AddParsedSubObject(afterDropDownList)
        placeHolderDynamicControl = BuildControlPlaceHolderDynamic()
        parser.AddParsedSubObject(placeHolderDynamicControl)
        beforePlaceHolder1 = BuildLiteralBeforePlaceHolder1()
        parser.AddParsedSubObject(beforePlaceHolder1)
        placeHolder1Control = BuildControlPlaceHolder1()
        parser.AddParsedSubObject(placeHolder1Control)
        beforePlaceHolder2 = BuildLiteralBeforePlaceHolder2()
        parser.AddParsedSubObject(beforePlaceHolder2)
        placeHolder2Control = BuildControlPlaceHolder2()
        parser.AddParsedSubObject(placeHolder2Control)
        beforePlaceHolder3 = BuildLiteralBeforePlaceHolder3()
        parser.AddParsedSubObject(beforePlaceHolder3)
        placeHolder3Control = BuildControlPlaceHolder3()
        parser.AddParsedSubObject(placeHolder3Control)
        beforePlaceHolder5 = BuildLiteralBeforePlaceHolder5()
        parser.AddParsedSubObject(beforePlaceHolder5)
        placeHolder5Control = BuildControlPlaceHolder5()
        parser.AddParsedSubObject(placeHolder5Control)
        beforePlaceHolder6 = BuildLiteralBeforePlaceHolder6()
        parser.AddParsedSubObject(beforePlaceHolder6)
        placeHolder6Control = BuildControlPlaceHolder6()
        parser.AddParsedSubObject(placeHolder6Control)
        beforePlaceHolder7 = BuildLiteralBeforePlaceHolder7()
        parser.AddParsedSubObject(beforePlaceHolder7)
        placeHolder7Control = BuildControlPlaceHolder7()
        parser.AddParsedSubObject(placeHolder7Control)
        beforePlaceHolder8 = BuildLiteralBeforePlaceHolder8()
        parser.AddParsedSubObject(beforePlaceHolder8)
        placeHolder8Control = BuildControlPlaceHolder8()
        parser.AddParsedSubObject(placeHolder8Control)
        tableEnd = BuildLiteralTableEnd()
        parser.AddParsedSubObject(tableEnd)
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterToolsContainer() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPageViewTools() As Global.Telerik.Web.UI.RadPageView
        Dim pageView As New Global.Telerik.Web.UI.RadPageView()
        PageViewTools = pageView
        pageView.SkinID = "RadPageView"
        pageView.ApplyStyleSheetSkin(Me.Page)
        pageView.ID = "PageViewTools"
        pageView.Selected = True
        Dim literalBefore As LiteralControl = BuildLiteralBeforeToolsContainer()
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = pageView
        parser.AddParsedSubObject(literalBefore)
        panel = BuildControlPanelToolsContainer()
        parser.AddParsedSubObject(panel)
        literalAfter = BuildLiteralAfterToolsContainer()
        parser.AddParsedSubObject(literalAfter)
        Return pageView
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralAfterPageView() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlRadMultiPageTools() As Global.Telerik.Web.UI.RadMultiPage
        Dim multiPage As New Global.Telerik.Web.UI.RadMultiPage()
        RadMultiPageTools = multiPage
        multiPage.SkinID = "RadMultiPage"
        multiPage.ApplyStyleSheetSkin(Me.Page)
        multiPage.ID = "RadMultiPageTools"
        multiPage.SelectedIndex = 0
        Dim literalBefore As LiteralControl = BuildLiteralBeforePageView()
        Dim pageView As Global.Telerik.Web.UI.RadPageView
        Dim literalAfter As LiteralControl
        Dim parser As IParserAccessor = multiPage
        parser.AddParsedSubObject(literalBefore)
        pageView = BuildControlPageViewTools()
        parser.AddParsedSubObject(pageView)
        literalAfter = BuildLiteralAfterPageView()
        parser.AddParsedSubObject(literalAfter)
        Return multiPage
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralContainerEnd() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "</div>" & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        PanelContainer = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelContainer"
        panel.IsHeaderContainer = True
        Dim headerStart As LiteralControl = BuildLiteralHeaderStart()
        Dim tabStrip As Global.Telerik.Web.UI.RadTabStrip
        Dim beforeToolBar As LiteralControl
        Dim toolBar As interface_base_usercontrols_tabtoolbar_ascx
        Dim headerEnd As LiteralControl
        Dim multiPage As Global.Telerik.Web.UI.RadMultiPage
        Dim containerEnd As LiteralControl
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(headerStart)
        tabStrip = BuildControlRadTabStripTools()
        parser.AddParsedSubObject(tabStrip)
        beforeToolBar = BuildLiteralBeforeToolBar()
        parser.AddParsedSubObject(beforeToolBar)
        toolBar = BuildControlTabToolBar1()
        parser.AddParsedSubObject(toolBar)
        headerEnd = BuildLiteralHeaderEnd()
        parser.AddParsedSubObject(headerEnd)
        multiPage = BuildControlRadMultiPageTools()
        parser.AddParsedSubObject(multiPage)
        containerEnd = BuildLiteralContainerEnd()
        parser.AddParsedSubObject(containerEnd)
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLiteralTrailing() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & vbCrLf)
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildControlTree(ByVal container As interface_gamehosting_usercontrols_gametools_ascx)
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = BuildControlPanelContainer()
        Dim trailing As LiteralControl
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(panel)
        trailing = BuildLiteralTrailing()
        parser.AddParsedSubObject(trailing)
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
