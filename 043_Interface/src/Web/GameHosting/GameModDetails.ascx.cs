/*
 * An editing form for one game mod. On the first request it fills the game's pick lists and copies
 * the selected mod into the controls. On a postback, the tab toolbar's save button copies the
 * controls back onto a mod and stores it, and its delete button removes the mod and goes back to
 * the game's edit page. Each handler looks the mod up again with GetSelectedMod instead of keeping
 * it between requests, so the controls alone carry the form across postbacks.
 */
using System.Web.UI.HtmlControls;
using Telerik.Web.UI;


namespace Web.GameHosting
{
    /// <summary>
    /// Code-behind for the user control; each protected field below is bound to the markup control
    /// with the same ID.
    /// </summary>
    public class GameModDetails : SolneZa.SDK.Web.LayoutUserControl
    {
        #region Controls

        protected RadAjaxManagerProxy RadAjaxManager1;
        protected SolneZa.SDK.Web.UI.Panel PanelContainer;
        protected RadTabStrip RadTabStripModDetails;
        protected RadTab TabModInfo;
        protected RadTab TabAddLines;
        protected RadTab TabRemoveLines;
        protected Web.Base.TabToolBar TabToolBar1;
        protected RadMultiPage RadMultiPageModDetails;
        protected RadPageView PageViewModInformation;
        protected RadPageView PageViewAddLines;
        protected RadPageView PageViewRemoveLines;
        protected SolneZa.SDK.Web.UI.Panel PanelInfoContainer;

        protected SolneZa.SDK.Web.UI.Label LabelModName;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxModName;
        protected SolneZa.SDK.Web.UI.RequiredFieldValidator RequiredFieldValidatorModName;

        protected HtmlTableRow TRImageUrl;
        protected SolneZa.SDK.Web.UI.Label LabelImageUrl;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxImageUrl;

        protected SolneZa.SDK.Web.UI.Label LabelModGroup;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxModGroup;
        protected SolneZa.SDK.Web.UI.Label LabelComments;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxComments;
        protected SolneZa.SDK.Web.UI.Label LabelIncrementalVersion;
        protected SolneZa.SDK.Web.UI.NumericTextBox NumericTextBoxIncrementalVersion;
        protected SolneZa.SDK.Web.UI.Label LabelInstallMessage;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxInstallMessage;
        protected SolneZa.SDK.Web.UI.Label LabelHomePage;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxHomePage;
        protected SolneZa.SDK.Web.UI.RegularExpressionValidator RegularExpressionValidatorHomePage;
        protected SolneZa.SDK.Web.UI.Label LabelHelp;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxHelp;
        protected SolneZa.SDK.Web.UI.RegularExpressionValidator RegularExpressionValidatorHelp;
        protected SolneZa.SDK.Web.UI.Label LabelWinFile;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxWinFile;
        protected SolneZa.SDK.Web.UI.Label LabelLinFile;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxLinFile;
        protected SolneZa.SDK.Web.UI.Label LabelExtractPath;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxExtractPath;
        protected SolneZa.SDK.Web.UI.Label LabelCommandLine;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxCommandLine;

        protected SolneZa.SDK.Web.UI.Label LabelRequiredMods;
        protected SolneZa.SDK.Web.UI.ListBox ListBoxRequiredMods;
        protected SolneZa.SDK.Web.UI.Label LabelIncompatibleMods;
        protected SolneZa.SDK.Web.UI.ListBox ListBoxIncompatibleMods;
        protected SolneZa.SDK.Web.UI.Label LabelRequiredUpdates;
        protected SolneZa.SDK.Web.UI.ListBox ListBoxRequiredUpdates;

        protected SolneZa.SDK.Web.UI.Label LabelInstallType;
        protected SolneZa.SDK.Web.UI.RadioButton RadioButtonBoth;
        protected SolneZa.SDK.Web.UI.RadioButton RadioButtonDefaultValues;
        protected SolneZa.SDK.Web.UI.RadioButton RadioButtonConfigEditor;
        protected SolneZa.SDK.Web.UI.RadioButton RadioButtonSilent;

        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxInstalledByDefault;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxAlwaysUpdate;

