<%@ Page Language="VB" AutoEventWireup="false" Inherits="Web.Base.ErrorHandlerNoDatabase" EnableSessionState="ReadOnly" ViewStateEncryptionMode="Always" MaintainScrollPositionOnPostBack="true" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title> Error</title>
</head>
<body>
    <form id="form1" runat="server">
<div style="margin-top:25px;margin-left:25px;">
    <div><asp:Label ID="LabelErrorMessage" style="color:red;font-weight:bold;" runat="server" /></div>
    <asp:PlaceHolder ID="PlaceHolderException" Visible="False" runat="server">
        <div style="margin-top:25px;"><asp:Label ID="LabelExceptionStack" style="color:red;font-weight:bold;" Text="Exception:" runat="server" /></div>
        <pre id="ExceptionDetails" runat="server"></pre></asp:PlaceHolder>
    <asp:PlaceHolder ID="PlaceHolderWebException" Visible="False" runat="server">
        <div style="margin-top:25px;"><asp:Label ID="LabelWebExceptionStack" style="color:red;font-weight:bold;" Text="Web Exception:" runat="server" /></div>
        <pre id="WebExceptionDetails" runat="server"></pre></asp:PlaceHolder>

    <asp:PlaceHolder ID="PlaceHolderVersionInformation" Visible="False" runat="server">
        <div style="margin-top:25px;"><asp:Label ID="Label2" style="color:red;font-weight:bold;" Text="Environment Information:" runat="server" /></div>
        <pre id="VersionDetails" runat="server"></pre></asp:PlaceHolder>
</div>
    </form>
</body>
</html>
