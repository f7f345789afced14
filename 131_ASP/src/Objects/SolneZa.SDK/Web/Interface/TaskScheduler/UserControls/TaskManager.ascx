<%@ control Debug="true"  Language="vb" Inherits="Web.TaskScheduler.TaskManager1" %>
<script type="text/javascript">
    function taskManagerPageInit() {
        SolneZa.LayoutManager.showPageLoadingCover("body");
    }
    if (window.FullScreenMode) {
        taskManagerPageInit();
    }
</script>
<telerik:RadAjaxManagerProxy ID="RadAjaxManagerProxy1" runat="server">
    <AjaxSettings>
        <telerik:AjaxSetting AjaxControlID="LinkButtonApply">
            <UpdatedControls>
                <telerik:AjaxUpdatedControl ControlID="LinkButtonApply" />
                <telerik:AjaxUpdatedControl ControlID="RadSchedulerTasks" />
            </UpdatedControls>
        </telerik:AjaxSetting>
        <telerik:AjaxSetting AjaxControlID="RadSchedulerTasks">
            <UpdatedControls>
                <telerik:AjaxUpdatedControl ControlID="RadSchedulerTasks" />
            </UpdatedControls>
        </telerik:AjaxSetting>
    </AjaxSettings>
</telerik:RadAjaxManagerProxy>
<SolneZa:Panel ID="PanelContainer" runat="server" SkinID="Panel" ApplyStyleSheetSkin="true" IsHeaderContainer="true">
    <div>
    </div>
    <div style="overflow:hidden;" DontChangeOverFlow="true">
 <telerik:RadSplitter ID="RadSplitter1" runat="server" SkinID="RadSplitter" ApplyStyleSheetSkin="true" Orientation="Horizontal" ResizeMode="EndPane" BorderSize="0" VisibleDuringInit="false">
    <telerik:RadPane ID="RadPane1" runat="server" ApplyStyleSheetSkin="true" Scrolling="None" Locked="true" Height="56px">
        <table border="0" cellpadding="0" cellspacing="0" class="Table">
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                    <SolneZa:Message ID="Message1" runat="server" ApplyStyleSheetSkin="true" />
                </td>
            </tr>
            <tr>
                <td class="FieldName">
                    <SolneZa:Label ID="LabelTaskFilter" runat="server" SkinID="Label" ApplyStyleSheetSkin="true" EnableViewState="false">Task Filter:</SolneZa:Label>
                </td>
                <td class="FieldValue">
                   <SolneZa:CheckBox ID="CheckBoxNotExecuted" runat="server" SkinID="CheckBox" ApplyStyleSheetSkin="true" Text="Not executed" Checked="true" />
                   <SolneZa:CheckBox ID="CheckBoxExecuting" runat="server" SkinID="CheckBox" ApplyStyleSheetSkin="true" Text="Executing" Checked="true" />
                   <SolneZa:CheckBox ID="CheckBoxCompleted" runat="server" SkinID="CheckBox" ApplyStyleSheetSkin="true" Text="Completed" Checked="false" />
                   <SolneZa:CheckBox ID="CheckBoxCanceled" runat="server" SkinID="CheckBox" ApplyStyleSheetSkin="true" Text="Canceled" Checked="true" />
                   <SolneZa:CheckBox ID="CheckBoxError" runat="server" SkinID="CheckBox" ApplyStyleSheetSkin="true" Text="Error" Checked="true" />
                </td>
                <td class="FieldName" id="TRServerLabel" runat="server">
                    <SolneZa:Label ID="LabelServer" runat="server" SkinID="Label" ApplyStyleSheetSkin="true" EnableViewState="false">Server:</SolneZa:Label>
                </td>
                <td class="FieldValue" id="TRServers" runat="server">
                    <SolneZa:ServerSelection ID="Servers1" runat="server" AutoPostBack="True"></SolneZa:ServerSelection>
                </td>
                <td class="FieldName">
                    <SolneZa:Label ID="LabelService" runat="server" SkinID="Label" ApplyStyleSheetSkin="true" EnableViewState="false">Service:</SolneZa:Label>
                </td>
                <td class="FieldValue">
                    <SolneZa:DropDownList ID="DropDownListServices" runat="server" SkinID="DropDownList" ApplyStyleSheetSkin="true"></SolneZa:DropDownList>
                </td>
                <td class="FieldName">
                    &nbsp;<SolneZa:LinkButton ID="LinkButtonApply" runat="server" SkinID="LinkButton" ApplyStyleSheetSkin="true" Text="[ Apply ]"></SolneZa:LinkButton>
                </td>
            </tr>
            <tr>
                <td class="SolneZa_VerticalSpacer" colspan="2">
                </td>
            </tr>
        </table>
    </telerik:RadPane>
    <telerik:RadPane ID="RadPane2" runat="server" SkinID="RadPane" ApplyStyleSheetSkin="true" Scrolling="None">
       <telerik:RadScheduler ID="RadSchedulerTasks" 
                        runat="server" 
                        SkinID="RadScheduler" 
                        ApplyStyleSheetSkin="true"
                        DataEndField="FilterTimeUtc" DataKeyField="TaskId" DataStartField="FilterTimeUtc" 
                        DataSubjectField="Name" Height="100%" SelectedView="DayView" 
                        Localization-ConfirmDeleteText="Are you sure you want to delete this task?"                
                        OnClientAppointmentClick="OnClientAppointmentClick" AllowEdit="false"
                        AllowInsert="false" ShowFullTime="true" ShowFooter="false" ShowAllDayRow="false">
            <TimelineView UserSelectable="false" />
            <Localization ConfirmDeleteText="Are you sure you want to delete this task?" />
        </telerik:RadScheduler>
    </telerik:RadPane>
</telerik:RadSplitter>
    </div>
</SolneZa:Panel>

<script type="text/javascript">   
  function OnClientAppointmentClick(sender, eventArgs)
  {
      SolneZa.TaskManager.showTaskDialog(eventArgs.get_appointment().get_id());
  }
</script>