        protected HtmlTableRow TRAskHostname;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxAskHostname;
        protected HtmlTableRow TRAskPassword;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxAskRConPassword;
        protected HtmlTableRow TRAskPrivatePassword;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxAskPrivatePassword;

        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxUninstallable;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxDisableRestart;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxUserAccess;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxResellerAccess;
        protected SolneZa.SDK.Web.UI.CheckBox CheckBoxSubAdminAccess;

        protected Web.Base.RecordInformation RecordInformation1;

        protected Web.Base.Grid GridAddLines;
        protected Web.Base.Grid GridRemoveLines;

        #endregion

        /// <summary>
        /// The click handler is attached on every request, postbacks included, because the button
        /// event is raised after load. The form is filled only on the first request so that posted
        /// values are not overwritten.
        /// </summary>
        protected override void OnLoad(System.EventArgs e)
        {
            base.OnLoad(e);
            // If the toolbar or its inner ToolBar is missing, no handler is attached and save and
            // delete never run.
            if (TabToolBar1 != null && TabToolBar1.ToolBar != null) TabToolBar1.ToolBar.ButtonClick += ToolBar_ButtonClick;
            if (!IsPostBack) ShowMod();
        }

        private void ToolBar_ButtonClick(object sender, RadToolBarEventArgs e)
        {
            // Button values are matched exactly, and any other value is ignored.
            switch (e.Item.Value)
            {
                case "save": SaveMod(); break;
                case "delete": DeleteMod(); break;
            }
        }

        /// <summary>
        /// Returns null when there is no toolbar or it has no "Message1" child of the Message type,
        /// so callers must allow for null.
        /// </summary>
        private SolneZa.SDK.Web.UI.Message ToolBarMessage
        {
            get { return TabToolBar1 == null ? null : TabToolBar1.FindControl("Message1") as SolneZa.SDK.Web.UI.Message; }
        }

        /// <summary>The game's other mods and its updates, to pick required and incompatible ones from.</summary>
        private void FillLists(int gameId)
        {
            // All three lists are filled together, so a non-empty required-mods list marks the
            // whole set as already filled, and a second call adds no duplicates.
            if (ListBoxRequiredMods.Items.Count > 0) return;
            foreach (SolneZa.GameHosting.SDK.Objects.GameMod other in SolneZa.GameHosting.SDK.Objects.GameMod.GetMods(gameId))
            {
                // Each item's value is the id as text, which Select and Selected parse back with
                // int.Parse.
                ListBoxRequiredMods.Items.Add(new System.Web.UI.WebControls.ListItem(other.Name, other.ModId.ToString()));
                ListBoxIncompatibleMods.Items.Add(new System.Web.UI.WebControls.ListItem(other.Name, other.ModId.ToString()));
            }
            foreach (SolneZa.GameHosting.SDK.Objects.GameUpdate update in SolneZa.GameHosting.SDK.Objects.GameUpdate.GetUpdates(gameId))
                ListBoxRequiredUpdates.Items.Add(new System.Web.UI.WebControls.ListItem(update.Name, update.UpdateId.ToString()));
        }

        /// <summary>
        /// Sets each item's selection to whether its parsed value is in ids, so items not listed
        /// are cleared. For ids {3,7} and items "3","5","7", items 3 and 7 end up selected and 5
        /// unselected; a null ids clears every item.
        /// </summary>
        private static void Select(System.Web.UI.WebControls.ListBox list, int[] ids)
        {
            foreach (System.Web.UI.WebControls.ListItem item in list.Items)
                item.Selected = System.Array.IndexOf(ids ?? new int[0], int.Parse(item.Value)) >= 0;
        }

