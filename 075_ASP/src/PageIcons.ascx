<%@ Control Language="VB" CodeFile="PageIcons.ascx.vb" AutoEventWireup="false" Inherits="ASP.interface_base_usercontrols_pageicons_ascx"%>

<div style="margin-bottom:10px;" id="DivHeader" runat="server" visible="false">
<div class="IconTitleLine"><tc:Label runat="server" SkinID="IconHeaderLabel" ID="LabelHeader"></tc:Label></div>
</div>
<div>
<telerik:RadToolBar ID="RadToolBarPageIcons" runat="server" Skin="SolneZaPageIcons" EnableEmbeddedSkins="false" OnClientButtonClicked="SolneZa.ToolBar.OnClientButtonClicked" OnClientButtonClicking="SolneZa.ToolBar.OnClientButtonClicking" />
</div>
<span id="ExtraRows" runat="server" />
<div style="margin-bottom:10px;" id="DivFooter" runat="server" visible="false">
</div>
