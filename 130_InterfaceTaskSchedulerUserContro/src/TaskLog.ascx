<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.TaskScheduler.TaskLog1" %>
<%@ Register Assembly="SolneZa.SDK.Web" Namespace="SolneZa.SDK.Web.UI" TagPrefix="solneza" %>
<%@ Register Src="~/Interface/Base/UserControls/TabToolBar.ascx" TagPrefix="solneza" TagName="TabToolBar" %>
<solneza:Panel ID="PanelContainer" SkinID="Panel" runat="server" IsHeaderContainer="true">
    <div>
        <solneza:TabToolBar runat="server" ID="TabToolBar1" />
    </div>
    <div style="display:block;">
        <asp:Repeater runat="server" ID="RepeaterTaskLog">
            <HeaderTemplate>
                <table  cellspacing="0" cellpadding="0" border="0" class="Table SolneZa_GridTable" style="margin-top:3px">
                    <tr class="SolneZa_GridHeader">
                        <td colspan="2" align="center">
                            <solneza:Label Skinid="Label" runat="server" ID="LabelTaskName" Text='<%# Convert.ToString(Task.Name) %>'></solneza:Label>
                        </td>
                    </tr>
            </HeaderTemplate>
            <ItemTemplate>
                <tr class="SolneZa_GridRow">
                    <td colspan="2">
                        <div><solneza:Label ID="LabelTaskStepName" Skinid="Label" EnableViewState="true" runat="server" text='<%#  Convert.ToString(DataBinder.Eval(Container, "DataItem.Name")) %>'></solneza:Label></div>
                        <% If Request.QueryString("debuglog") = "0" Then %>
                            <%# DataBinder.Eval(Container, "DataItem.LogHtmlWithDate")%>
                        <% ElseIf SolneZa.SDK.Web.Session.GetCurrentUser.UserType = SolneZa.SDK.Objects.UserType.Admin Or (SolneZa.SDK.Web.Session.GetCurrentUser.UserType = SolneZa.SDK.Objects.UserType.SubAdmin And SolneZa.SDK.Web.Session.GetCurrentUser.OwnerId = 2) Then %>
                            <%# DataBinder.Eval(Container, "DataItem.DebugLogHtmlWithDate")%>
                        <% End If %>
                    </td>
                </tr>
            </ItemTemplate>
            <AlternatingItemTemplate>
                <tr class="SolneZa_GridAlternatingRow">
                    <td colspan="2">
                        <div><solneza:Label ID="LabelTaskStepName" Skinid="Label" EnableViewState="true" runat="server" text='<%#  Convert.ToString(DataBinder.Eval(Container, "DataItem.Name")) %>'></solneza:Label></div>
                        <% If Request.QueryString("debuglog") = "0" Then %>
                            <%# DataBinder.Eval(Container, "DataItem.LogHtmlWithDate")%>
                        <% ElseIf SolneZa.SDK.Web.Session.GetCurrentUser.UserType = SolneZa.SDK.Objects.UserType.Admin Or (SolneZa.SDK.Web.Session.GetCurrentUser.UserType = SolneZa.SDK.Objects.UserType.SubAdmin And SolneZa.SDK.Web.Session.GetCurrentUser.OwnerId = 2) Then %>
                            <%# DataBinder.Eval(Container, "DataItem.DebugLogHtmlWithDate")%>
                        <% End If %>
                    </td>
                </tr>
            </AlternatingItemTemplate>
            <FooterTemplate>
                </table>
            </FooterTemplate>
        </asp:Repeater>
    </div>
</solneza:Panel>