        /// <summary>
        /// Collects the ids of the selected items in list order and returns an empty array, never
        /// null, when nothing is selected.
        /// </summary>
        private static int[] Selected(System.Web.UI.WebControls.ListBox list)
        {
            var ids = new System.Collections.Generic.List<int>();
            foreach (System.Web.UI.WebControls.ListItem item in list.Items)
                if (item.Selected) ids.Add(int.Parse(item.Value));
            return ids.ToArray();
        }

        /// <summary>Fills the form from the mod that the query string names (GameId, ModId).</summary>
        private void ShowMod()
        {
            // The lists are filled before the Select calls below, which would otherwise act on
            // empty lists. They are also filled when no mod is selected, so a new mod can pick
            // from them.
            var game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame();
            if (game != null) FillLists(game.GameId);
            var mod = SolneZa.GameHosting.SDK.Objects.GameMod.GetSelectedMod();
            // With no selected mod, the form keeps its markup defaults and is treated as a new mod
            // on save.
            if (mod == null) return;
            TextBoxModName.Text = mod.Name;
            TextBoxImageUrl.Text = mod.ImageUrl;
            TextBoxModGroup.Text = mod.GroupName;
            TextBoxComments.Text = mod.Comments;
            NumericTextBoxIncrementalVersion.Value = mod.Version;
            TextBoxInstallMessage.Text = mod.PostInstallMessage;
            TextBoxHomePage.Text = mod.HomePageUrl;
            TextBoxHelp.Text = mod.HelpUrl;
            TextBoxWinFile.Text = mod.WindowsFileName;
            TextBoxLinFile.Text = mod.LinuxFileName;
            TextBoxExtractPath.Text = mod.ExtractPath;
            TextBoxCommandLine.Text = mod.CommandLine;
            Select(ListBoxRequiredMods, mod.RequiredMods);
            Select(ListBoxIncompatibleMods, mod.IncompatibleMods);
            Select(ListBoxRequiredUpdates, mod.RequiredUpdates);
            // Masking with both ignores any other flag bits. Both flags checks Both, only
            // DefaultValues checks DefaultValues, only ConfigEditor checks ConfigEditor, and
            // neither checks Silent, so exactly one button is checked. For example,
            // DefaultValues|ConfigEditor gives (x & both) == both, so only RadioButtonBoth is set.
            var both = SolneZa.GameHosting.SDK.Objects.InstallType.DefaultValues | SolneZa.GameHosting.SDK.Objects.InstallType.ConfigEditor;
            RadioButtonBoth.Checked = (mod.InstallType & both) == both;
            RadioButtonDefaultValues.Checked = (mod.InstallType & both) == SolneZa.GameHosting.SDK.Objects.InstallType.DefaultValues;
            RadioButtonConfigEditor.Checked = (mod.InstallType & both) == SolneZa.GameHosting.SDK.Objects.InstallType.ConfigEditor;
            RadioButtonSilent.Checked = (mod.InstallType & both) == 0;
            CheckBoxInstalledByDefault.Checked = mod.DefaultInstall;
            CheckBoxAlwaysUpdate.Checked = mod.UpdateAlwaysVisible;
            CheckBoxUninstallable.Checked = mod.Uninstallable;
            CheckBoxDisableRestart.Checked = mod.DisableRestart;
            CheckBoxUserAccess.Checked = mod.UserAccess;
            CheckBoxResellerAccess.Checked = mod.ResellerAccess;
            CheckBoxSubAdminAccess.Checked = mod.SubAdminAccess;
        }

