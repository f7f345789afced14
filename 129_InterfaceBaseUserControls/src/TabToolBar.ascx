<%@ Control Language="VB" AutoEventWireup="false" Inherits="Web.Base.TabToolBar" %> 

<SolneZa:Panel runat="server" ID="PanelWrapper" style="position:relative;">
    <telerik:RadToolBar runat="server" ID="RadToolBar1" Width="100%" EnableEmbeddedSkins="false" Skin="SolneZa" OnClientButtonClicked="SolneZa.ToolBar.OnClientButtonClicked" OnClientButtonClicking="SolneZa.ToolBar.OnClientButtonClicking">
        <Items>
            <telerik:RadToolBarButton runat="server" SkinID="TabToolBarSaveButton" Text="Save" CommandName="save" Value="save" />
            <telerik:RadToolBarButton runat="server" SkinID="TabToolBarDeleteButton" Text="Delete" CommandName="delete" Value="delete" />
            <telerik:RadToolBarButton runat="server" SkinID="TabToolBarCancelButton" Text="Cancel" CommandName="cancel" Value="cancel" PostBack="false" />
            <telerik:RadToolBarDropDown runat="server" OuterCssClass="SolneZa_RightToolBarIconsContainer" CssClass="SolneZa_RightToolBarIcons">
                
            </telerik:RadToolBarDropDown>
        </Items>
    </telerik:RadToolBar>
    <div id="PanelMessageTarget" style="width:0px;" runat="server" />
    <div class="SolneZa_RightToolBarIconsContainer"><div class="SolneZa_RightToolBarIcons" id="PanelMessageRightTarget" style="width:0px;" runat="server" /></div>
    <SolneZa:Message runat="server" ID="Message1" UseToolTip="true" ToolTipRelativeTo="Element" />
</SolneZa:Panel>
