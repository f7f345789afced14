<%@ Page Title="" Language="vb" MasterPageFile="~/App_Themes_Code/Default/Dialog.master" AutoEventWireup="false" IsDialog="true" ViewStateEncryptionMode="Always" MaintainScrollPositionOnPostBack="true" Inherits="Web.GameHosting.MailTemplateDialog" Codebehind="MailTemplateDialog.aspx.vb" %>
<%@ Register src="~/Interface/Base/UserControls/TabToolBar.ascx" TagPrefix="SolneZa" TagName="TabToolBar" %>
<%@ Register src="~/Interface/Base/UserControls/MailTemplate.ascx" TagPrefix="SolneZa" TagName="MailTemplate" %>
<%@ Register src="~/Interface/Base/UserControls/ObjectSelection/AdvancedDropDownList.ascx" TagPrefix="SolneZa" TagName="AdvancedDropDownList" %>
<%@ Register src="~/Interface/Base/UserControls/ObjectSelection/Roles.ascx" TagPrefix="SolneZa" TagName="Roles" %>
<%@ Register src="~/Interface/Base/UserControls/ObjectSelection/Variables.ascx" TagPrefix="SolneZa" TagName="Variables" %>

<asp:Content ID="Content1" ContentPlaceHolderID="ContentPlaceHolderMain" Runat="Server">
    <SolneZa:TabToolBar runat="server" ID="TabToolBar1" />
    <table cellspacing="0" cellpadding="0" border="0">
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2"><solneza:HiddenField runat="server" ID="HiddenFieldTemplate" /></td>
        </tr>
            <solneza:MailTemplate runat="server" ID="MailTemplate1" />
        <tr>
            <td class="SolneZa_VerticalSpacer" colspan="2"></td>
        </tr>
    </table>
    <telerik:RadScriptBlock runat="server" ID="RadScriptBlock1">
        <script type="text/javascript">        
        function SetTemplateAndClose()
        {
            GetRadWindow().BrowserWindow.$get('<%=HttpUtility.JavaScriptStringEncode(Me.Request.QueryString("template"))%>').value = $get('<%=HiddenFieldTemplate.ClientID%>').value;
            GetRadWindow().close();
        }
        
        <% If Not IsPostBack Then%>
        function LoadTemplate()
        {
            var template=GetRadWindow().BrowserWindow.$get('<%=HttpUtility.JavaScriptStringEncode(Me.Request.QueryString("template"))%>').value;
            $get('<%=HiddenFieldTemplate.ClientID%>').value = template;
            $get('<%=Form.ClientID%>').submit();
            Sys.Application.remove_load(LoadTemplate);
        }
        <% End If%>
        </script>
    </telerik:RadScriptBlock>
</asp:Content>
