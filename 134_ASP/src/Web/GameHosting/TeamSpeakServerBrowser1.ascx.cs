/*
 * Renders a members-area panel for a TeamSpeak 3 game server. On load it checks that the server
 * exists, is online and has the TeamSpeak3 server type, then works out a reset window from custom
 * fields. It then queries the server for its client list and fills the literals with name,
 * address, template and occupancy. Any exception along the way is handed to ShowError, so literals
 * after the failing step stay unfilled. The players array fetched in Page_Load is the one
 * DataGridTeamSpeak_Bind gives to the grid.
 */
#region Using Directives

using System;
using System.Linq;
using System.Web;
using System.Web.Security;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using System.Web.UI.HtmlControls;
using System.Collections.Generic;

using SolneZa.GameHosting.SDK.Objects;
using SolneZa.SDK.Database;
using SolneZa.SDK.Objects;
using SolneZa.SDK.VFS;

using SolneZa.SDK.Web;
using SolneZa.SDK.Web.MembersArea;

using SolneZa.TeamSpeak3.SDK;
using SolneZa.GameHosting.SDK;

#endregion

namespace Web.GameHosting
{
    /// <summary>
    /// Shows the TeamSpeak 3 server details, its connected players and the time left until the server reset
    /// </summary>
    public partial class TeamSpeakServerBrowser1 : MembersAreaUserControl
    {
        #region Variables

        /// <summary>
        /// Set only by the query in Page_Load, so it stays null if an earlier step throws and the
        /// grid then binds to null.
        /// </summary>
        Player[] players;
        /// <summary>
        /// Counts only clients whose Type is false, not every entry in players.
        /// </summary>
        int currentPlayers = 0;
        String port = "";
        /// <summary>
        /// ServerReset is the stored start, MaximumServerReset is when the reset falls due, and
        /// MinimumServerReset is when the countdown window opens.
        /// </summary>
        DateTime ServerReset;
        DateTime MaximumServerReset;
        DateTime MinimumServerReset;
        DateTime CurrentServerReset;

        #endregion

        #region Methods

