<%@ control language="vb" autoeventwireup="false" inherits="Web.Base.ThemeDetails" %>
<asp:Panel ID="panel_themedetails" runat="server">
    <ajaxToolkit:TabContainer runat="server" ID="tc_themedetails" Height="400px">
        <ajaxToolkit:TabPanel runat="server" ID="t_main">
            <HeaderTemplate>
                <%$ Resources:Website, SidebarBuilder %>
            </HeaderTemplate>
            <ContentTemplate>
                <table class="TCForm" style="width: 100%;">
                    <tr>
                        <td class="TCFormLabel"><%$ Resources:Website, Preview %>
                        </td>
                        <td class="TCFormField">
                            <iframe id="KendoIframe" runat="server" src="" height="500" width="100%" scrolling="no"></iframe>
                            <script>
                                function ApplySideBarColorFilter() {
                                    i = document.getElementById("<%:KendoIframe.ClientID%>");
                                    if (document.getElementById("<%:KendoIframe.ClientID%>").contentWindow)
                                        document.getElementById("<%:KendoIframe.ClientID%>").contentWindow.ApplySideBarColorFilter();
                                }
                            </script>

                        </td>
                    </tr>
                    <tr>
                        <td class="TCFormNotSet" colspan="2">
                            <asp:PlaceHolder ID="ph_main" runat="server"></asp:PlaceHolder>
                        </td>
                    </tr>
                </table>
            </ContentTemplate>
        </ajaxToolkit:TabPanel>
        <ajaxToolkit:TabPanel runat="server" ID="TabPanel3">
            <HeaderTemplate>
                <%$ Resources:Website, Script %>
            </HeaderTemplate>
            <ContentTemplate>
                <table class="TCForm" style="width: 100%;">
                    <tr>
                        <td class="TCFormLabel"><%$ Resources:Website, Preview %>
                        </td>
                        <td class="TCFormField">
                            <iframe id="ScriptKendoIframe" runat="server" src="" height="500" width="100%" scrolling="auto"></iframe>
                        </td>
                    </tr>
                    <tr>
                        <td class="TCFormNotSet" colspan="2">
                            <asp:Literal runat="server" ID="ltl_designcss"></asp:Literal>
                        </td>
                    </tr>
                </table>
            </ContentTemplate>
        </ajaxToolkit:TabPanel>


    </ajaxToolkit:TabContainer>
</asp:Panel>
