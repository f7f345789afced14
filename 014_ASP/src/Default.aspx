<%@ Page Title="SolneZa Configuration Utility" Language="VB" AutoEventWireup="false" Inherits="Web.Configuration._Default" ViewStateEncryptionMode="Always" MaintainScrollPositionOnPostBack="true" RequiresAuthentication="false" %>
<%@ Register TagPrefix="tcconfig" TagName="Configuration" Src="~/Interface/Configuration/UserControls/Configuration.ascx" %>
<%@ Import Namespace="SolneZa.SDK.Web" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml" >
<head runat="server">
    <telerik:RadScriptBlock runat="server" ID="RadScriptBlock1">
        <script type="text/javascript">
            window.MVCEnabled = <%= Theme.SelectedThemeIsMVC().ToString().ToLower() %>;
        </script>
    </telerik:RadScriptBlock>

    <script src="https://cdnjs.cloudflare.com/ajax/libs/iframe-resizer/3.6.2/iframeResizer.contentWindow.min.js"></script>
</head>
<body>
    <form id="aspnetForm" runat="server" autocomplete="off">
        <tcconfig:Configuration runat="server" ID="Configuration1" />
    </form>
</body>
</html>