        protected void Page_Load(object sender, EventArgs e)
        {
            try
            {
                Ready.ajaxReady = true;

                // These errors carry no message; the outer catch passes them to ShowError and the
                // rest of the method is skipped.
                if (this.GameServer == null) throw new UserErrorException();
                if (!this.GameServer.IsOnline) throw new UserErrorException();
                if (this.GameServer.Game.ServerType.Name != "TeamSpeak3")
                {
                    throw new UserErrorException("Invalid Server Type.");

                }
                Server l_q = this.GameServer.GetGame(this.GameServer);
                //Datumrechnung für Reset
                ServerReset = Convert.ToDateTime(GameServer.CustomFields["ServerReset"]);
                // The server's own ResetCounter sets the due date and the game's ResetCounter sets
                // the window length: with 30 and 7 days, the reset is due 30 days after
                // ServerReset and the window opens at day 23.
                MaximumServerReset = ServerReset.AddDays(Convert.ToDouble(GameServer.CustomFields["ResetCounter"]));
                MinimumServerReset = MaximumServerReset.AddDays(-Convert.ToDouble(GameServer.Game.CustomFields["ResetCounter"]));
                CurrentServerReset = DateTime.Now;
                // A game-level ResetCounter of zero skips all reset handling, and ResetReady is
                // then left as it was.
                if (Convert.ToInt32(GameServer.Game.CustomFields["ResetCounter"]) != 0)
                {
                    // Once the due date has passed, no countdown text is written; only the mail
                    // and the automated update run, each behind its own game flag.
                    if (MaximumServerReset <= CurrentServerReset)
                    {
                        if (Convert.ToBoolean(GameServer.Game.CustomFields["ResetMail"]) == true)
                        {
                            GameServer.SendManagementEmail();
                        }
                        if (Convert.ToBoolean(GameServer.Game.CustomFields["ResetAutomation"]) == true)
                        {
                            UpdateGame(GameServer.Game);
                        }

                    }
                    else
                    {
                        // Inside the window the countdown runs to the due date; before the window
                        // it runs to the window's start.
                        if (MinimumServerReset <= CurrentServerReset)
                        {
                            //Berechnung der verbleibenden Zeit bis zum Server Reset;
                            DateTime dtTS = MaximumServerReset;
                            DateTime dtNU = DateTime.Now;
                            TimeSpan tsDiff = dtTS - dtNU;
                            TimeSpan hours = new TimeSpan(48, 0, 0);
                            // Trace: 30h is under 48h, so hours drops to zero, 30h is above zero
                            // and under two days, giving case 2; 72h keeps hours at 48h and gives
                            // case 3; case 1 is left only for zero or negative spans or exactly
                            // 48h.
                            if (tsDiff < hours)
                            {
                                hours = new TimeSpan(0, 0, 0);
                            }
                            TimeSpan clock = new TimeSpan(2, 0, 0, 0);
                            int i = 1;
                            if (tsDiff > hours)
                            {
                                if (tsDiff < clock)
                                    i = 2;
                                else
                                    i = 3;
                            }
                            // Cases 2 and 3 write the same text, e.g. 30h becomes "1 Tage : 6
                            // Stunden : 0 Minuten"; case 1 prints the raw TimeSpan followed by "
                            // Stunden".
                            switch (i)
                            {
                                case 1:

                                    this.LiteralResetTitleTimeLeft.Text = "verbleibender Zeitraum";
                                    this.LiteralResetTimeLeft.Text = tsDiff + " Stunden";
                                    break;
                                case 2:
                                    this.LiteralResetTitleTimeLeft.Text = "verbleibender Zeitraum";
                                    this.LiteralResetTimeLeft.Text = tsDiff.Days + " Tage : " + tsDiff.Hours + " Stunden" + " : " + tsDiff.Minutes + " Minuten";
                                    break;
                                case 3:
                                    this.LiteralResetTitleTimeLeft.Text = "verbleibender Zeitraum";
                                    this.LiteralResetTimeLeft.Text = tsDiff.Days + " Tage : " + tsDiff.Hours + " Stunden" + " : " + tsDiff.Minutes + " Minuten";
                                    break;
                            }
                        }
                        else
                        {
                            //Berechnung der ablaufenden reset-Zeit
                            DateTime dtTS = MinimumServerReset;
                            DateTime dtNU = DateTime.Now;
                            TimeSpan tsDiff = dtTS - dtNU;
                            TimeSpan hours = new TimeSpan(48, 0, 0);
                            TimeSpan clock = new TimeSpan(2, 0, 0, 0);
                            // Same classification as the window branch above, but measured against
                            // the window's start.
                            int i = 1;
                            if (tsDiff < hours)
                            {
                                hours = new TimeSpan(0, 0, 0);
                            }
                            if (tsDiff > hours)
                            {
                                if (tsDiff < clock)
                                    i = 2;
                                else
                                    i = 3;
                            }
                            switch (i)
                            {
                                case 1:

                                    this.LiteralResetTitleTimeLeft.Text = "verbleibender Zeitraum";
                                    this.LiteralResetTimeLeft.Text = tsDiff + " Stunden";
                                    break;
                                case 2:
                                    this.LiteralResetTitleTimeLeft.Text = "verbleibender Zeitraum";
                                    this.LiteralResetTimeLeft.Text = tsDiff.Days + " Tage : " + tsDiff.Hours + " Stunden" + " : " + tsDiff.Minutes + " Minuten";
                                    break;
                                case 3:
                                    this.LiteralResetTitleTimeLeft.Text = "verbleibender Zeitraum";
                                    this.LiteralResetTimeLeft.Text = tsDiff.Days + " Tage : " + tsDiff.Hours + " Stunden" + " : " + tsDiff.Minutes + " Minuten";
                                    break;
                            }

                        }
                    }
                    ResetReady.ajaxReady = true;
                }
                
                
                TeamSpeakEntities teamSpeak = new TeamSpeakEntities();
                try
                {
                    // The as cast gives null rather than throwing when RawEntity is not a
                    // TeamSpeakEntities, and the instance created just above is replaced either
                    // way.
                    teamSpeak = GameServer.RawEntity as TeamSpeakEntities;
                }
                catch (Exception esd)
                {
                    throw new UserErrorException("An error accoured retriving the TeamSpeak game server.", false, esd);
                }

                try
                {
                    // Login, port selection, player fetch and logout must run in this order on the
                    // same QueryManager; the timeout is set after the port is selected.
                    QueryManager qm = new QueryManager(teamSpeak, this.VirtualFileSystem);
                    qm.LoginQuery();
                    // GameServerId selects the virtual server by port and is also shown as the
                    // port in the address literal.
                    qm.runCommand("use port=" + GameServer.GameServerId);
                    qm.TimeOut = 10000;
                    players = qm.GetPlayers();
                    qm.LogoutQuery();
                }
                catch (Exception em)
                {
                    throw new UserErrorException("An error accoured retriving players.", false, em);
                }

                // An empty result only changes the title; the count below still runs and shows 0
                // against the maximum.
                List<Player> l_Players = players.ToList<Player>();

                if (l_Players.Count == 0)
                {
                    this.LiteralTitle.Text = "Keine Spieler auf dem Server.";
                }

                for (int i = 0; i < players.Length; i++)
                {
                    if (players[i].Type == false)
                    {
                        currentPlayers++;
                    }
                }
                this.LiteralServerName.Text = teamSpeak.serverName;
                this.LiteralServerNameValue.Text = GameServer.Name;
                port = GameServer.GameServerId.ToString();
                this.LiteralIpPortValue.Text = l_q.IP + ":" + port;
                this.LiteralTemplateName.Text = GameServer.Game.Name;
                // Shown as current over maximum clients, e.g. 3/32, with the maximum read from the
                // TeamSpeak entity rather than the game settings.
                this.LiteralOnlinePlayersValue.Text = currentPlayers.ToString() + "/" + teamSpeak.maxClients.ToString();

            }
            catch (Exception l)
            {
                this.ShowError(l);
            }
        }

        public void DataGridTeamSpeak_Bind(object sender, EventArgs e)
        {
            // Only assigns the source; the grid still needs a DataBind call elsewhere to render
            // it.
            DataGridTeamSpeak.DataSource = players;
        }
        /// <summary>
        /// True only when both arguments match, a nick of 0 with type 1.
        /// </summary>
        public Boolean isQueryClient(int nick, int type)
        {
            if (nick == 0 && type == 1)
                return true;
            return false;
        }
        /// <summary>
        /// Decides on type alone; nick is not consulted.
        /// </summary>
        public Boolean isNormalClient(int nick, int type)
        {
            if (type == 0)
                return true;
            return false;
        }
        #endregion
    }
}
