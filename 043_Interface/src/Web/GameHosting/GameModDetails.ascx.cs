using System.Web.UI.HtmlControls;
using Telerik.Web.UI;


namespace Web.GameHosting
{
    /// <summary>
    /// Code-behind for GameModDetails.ascx; each protected field binds by name to the control with
    /// the same ID in the markup, so renaming either side leaves the field null at runtime.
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

        /// <summary>
        /// TRImageUrl, TRAskHostname, TRAskPassword and TRAskPrivatePassword are server-side rows
        /// declared visible="false"; they only render if code sets Visible to true, and hidden
        /// rows' inputs are not posted back.
        /// </summary>
        protected HtmlTableRow TRImageUrl;
        protected SolneZa.SDK.Web.UI.Label LabelImageUrl;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxImageUrl;

        protected SolneZa.SDK.Web.UI.Label LabelModGroup;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxModGroup;
        protected SolneZa.SDK.Web.UI.Label LabelComments;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxComments;
        protected SolneZa.SDK.Web.UI.Label LabelIncrementalVersion;
        /// <summary>
        /// Staff are told to raise this value whenever the mod's files change; an installed mod
        /// then offers an update.
        /// </summary>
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
        /// <summary>
        /// A blank value marks the mod as unsupported on Windows and "none" means no file is
        /// needed; TextBoxLinFile follows the same rule for Linux.
        /// </summary>
        protected SolneZa.SDK.Web.UI.TextBox TextBoxWinFile;
        protected SolneZa.SDK.Web.UI.Label LabelLinFile;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxLinFile;
        protected SolneZa.SDK.Web.UI.Label LabelExtractPath;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxExtractPath;
        protected SolneZa.SDK.Web.UI.Label LabelCommandLine;
        protected SolneZa.SDK.Web.UI.TextBox TextBoxCommandLine;

        protected SolneZa.SDK.Web.UI.Label LabelRequiredMods;
        /// <summary>
        /// The three list boxes allow multiple selection and post back ModId or UpdateId values,
        /// not names.
        /// </summary>
        protected SolneZa.SDK.Web.UI.ListBox ListBoxRequiredMods;
        protected SolneZa.SDK.Web.UI.Label LabelIncompatibleMods;
        protected SolneZa.SDK.Web.UI.ListBox ListBoxIncompatibleMods;
        protected SolneZa.SDK.Web.UI.Label LabelRequiredUpdates;
        protected SolneZa.SDK.Web.UI.ListBox ListBoxRequiredUpdates;

        protected SolneZa.SDK.Web.UI.Label LabelInstallType;
        /// <summary>
        /// The four radio buttons share GroupName "InstallType", so exactly one is checked;
        /// RadioButtonBoth is checked initially.
        /// </summary>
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

        /// <summary>
        /// Both grids allow adding rows but have paging, sorting and filtering turned off, so every
        /// line is shown at once.
        /// </summary>
        protected Web.Base.Grid GridAddLines;
        protected Web.Base.Grid GridRemoveLines;

        #endregion
    }
}
