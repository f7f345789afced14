<%@ Control Language="vb" AutoEventWireup="false" Inherits="Web.GameHosting.UserPackageSummary" %>
<%@ Register TagPrefix="rw" Namespace="SolneZa.SDK.Web.UI" Assembly="SolneZa.SDK.Web" %>
<%@ Register TagPrefix="rt" TagName="TextProgressBar" Src="~/Interface/Base/UserControls/Progress/TextProgressBar.ascx" %>
<rw:PlaceHolder ID="PlaceHolderSharedSlots" runat="server" Visible="false">
    <tr id="TRSharedSlots" runat="server">
        <td class="FieldName">
            <rw:Label ID="LabelSharedSlots" runat="server" SkinID="Label" EnableViewState="False" Text="Slots:"></rw:Label>
        </td>
        <td class="FieldValue">
                <table cellpadding="0" cellspacing="0">
                    <td><rt:TextProgressBar ID="ProgressBarSharedSlots" runat="server" /></td>
                    <td>&nbsp;<rw:Label ID="LabelSharedSlotsDisplay" runat="server" SkinID="Label" EnableViewState="False"></rw:Label></td>
                </table>
        </td>
    </tr>
</rw:PlaceHolder>
<rw:PlaceHolder ID="PlaceHolderSeparateGameVoiceSlots" runat="server" Visible="false">
    <tr id="TRSeparateSlotsGameSlots" runat="server">
        <td class="FieldName">
            <rw:Label ID="LabelSeparateSlotsGameSlots" runat="server" SkinID="Label" EnableViewState="False" Text="Game Slots:"></rw:Label>
        </td>
        <td class="FieldValue">
            <table cellpadding="0" cellspacing="0">
                <td><rt:TextProgressBar ID="TextProgressBarSeparateSlotsGameSlots" runat="server" /></td>
                <td>&nbsp;<rw:Label ID="LabelSeparateSlotsGameSlotsDisplay" runat="server" SkinID="Label" EnableViewState="False"></rw:Label></td>
            </table>
        </td>
    </tr>
    <tr id="TRSeparateSlotsVoiceSlots" runat="server">
        <td class="FieldName">
            <rw:Label ID="LabelSeparateSlotsVoiceSlots" runat="server" SkinID="Label" EnableViewState="False" Text="Voice Slots:"></rw:Label>
        </td>
        <td class="FieldValue">
            <table cellpadding="0" cellspacing="0">
                <td><rt:TextProgressBar ID="TextProgressBarSeparateSlotsVoiceSlots" runat="server" /></td>
                <td>&nbsp;<rw:Label ID="LabelSeparateSlotsVoiceSlotsDisplay" runat="server" SkinID="Label" EnableViewState="False"></rw:Label></td>
            </table>
        </td>
    </tr>
</rw:PlaceHolder>
<rw:PlaceHolder ID="PlaceHolderAllSeparateSlots" runat="server" Visible="false">
    <tr id="TRAllSeparateSlotsGameSlots" runat="server">
        <td class="FieldName">
            <rw:Label ID="LabelAllSeparateSlotsGameSlots" runat="server" SkinID="Label" EnableViewState="False" Text="Game Slots:"></rw:Label>
        </td>
        <td class="FieldValue">
            <table cellpadding="0" cellspacing="0">
                <td><rt:TextProgressBar ID="TextProgressBarAllSeparateSlotsGameSlots" runat="server" /></td>
                <td>&nbsp;<rw:Label ID="LabelAllSeparateSlotsGameSlotsDisplay" runat="server" SkinID="Label" EnableViewState="False"></rw:Label></td>
            </table>
        </td>
    </tr>
    <tr id="TRAllSeparateSlotsVoiceSlots" runat="server">
        <td class="FieldName">
            <rw:Label ID="LabelAllSeparateSlotsVoiceSlots" runat="server" SkinID="Label" EnableViewState="False" Text="Voice Slots:"></rw:Label>
        </td>
        <td class="FieldValue">
            <table cellpadding="0" cellspacing="0">
                <td><rt:TextProgressBar ID="TextProgressBarAllSeparateSlotsVoiceSlots" runat="server" /></td>
                <td>&nbsp;<rw:Label ID="LabelAllSeparateSlotsVoiceSlotsDisplay" runat="server" SkinID="Label" EnableViewState="False"></rw:Label></td>
            </table>
        </td>
    </tr>
    <tr id="TRAllSeparateSlotsTeamSpeakSlots" runat="server">
        <td class="FieldName">
            <rw:Label ID="LabelAllSeparateSlotsTeamSpeakSlots" runat="server" SkinID="Label" EnableViewState="False" Text="Teamspeak Slots:"></rw:Label>
        </td>
        <td class="FieldValue">
            <table cellpadding="0" cellspacing="0">
                <td><rt:TextProgressBar ID="TextProgressBarAllSeparateSlotsTeamSpeakSlots" runat="server" /></td>
                <td>&nbsp;<rw:Label ID="LabelAllSeparateSlotsTeamSpeakSlotsDisplay" runat="server" SkinID="Label" EnableViewState="False"></rw:Label></td>
            </table>
        </td>
    </tr>
</rw:PlaceHolder>