        /// <summary>Saves the form as the selected mod, or as a new mod of the selected game.</summary>
        protected SolneZa.GameHosting.SDK.Objects.GameMod SaveMod()
        {
            // The message control is looked up before the try block so that the catch can use it.
            var message = ToolBarMessage;
            try
            {
                // Runs the page's validators, such as the mod-name required check and the two URL
                // pattern checks. An invalid form returns null and saves nothing.
                Page.Validate();
                if (!Page.IsValid) return null;
                var mod = SolneZa.GameHosting.SDK.Objects.GameMod.GetSelectedMod();
                // When no mod is selected, a new one is made for the selected game, and its key is
                // generated before any fields are set or Save is called.
                if (mod == null)
                {
                    mod = new SolneZa.GameHosting.SDK.Objects.GameMod();
                    mod.GameId = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().GameId;
                    mod.GenerateKey();
                }
                mod.Name = TextBoxModName.Text;
                mod.ImageUrl = TextBoxImageUrl.Text;
                mod.GroupName = TextBoxModGroup.Text;
                mod.Comments = TextBoxComments.Text;
                // The stored version is read back as an integer here, while ShowMod sets the
                // control's Value.
                mod.Version = NumericTextBoxIncrementalVersion.IntegerValue;
                mod.PostInstallMessage = TextBoxInstallMessage.Text;
                mod.HomePageUrl = TextBoxHomePage.Text;
                mod.HelpUrl = TextBoxHelp.Text;
                mod.WindowsFileName = TextBoxWinFile.Text;
                mod.LinuxFileName = TextBoxLinFile.Text;
                mod.ExtractPath = TextBoxExtractPath.Text;
                mod.CommandLine = TextBoxCommandLine.Text;
                mod.RequiredMods = Selected(ListBoxRequiredMods);
                mod.IncompatibleMods = Selected(ListBoxIncompatibleMods);
                mod.RequiredUpdates = Selected(ListBoxRequiredUpdates);
                // Reverses the mapping in ShowMod: it starts from Silent and ORs in a flag for
                // each checked option. For example, RadioButtonBoth adds both DefaultValues and
                // ConfigEditor, while RadioButtonConfigEditor adds only ConfigEditor.
                var installType = SolneZa.GameHosting.SDK.Objects.InstallType.Silent;
                if (RadioButtonBoth.Checked || RadioButtonDefaultValues.Checked) installType |= SolneZa.GameHosting.SDK.Objects.InstallType.DefaultValues;
                if (RadioButtonBoth.Checked || RadioButtonConfigEditor.Checked) installType |= SolneZa.GameHosting.SDK.Objects.InstallType.ConfigEditor;
                mod.InstallType = installType;
                mod.DefaultInstall = CheckBoxInstalledByDefault.Checked;
                mod.UpdateAlwaysVisible = CheckBoxAlwaysUpdate.Checked;
                mod.Uninstallable = CheckBoxUninstallable.Checked;
                mod.DisableRestart = CheckBoxDisableRestart.Checked;
                mod.UserAccess = CheckBoxUserAccess.Checked;
                mod.ResellerAccess = CheckBoxResellerAccess.Checked;
                mod.SubAdminAccess = CheckBoxSubAdminAccess.Checked;
                // Save is called only after every field has been copied, so one call stores the
                // whole form.
                mod.Save();
                // The returned mod lets callers tell success from failure, since both the invalid
                // and error paths return null.
                if (message != null)
                {
                    message.ShowMessage(SolneZa.GameHosting.SDK.Resources.Objects.GameMod.Message_Saved);
                }
                return mod;
            }
            catch (System.Exception ex)
            {
                // Without a message control the exception goes up to the page. With one, it is
                // shown there and null is returned.
                if (message == null) throw;
                message.ShowErrorMessage(ex);
                return null;
            }
        }

        protected void DeleteMod()
        {
            try
            {
                // The redirect comes after Delete, so a failed delete skips it and the error is
                // shown instead.
                SolneZa.GameHosting.SDK.Objects.GameMod.GetSelectedMod().Delete();
                // Passing false lets the current request finish rather than ending the response at
                // once. The GameId query value is passed through so the game's edit page opens on
                // the same game.
                Response.Redirect("~/Interface/GameHosting/EditGame.aspx?gameid=" + Request.QueryString["GameId"], false);
            }
            catch (System.Exception ex)
            {
                ToolBarMessage.ShowErrorMessage(ex);
            }
        }
    }
}
