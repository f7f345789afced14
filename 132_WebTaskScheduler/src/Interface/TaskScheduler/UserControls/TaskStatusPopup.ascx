<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="TaskStatusPopup.ascx.vb" Inherits="Web.TaskScheduler.TaskStatusPopup1" %>
<%@ Register Src="~/Interface/Base/UserControls/Progress/ProgressBar.ascx" TagName="ProgressBar" TagPrefix="uc1" %>
<script type="text/javascript">        DisableModal = true;</script>
<asp:timer runat="server" id="Timer1" Interval="2000">
</asp:timer>
<center>
<SolneZa:XmlHttpPanel runat="server" ID="XmlHttpPanel1" EnableClientScriptEvaluation="true" OnClientResponseEnded="ResponseReceived">
    <table cellspacing="0" cellpadding="0" border="0" style="padding-left: 5px;" class="Table">
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2">
            </td>
        </tr>
        <tr>
            <td class="FieldValue Top" colspan="2">
                <table cellspacing="0" cellpadding="0" border="0" width="100%" class="Table">
                    <tr>
                        <td class="Top">
                            <SolneZa:Label runat="server" SkinID="Label" ID="LabelTask" Text="Task:" EnableViewState="False" Visible="False"></SolneZa:Label>
                            <SolneZa:Label runat="server" SkinID="Label" ID="LabelTaskName" EnableViewState="False" Visible="False"></SolneZa:Label>
                        </td>
                        <td style="white-space:nowrap;padding-left:3px;" class="Top" align="right">
                            <SolneZa:HyperLink runat="server" SkinID="HyperLinkCommand" ID="HyperLinkOpenPopUp" NavigateUrl="javascript:void OpenNewWindow()" Text="[ New Window ]"></SolneZa:HyperLink>&nbsp;
                            <SolneZa:HyperLink runat="server" SkinID="HyperLinkCommand" ID="HyperLinkMoreInfo" NavigateUrl="javascript:void ShowTaskInfo()" Text="[ Info ]"></SolneZa:HyperLink>
                        </td>
                    </tr>
                </table>
            </td>
        </tr>
        <tr>
            <td class="FieldValue NoWrap" colspan="2">
                <SolneZa:Label runat="server" SkinID="Label" ID="LabelStep" EnableViewState="False"></SolneZa:Label>
                <SolneZa:Label runat="server" SkinID="Label" ID="LabelStepName" EnableViewState="False"></SolneZa:Label>
                <SolneZa:Label runat="server" SkinID="Label" ID="LabelStepCount" EnableViewState="False"></SolneZa:Label>
            </td>
        </tr>
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2">
            </td>
        </tr>
        <tr>
            <td class="FieldValue">
                <SolneZa:Label runat="server" SkinID="Label" ID="LabelStepAction" EnableViewState="False"></SolneZa:Label>
            </td>
            <td class="FieldName">
                <SolneZa:Label runat="server" SkinID="Label" ID="LabelStepProgressPercent" EnableViewState="False"></SolneZa:Label>
            </td>
        </tr>
        <tr>
            <td colspan="2" align="center">
                <SolneZa:Panel runat="server" ID="PanelStepProgress">
                    <uc1:ProgressBar ID="ProgressBarStep" Runat="server"/>
                </SolneZa:Panel>
            </td>
        </tr>
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2">
            </td>
        </tr>
        <tr>
            <td class="SolneZa_VerticalSpacer Centered" colspan="2">
                <SolneZa:Message runat="server" ID="Message1">
                </SolneZa:Message>
            </td>
        </tr>
        <tr>
            <td class="Centered" colspan="2">
                <SolneZa:Panel runat="server" ID="PanelButtons"><SolneZa:Button runat="server" SkinID="OKButton" ID="ButtonStart" Text="Start" Visible="False"></SolneZa:Button><SolneZa:Button runat="server" SkinID="CancelButton" ID="ButtonCancel" Text="Cancel" Visible="False"></SolneZa:Button></SolneZa:Panel>
            </td>
        </tr>
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2">
            </td>
        </tr>
    </table>
    <SolneZa:HiddenField runat="server" ID="HiddenFieldXmlHttpStatus"></SolneZa:HiddenField>
    <SolneZa:HiddenField runat="server" ID="HiddenFieldInitialStatus"></SolneZa:HiddenField>
</SolneZa:XmlHttpPanel>
</center>
<telerik:RadScriptBlock runat="server" ID="RadScriptBlock1">
<script type="text/javascript">
    function OpenNewWindow() {
        SolneZa.TaskManager.showTaskPopUp(<%= HttpUtility.JavaScriptStringEncode(Request.QueryString("taskid"), True)%>);
    }
        
    function Start(){
        if (!DisableOnSubmit($get('<%= ButtonStart.ClientID%>'), null)) {
            return;
        }
        StopTimer();
        window.commandSent=true;
        var values = new Object();
        values["Action"]="Start";
        values["HiddenFieldXmlHttpStatus"]=$get('<%= HiddenFieldXmlHttpStatus.ClientID%>').value;
        values["HiddenFieldInitialStatus"]=$get('<%= HiddenFieldInitialStatus.ClientID%>').value;
        var serialized = Sys.Serialization.JavaScriptSerializer.serialize(values);
        $find('<%= XmlHttpPanel1.ClientID%>').set_value(serialized);
    }
        
    function Cancel(){
        if (!DisableOnSubmit($get('<%= ButtonCancel.ClientID%>'), null)) {
            return;
        }
        StopTimer();
        window.commandSent=true;
            
        var values = new Object();
        values["Action"]="Cancel";
        values["HiddenFieldXmlHttpStatus"]=$get('<%= HiddenFieldXmlHttpStatus.ClientID%>').value;
        values["HiddenFieldInitialStatus"]=$get('<%= HiddenFieldInitialStatus.ClientID%>').value;
        var serialized = Sys.Serialization.JavaScriptSerializer.serialize(values);
        $find('<%= XmlHttpPanel1.ClientID%>').set_value(serialized);
    }
        
    function ResponseReceived(){
        switch($get('<%= HiddenFieldXmlHttpStatus.ClientID%>').value)
        {
            case "Canceling":
                var bt = $get('<%= ButtonCancel.ClientID%>');
                if(bt)
                    DisableOnSubmit(bt,null )
                break;
            case "Starting":
                var bt = $get('<%= ButtonStart.ClientID%>');
                if(bt)
                    DisableOnSubmit(bt,null )
                break;
        }
    }
    function ShowTaskInfo()
    {
        ShowModal("<%=Message_TaskInfo%>", "<%=Message_TaskInfoHtml%>");
    }
</script>
</telerik:RadScriptBlock>
