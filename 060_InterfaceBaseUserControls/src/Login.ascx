<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="Login.ascx.vb" Inherits="Web.Base.Login1" %>
<script>
    if (window.top && window.top.SolneZa && window.top.SolneZa.Ajax && window.top.SolneZa.Ajax.ShowUrlDialog) {
        document.body.innerHTML = "";
        window.top.location.href = "<%= ResolveUrl(IIf(Request.Path.ToLower.StartsWith("/aspx/"), "~/../Login", "~/")) %>";
    }
</script>
<SolneZa:Panel ID="PanelLogin" runat="server" CssClass="SolneZa_LoginContainer">
        <table border="0" width="350" cellpadding="0" cellspacing="0" align="center">
            <tr>
                <td class="HeaderPanelLeft"></td>
                <td class="HeaderPanel"><SolneZa:Label ID="LabelLoginTitle" runat="server" SkinID="TableHeaderLabel" Text="Control Panel Login" /></td>
                <td class="HeaderPanelRight"></td>
            </tr>
            <tr>
                <td colspan="3">
                    <table border="0" cellpadding="0" width="100%" cellspacing="0" class="Table LoginTable">
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="FieldName">
                                <SolneZa:Label ID="LabelUserId" runat="server" SkinID="Label" Text="Username:"></SolneZa:Label>
                            </td>
                            <td class="FieldValue">
                                <SolneZa:TextBox ID="TextBoxUserId" runat="server" SkinID="TextBox"></SolneZa:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="FieldName">
                                <SolneZa:Label ID="LabelPassword" runat="server" SkinID="Label" Text="Password:"></SolneZa:Label>
                            </td>
                            <td class="FieldValue">
                                <SolneZa:TextBox ID="TextBoxPassword" runat="server" SkinID="TextBox" TextMode="Password"></SolneZa:TextBox>
                            </td>
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="FieldName">
                                <SolneZa:Label ID="LabelLanguage" runat="server" SkinID="Label" Text="Language:"></SolneZa:Label>
                            </td>
                            <td class="FieldValue">
                                <SolneZa:DropDownList ID="DropDownListLanguages" runat="server" SkinID="DropDownList" DataValueField="LanguageId" DataTextField="Name" AutoPostBack="True"></SolneZa:DropDownList>
                            </td>
                        </tr>
                        <tr id="TRAboveThemes" runat="server">
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr id="TRThemes" runat="server">
                            <td class="FieldName">
                                <SolneZa:Label ID="LabelTheme" runat="server" SkinID="Label" Text="Theme:"></SolneZa:Label>
                            </td>
                            <td class="FieldValue">
                                <SolneZa:DropDownList ID="DropDownListTheme" runat="server" AutoPostBack="True" SkinID="DropDownList"></SolneZa:DropDownList>
                            </td>
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="FieldName">
                            </td>
                            <td class="FieldValue">
                                <SolneZa:CheckBox ID="CheckBoxRememberMe" runat="server" SkinID="CheckBox" Text="Remember Me"></SolneZa:CheckBox>
                            </td>
                        </tr>
<SolneZa:PlaceHolder ID="PlaceHolderBuiltInCaptcha" runat="server" Visible="False">
                        <tr>
                            <td class="FieldName"></td>
                            <td class="FieldValue">
                                <SolneZa:PlaceHolder ID="PlaceHolderBuiltInCaptchaImage" runat="server"></SolneZa:PlaceHolder>
                            </td>
                        </tr>
                        <tr>
                            <td class="FieldName">
                                <SolneZa:Label ID="LabelBuiltInCaptchaCode" runat="server" SkinID="Label" Text="Code:"></SolneZa:Label>
                            </td>
                            <td class="FieldValue">
                                <SolneZa:TextBox ID="TextBoxBuiltInCaptchaCode" runat="server" autocomplete="off" SkinID="TextBox"></SolneZa:TextBox>
                            </td>
                        </tr>
</SolneZa:PlaceHolder>
<SolneZa:PlaceHolder ID="PlaceHolderReCaptcha" runat="server" Visible="False">
                        <tr>
                            <td colspan="2" class="Centered">
                                <script src='https://www.google.com/recaptcha/api.js'></script>
                                <div id="recaptcha" runat="server" class="g-recaptcha" style="display:inline-block;" data-sitekey=""></div>
                            </td>
                        </tr>
</SolneZa:PlaceHolder>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td colspan="2" class="Centered">
                                <div class="has_js"><SolneZa:Button ID="ButtonLogin" runat="server" DefaultButton="True" SkinID="NormalButton" Text="Login"></SolneZa:Button></div>
                            </td>
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td colspan="2" class="Centered">
                                <SolneZa:Message ID="Message1" runat="server">
                                </SolneZa:Message>
                                <div class="no_js"><SolneZa:Label ID="LabelJavascriptRequired" runat="server" CssClass="SolneZa_ErrorLabel" Text="JavaScript is disabled on your browser. Please, enable JavaScript and refresh this page."></SolneZa:Label></div>
                            </td>
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td colspan="2" class="Centered">
                                <SolneZa:HyperLink ID="HyperLinkPasswordRecovery" runat="server" NavigateUrl="~/Interface/Base/PasswordRecovery.aspx" SkinID="HyperLinkCommand" Text="[ Forgot your password? ]"></SolneZa:HyperLink>
                            </td>
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                        <tr>
                            <td class="SolneZa_VerticalSpacer" colspan="2" />
                        </tr>
                    </table>
                </td>
            </tr>

        </table>
    </SolneZa:Panel>
