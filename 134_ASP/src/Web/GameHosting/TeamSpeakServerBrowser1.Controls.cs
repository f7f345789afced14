namespace Web.GameHosting
{
    /// <summary>
    /// The rest of TeamSpeakServerBrowser1: the controls that
    /// ASP.interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx assigns and that the other
    /// parts of this class do not declare.
    /// </summary>
    public partial class TeamSpeakServerBrowser1
    {
        protected SolneZa.SDK.Web.UI.Label LabelServicePacketsReceivedDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBytesReceived;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBytesReceivedDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthInLastSec;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthInLastSecDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthOutLastSec;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthOutLastSecDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthInLastMin;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthInLastMinDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthOutLastMin;
        protected SolneZa.SDK.Web.UI.Label LabelServiceBwidthOutLastMinDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelServiceMessage;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxServiceMessage;
        protected SolneZa.SDK.Web.UI.LinkButton LinkButtonServiceMessage;
        protected System.Web.UI.HtmlControls.HtmlTableRow TRServiceMessage;
        protected SolneZa.SDK.Web.UI.PlaceHolder PlaceHolderService;
        protected SolneZa.SDK.Web.UI.Label LabelServiceName;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxServiceName;
        protected SolneZa.SDK.Web.UI.Label LabelServiceWelcome;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxServiceWelcome;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxServicePrivate;
        protected System.Web.UI.HtmlControls.HtmlTableRow TRServicePrivate;
        protected SolneZa.SDK.Web.UI.Label LabelServicePassword;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxServicePassword;
        protected System.Web.UI.HtmlControls.HtmlTableRow TRServicePrivatePassword;
        protected SolneZa.SDK.Web.UI.Label LabelFileBwidthSent;
        protected SolneZa.SDK.Web.UI.Label LabelFileBwidthSentDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelFileBwidthReceived;
        protected SolneZa.SDK.Web.UI.Label LabelFileBwidthReceivedDisplay;
        protected SolneZa.SDK.Web.UI.PlaceHolder PlaceHolderGlobalTS3Info;
        protected SolneZa.SDK.Web.UI.PlaceHolder PlaceHolderGlobal;
        protected SolneZa.SDK.Web.UI.Label LabelServiceOwner;
        protected SolneZa.SDK.Web.UI.UserControl UsersOwner;
        protected SolneZa.SDK.Web.UI.LinkButton LinkButtonApplyOwner;
        protected System.Web.UI.HtmlControls.HtmlTableRow TRServiceOwner;
        protected SolneZa.SDK.Web.UI.Label LabelVirtualServerId;
        protected SolneZa.SDK.Web.UI.Label LabelServiceSlots;
        protected SolneZa.SDK.Web.UI.NumericTextBox NumericTextBoxServiceSlots;
        protected System.Web.UI.HtmlControls.HtmlTableRow TRServiceSlots;
        protected SolneZa.SDK.Web.UI.Label LabelServiceType;
        protected SolneZa.SDK.Web.UI.DropDownList DropDownListServiceType;
        protected SolneZa.SDK.Web.UI.Label LabelWebPostPostUrl;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxWebPostPostUrl;
        protected SolneZa.SDK.Web.UI.Label LabelWebPostLinkUrl;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxWebPostLinkUrl;
        protected SolneZa.SDK.Web.UI.Label LabelServiceCodecs;
        protected SolneZa.SDK.Web.UI.PlaceHolder PlaceHolderCodecs;
        protected SolneZa.SDK.Web.UI.PlaceHolder PlaceHolderTS2ServiceInfo;
        protected SolneZa.SDK.Web.UI.Label LabelUploadQuota;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxUploadQuota;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerPingDisplay;
        protected System.Web.UI.HtmlControls.HtmlTableRow TRPlayerPing;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerLoginTime;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerLoginTimeDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerIdleTime;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerIdleTimeDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerChannel;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerChannelDisplay;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerMessage;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxPlayerMessage;
        protected SolneZa.SDK.Web.UI.LinkButton LinkButtonPlayerMessage;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerBan;
        protected SolneZa.SDK.Web.UI.NumericTextBox NumericTextBoxPlayerBanTime;
        protected SolneZa.SDK.Web.UI.LinkButton LinkButtonPlayerBan;
        protected SolneZa.SDK.Web.UI.Label LabelPlayerKick;
        protected SolneZa.SDK.Web.UI.LinkButton LinkButtonPlayerKick;
        protected SolneZa.SDK.Web.UI.PlaceHolder PlaceHolderPlayer;
        protected SolneZa.SDK.Web.UI.Panel PanelRight;
        protected Telerik.Web.UI.RadPane RadPaneRight;
        protected Telerik.Web.UI.RadSplitter RadSplitter1;
        protected SolneZa.SDK.Web.UI.Panel PanelContainer;
    }
}
