/*
 * Declares the player-detail labels and table rows of the server browser as field initializers, so
 * each control instance builds its own set through two static helpers before any page event runs.
 * Caption labels get fixed text, while the Display labels and the rows get only an ID.
 */
#region Using Directives

using System.Web.UI.HtmlControls;

#endregion

namespace Web.GameHosting
{
    /// <summary>
    /// Player detail controls of the TeamSpeak server browser
    /// </summary>
    public partial class TeamSpeakServerBrowser1
    {
        #region Controls

        /// <summary>
        /// Passing null leaves the text unset, so this and the other Display labels start empty
        /// until code fills them.
        /// </summary>
        protected SolneZa.SDK.Web.UI.Label LabelPlayerIdDisplay = CreateLabel("LabelPlayerIdDisplay", null);

        protected SolneZa.SDK.Web.UI.Label LabelPlayerNick = CreateLabel("LabelPlayerNick", "Nick:");
        protected SolneZa.SDK.Web.UI.Label LabelPlayerNickDisplay = CreateLabel("LabelPlayerNickDisplay", null);

        /// <summary>
        /// Each row is created empty, with no cells, as a named row the page can refer to.
        /// </summary>
        protected HtmlTableRow TRPlayerDescription = CreateRow("TRPlayerDescription");
        protected SolneZa.SDK.Web.UI.Label LabelPlayerDescription = CreateLabel("LabelPlayerDescription", "Description:");
        protected SolneZa.SDK.Web.UI.Label LabelPlayerDescriptionDisplay = CreateLabel("LabelPlayerDescriptionDisplay", null);

        protected HtmlTableRow TRPlayerLogin = CreateRow("TRPlayerLogin");
        protected SolneZa.SDK.Web.UI.Label LabelPlayerLogin = CreateLabel("LabelPlayerLogin", "Login:");
        protected SolneZa.SDK.Web.UI.Label LabelPlayerLoginDisplay = CreateLabel("LabelPlayerLoginDisplay", null);

        protected HtmlTableRow TRPlayerIP = CreateRow("TRPlayerIP");
        protected SolneZa.SDK.Web.UI.Label LabelPlayerIp = CreateLabel("LabelPlayerIp", "Ip Address:");
        protected SolneZa.SDK.Web.UI.Label LabelPlayerIpDisplay = CreateLabel("LabelPlayerIpDisplay", null);

        protected SolneZa.SDK.Web.UI.Label LabelPlayerPing = CreateLabel("LabelPlayerPing", "Ping:");

        #endregion

        #region Methods

        /// <summary>
        /// Every label gets the "Label" skin and has view state turned off, so text set during one
        /// request is not carried into the next postback and must be set again on each request.
        /// </summary>
        private static SolneZa.SDK.Web.UI.Label CreateLabel(string id, string text)
        {
            SolneZa.SDK.Web.UI.Label label = new SolneZa.SDK.Web.UI.Label();
            label.SkinID = "Label";
            label.ID = id;
            label.EnableViewState = false;
            // A null text skips the assignment, leaving Text at the control's default.
            if (text != null)
                label.Text = text;
            return label;
        }

        /// <summary>
        /// Only the ID is set; cells, visibility and styling are left to other code.
        /// </summary>
        private static HtmlTableRow CreateRow(string id)
        {
            HtmlTableRow row = new HtmlTableRow();
            row.ID = id;
            return row;
        }

        #endregion
    }
}
