/*
 * Builds, in code, part of a user control's server-control tree: a hidden placeholder of status
 * fields with start, restart and stop buttons, plus edit fields for a name, a welcome message, a
 * "Private" checkbox row and a password row. Each builder method creates one control, applies its
 * skin, sets its ID and fixed properties, and stores it in a class member when it has an ID. It
 * attaches any children in a fixed order and returns the control to the builder that called it.
 * Literal HTML fragments open and close table tags across sibling controls, so the order of the
 * add calls decides both layout and whether the HTML is well formed. Every builder also passes the
 * new control to __PageInspector_SetTraceData before returning it.
 */
namespace ASP {
    using System.Web;
    using System.Web.Caching;
    using System.Web.Security;
    using System.Web.SessionState;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using Telerik.Web;
    using Telerik.Web.UI;
    using Telerik.Web.UI.Upload;
    using SolneZa.SDK;
    using SolneZa.SDK.SoapApi;
    using SolneZa.SDK.Web;
    using SolneZa.SDK.Web.UI;
    
    
    public partial class interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx : Web.GameHosting.TeamSpeakServerBrowser1 {
        
        /// <summary>
        /// Builds the PlaceHolderService container and its 57 children, in this order: an opening
        /// literal, the TRServiceOwner row, then one block per status field (virtual server id,
        /// status, uptime, users online, packets and bytes sent and received, and bandwidth in and
        /// out over the last second and the last minute). Each block is a caption label, a literal,
        /// a "...Display" value label and a literal. The three link buttons sit after the status
        /// block, and the TRServiceMessage row and a closing literal come last. The container
        /// starts hidden, so none of these children render until code makes PlaceHolderService
        /// visible.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.PlaceHolder __BuildControlPlaceHolderService() {
            SolneZa.SDK.Web.UI.PlaceHolder @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.PlaceHolder();
            // The member is assigned before any child builder runs, so PlaceHolderService already
            // points at this container while its children are still being built.
            this.PlaceHolderService = @__ctrl;
            @__ctrl.ID = "PlaceHolderService";
            // Visible is false from the start, so the whole subtree, including the buttons and
            // rows added below, is left out of the output until something sets
            // PlaceHolderService.Visible to true on the current request.
            @__ctrl.Visible = false;
            // Only the first literal is built here; every other child is built just before it is
            // added, so build order and add order are the same.
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control340();
            System.Web.UI.HtmlControls.HtmlTableRow __ctrl2;
            System.Web.UI.LiteralControl __ctrl3;
            SolneZa.SDK.Web.UI.Label __ctrl4;
            System.Web.UI.LiteralControl __ctrl5;
            SolneZa.SDK.Web.UI.Label __ctrl6;
            System.Web.UI.LiteralControl __ctrl7;
            SolneZa.SDK.Web.UI.Label __ctrl8;
            System.Web.UI.LiteralControl __ctrl9;
            SolneZa.SDK.Web.UI.Label __ctrl10;
            System.Web.UI.LiteralControl __ctrl11;
            SolneZa.SDK.Web.UI.LinkButton __ctrl12;
            SolneZa.SDK.Web.UI.LinkButton __ctrl13;
            SolneZa.SDK.Web.UI.LinkButton __ctrl14;
            System.Web.UI.LiteralControl __ctrl15;
            SolneZa.SDK.Web.UI.Label __ctrl16;
            System.Web.UI.LiteralControl __ctrl17;
            SolneZa.SDK.Web.UI.Label __ctrl18;
            System.Web.UI.LiteralControl __ctrl19;
            SolneZa.SDK.Web.UI.Label __ctrl20;
            System.Web.UI.LiteralControl __ctrl21;
            SolneZa.SDK.Web.UI.Label __ctrl22;
            System.Web.UI.LiteralControl __ctrl23;
            SolneZa.SDK.Web.UI.Label __ctrl24;
            System.Web.UI.LiteralControl __ctrl25;
            SolneZa.SDK.Web.UI.Label __ctrl26;
            System.Web.UI.LiteralControl __ctrl27;
            SolneZa.SDK.Web.UI.Label __ctrl28;
            System.Web.UI.LiteralControl __ctrl29;
            SolneZa.SDK.Web.UI.Label __ctrl30;
            System.Web.UI.LiteralControl __ctrl31;
            SolneZa.SDK.Web.UI.Label __ctrl32;
            System.Web.UI.LiteralControl __ctrl33;
            SolneZa.SDK.Web.UI.Label __ctrl34;
            System.Web.UI.LiteralControl __ctrl35;
            SolneZa.SDK.Web.UI.Label __ctrl36;
            System.Web.UI.LiteralControl __ctrl37;
            SolneZa.SDK.Web.UI.Label __ctrl38;
            System.Web.UI.LiteralControl __ctrl39;
            SolneZa.SDK.Web.UI.Label __ctrl40;
            System.Web.UI.LiteralControl __ctrl41;
            SolneZa.SDK.Web.UI.Label __ctrl42;
            System.Web.UI.LiteralControl __ctrl43;
            SolneZa.SDK.Web.UI.Label __ctrl44;
            System.Web.UI.LiteralControl __ctrl45;
            SolneZa.SDK.Web.UI.Label __ctrl46;
            System.Web.UI.LiteralControl __ctrl47;
            SolneZa.SDK.Web.UI.Label __ctrl48;
            System.Web.UI.LiteralControl __ctrl49;
            SolneZa.SDK.Web.UI.Label __ctrl50;
            System.Web.UI.LiteralControl __ctrl51;
            SolneZa.SDK.Web.UI.Label __ctrl52;
            System.Web.UI.LiteralControl __ctrl53;
            SolneZa.SDK.Web.UI.Label __ctrl54;
            System.Web.UI.LiteralControl __ctrl55;
            System.Web.UI.HtmlControls.HtmlTableRow __ctrl56;
            System.Web.UI.LiteralControl __ctrl57;
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl1);
            // The owner row is a server-side table row placed right after the opening literal, so
            // it falls inside whatever table markup that literal opens.
            __ctrl2 = this.__BuildControlTRServiceOwner();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl2);
            __ctrl3 = this.__BuildControl__control348();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl3);
            // From here on, each status field takes four children: the caption label
            // (LabelVirtualServerId), a literal, the value label (LabelVirtualServerIdDisplay),
            // then another literal. Removing one half of a pair leaves the surrounding literals'
            // tags unbalanced.
            __ctrl4 = this.__BuildControlLabelVirtualServerId();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl4);
            __ctrl5 = this.__BuildControl__control349();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl5);
            __ctrl6 = this.__BuildControlLabelVirtualServerIdDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl6);
            __ctrl7 = this.__BuildControl__control350();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl7);
            // Status follows the same caption, literal, value pattern, but the literal after its
            // value label is followed directly by the three link buttons rather than by the next
            // caption.
            __ctrl8 = this.__BuildControlLabelServiceStatus();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl8);
            __ctrl9 = this.__BuildControl__control351();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl9);
            __ctrl10 = this.__BuildControlLabelServiceStatusDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl10);
            __ctrl11 = this.__BuildControl__control352();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl11);
            // Start, restart and stop are added one after another with no literal between them, so
            // they render next to each other inside whatever cell the preceding literal opened.
            // The literal added after them (__control353) closes that cell before the uptime
            // caption.
            __ctrl12 = this.__BuildControlLinkButtonStart();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl12);
            __ctrl13 = this.__BuildControlLinkButtonRestart();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl13);
            __ctrl14 = this.__BuildControlLinkButtonStop();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl14);
            __ctrl15 = this.__BuildControl__control353();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl15);
            // Uptime and the remaining traffic counters repeat the four-child caption and value
            // pattern without any extra controls in between.
            __ctrl16 = this.__BuildControlLabelServiceUptime();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl16);
            __ctrl17 = this.__BuildControl__control354();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl17);
            __ctrl18 = this.__BuildControlLabelServiceUptimeDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl18);
            __ctrl19 = this.__BuildControl__control355();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl19);
            __ctrl20 = this.__BuildControlLabelServiceTotalUsersOnline();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl20);
            __ctrl21 = this.__BuildControl__control356();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl21);
            __ctrl22 = this.__BuildControlLabelServiceTotalUsersOnlineDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl22);
            __ctrl23 = this.__BuildControl__control357();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl23);
            __ctrl24 = this.__BuildControlLabelServicePacketsSent();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl24);
            __ctrl25 = this.__BuildControl__control358();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl25);
            __ctrl26 = this.__BuildControlLabelServicePacketsSentDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl26);
            __ctrl27 = this.__BuildControl__control359();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl27);
            __ctrl28 = this.__BuildControlLabelServiceBytesSent();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl28);
            __ctrl29 = this.__BuildControl__control360();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl29);
            __ctrl30 = this.__BuildControlLabelServiceBytesSentDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl30);
            __ctrl31 = this.__BuildControl__control361();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl31);
            __ctrl32 = this.__BuildControlLabelServicePacketsReceived();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl32);
            __ctrl33 = this.__BuildControl__control362();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl33);
            __ctrl34 = this.__BuildControlLabelServicePacketsReceivedDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl34);
            __ctrl35 = this.__BuildControl__control363();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl35);
            __ctrl36 = this.__BuildControlLabelServiceBytesReceived();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl36);
            __ctrl37 = this.__BuildControl__control364();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl37);
            __ctrl38 = this.__BuildControlLabelServiceBytesReceivedDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl38);
            __ctrl39 = this.__BuildControl__control365();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl39);
            // The bandwidth fields come in two windows, last second and last minute, each with an
            // inbound and an outbound pair, added in the order in-sec, out-sec, in-min, out-min.
            __ctrl40 = this.__BuildControlLabelServiceBwidthInLastSec();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl40);
            __ctrl41 = this.__BuildControl__control366();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl41);
            __ctrl42 = this.__BuildControlLabelServiceBwidthInLastSecDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl42);
            __ctrl43 = this.__BuildControl__control367();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl43);
            __ctrl44 = this.__BuildControlLabelServiceBwidthOutLastSec();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl44);
            __ctrl45 = this.__BuildControl__control368();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl45);
            __ctrl46 = this.__BuildControlLabelServiceBwidthOutLastSecDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl46);
            __ctrl47 = this.__BuildControl__control369();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl47);
            __ctrl48 = this.__BuildControlLabelServiceBwidthInLastMin();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl48);
            __ctrl49 = this.__BuildControl__control370();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl49);
            __ctrl50 = this.__BuildControlLabelServiceBwidthInLastMinDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl50);
            __ctrl51 = this.__BuildControl__control371();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl51);
            __ctrl52 = this.__BuildControlLabelServiceBwidthOutLastMin();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl52);
            __ctrl53 = this.__BuildControl__control372();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl53);
            __ctrl54 = this.__BuildControlLabelServiceBwidthOutLastMinDisplay();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl54);
            __ctrl55 = this.__BuildControl__control373();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl55);
            // The message row comes after every counter, and __control382 is the last child,
            // closing the markup that the earlier literals left open.
            __ctrl56 = this.__BuildControlTRServiceMessage();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl56);
            __ctrl57 = this.__BuildControl__control382();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl57);
            // The trace hook gets a five-element array: the control, null, two fixed integers and
            // a flag. In every builder shown here the flag is true for LiteralControl instances
            // and false for all other control types.
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        44844,
                        12295,
                        false});
            // The caller gets back the placeholder with all 57 children attached; adding it to a
            // parent is the caller's job.
            return @__ctrl;
        }

        /// <summary>
        /// Returns a new literal holding a line break and indentation only; it still becomes a
        /// child control and renders as that whitespace.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control383() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        57139,
                        22,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens a table with the Table class, adds a spacer row whose single cell spans both
        /// columns, then opens a new row and its FieldName cell and leaves them open. The next
        /// sibling, LabelServiceName, renders inside that cell, and __control385 closes it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control384() {
            System.Web.UI.LiteralControl @__ctrl;
            // The string is joined from several constants; the breaks between them fall inside
            // words such as "Table", which is harmless because the pieces are concatenated into
            // one string before use.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                        <table cellspacing=\"0\" cellpadding=\"0\" border=\"0\" class=\"Tab" +
                    "le\">\r\n                            <tr>\r\n                                <td " +
                    "class=\"SolneZa_VerticalSpacer\" colspan=\"2\">\r\n                                " +
                    "</td>\r\n                            </tr>\r\n                            <tr>\r\n    " +
                    "                            <td class=\"FieldName\">\r\n                        " +
                    "            ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        57248,
                        407,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Name:" caption. The "Label" skin is applied before ID, EnableViewState and
        /// Text are set, so these later assignments overwrite any value the skin gave the same
        /// properties.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceName() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceName = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceName";
            // With view state off, a Text value changed at runtime is not kept across postbacks;
            // the label shows "Name:" again unless code sets it on every request.
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "Name:";
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        57655,
                        167,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the caption cell and opens the FieldValue cell that holds TextBoxServiceName; its
        /// closing tag comes from __control386.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control385() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"Fiel" +
                    "dValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        57822,
                        134,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the name input with the "TextBox" skin. Unlike the caption labels, view state is
        /// left at its default, and the typed value comes back from the posted form on each
        /// postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxServiceName() {
            SolneZa.SDK.Web.UI.TextBox @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.TextBox();
            this.TextBoxServiceName = @__ctrl;
            @__ctrl.SkinID = "TextBox";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxServiceName";
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        57956,
                        78,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the value cell and the name row, then opens the welcome row. Its caption cell
        /// carries both FieldName and Top, the only caption cell in this part with a second class.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control386() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                   " +
                    "         <tr>\r\n                                <td class=\"FieldName Top\">\r\n       " +
                    "                             ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58034,
                        206,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Welcome Message:" caption. It follows the same order as LabelServiceName:
        /// skin first, then ID, view state off, then the fixed Text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceWelcome() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceWelcome = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceWelcome";
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "Welcome Message:";
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58240,
                        181,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Same markup as __control385: it closes the caption cell and opens the value cell for
        /// TextBoxServiceWelcome.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control387() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"Fiel" +
                    "dValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58421,
                        134,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the welcome-message input. TextMode is not set here, so it keeps the TextBox
        /// default unless the skin changes it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxServiceWelcome() {
            SolneZa.SDK.Web.UI.TextBox @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.TextBox();
            this.TextBoxServiceWelcome = @__ctrl;
            @__ctrl.SkinID = "TextBox";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxServiceWelcome";
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58555,
                        81,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the welcome value cell and its row but leaves the table open, so the server-side
        /// TRServicePrivate row that follows renders inside the same table.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control388() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n        " +
                    "                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58636,
                        104,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the caption cell of the private row as a server-side HtmlTableCell, because an
        /// HtmlTableRow's Cells collection holds cell objects rather than literal td text. The cell
        /// holds only a whitespace literal, so this row's caption column is blank.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control390() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            // The class goes through Attributes, so it renders as a plain class attribute on the
            // td, matching the FieldName class used in the literal markup rows.
            @__ctrl.Attributes["class"] = "FieldName";
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control391();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl1);
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58815,
                        61,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace only, indented to match the content of a cell built from the private-row
        /// caption cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control391() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58837,
                        34,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the value cell of the private row: a whitespace literal, CheckBoxServicePrivate,
        /// then another whitespace literal, added in that order so the checkbox sits between the
        /// two.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control392() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            @__ctrl.Attributes["class"] = "FieldValue";
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control393();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl1);
            SolneZa.SDK.Web.UI.CheckBox __ctrl2;
            __ctrl2 = this.__BuildControlCheckBoxServicePrivate();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control394();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl3);
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58910,
                        240,
                        false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control393() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58933,
                        38,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the checkbox with the "CheckBox" skin. Its Text "Private" renders as the caption
        /// beside the box, and view state stays at its default, unlike the caption labels.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.CheckBox __BuildControlCheckBoxServicePrivate() {
            SolneZa.SDK.Web.UI.CheckBox @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.CheckBox();
            this.CheckBoxServicePrivate = @__ctrl;
            @__ctrl.SkinID = "CheckBox";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "CheckBoxServicePrivate";
            @__ctrl.Text = "Private";
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58971,
                        140,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Trailing whitespace placed after the checkbox and before the cell's closing tag.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control394() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59111,
                        34,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills a row's cell collection with the caption cell first and the value cell second. It
        /// returns nothing because it adds straight into the collection it is given.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control389(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl1;
            __ctrl1 = this.__BuildControl__control390();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl2;
            __ctrl2 = this.__BuildControl__control392();
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds the TRServicePrivate row and stores it in its member, so the control's code can
        /// reach the whole row, caption and checkbox together, as one object.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControlTRServicePrivate() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            this.TRServicePrivate = @__ctrl;
            @__ctrl.ID = "TRServicePrivate";
            // The cells are added through the row's Cells collection, not AddParsedSubObject, so
            // the row renders its own tr tags around them; no literal supplies tags for this row.
            this.__BuildControl__control389(@__ctrl.Cells);
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        58740,
                        445,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the caption cell of the password row: a whitespace literal, the
        /// LabelServicePassword caption, then another whitespace literal. Unlike the private row,
        /// this caption cell is not empty.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control396() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            @__ctrl.Attributes["class"] = "FieldName";
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control397();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl1);
            SolneZa.SDK.Web.UI.Label __ctrl2;
            __ctrl2 = this.__BuildControlLabelServicePassword();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control398();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl3);
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59298,
                        274,
                        false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control397() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59320,
                        38,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the "Password:" caption. It uses the same skin-then-properties order as the
        /// other captions, so its fixed Text wins over any skin text, and with view state off it
        /// reverts to "Password:" on postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServicePassword() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServicePassword = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServicePassword";
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "Password:";
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59358,
                        175,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace closing out the password caption cell's content before its end tag.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control398() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59533,
                        34,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the value cell of the password row around TextBoxServicePassword, again with
        /// whitespace literals on both sides, added in that order.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control399() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            @__ctrl.Attributes["class"] = "FieldValue";
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control400();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl1);
            SolneZa.SDK.Web.UI.TextBox __ctrl2;
            __ctrl2 = this.__BuildControlTextBoxServicePassword();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl2);
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control401();
            ((System.Web.UI.IParserAccessor)(@__ctrl)).AddParsedSubObject(__ctrl3);
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59606,
                        243,
                        false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control400() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59629,
                        38,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the password input. With TextMode set to Password it renders as a password
        /// field, and the standard TextBox does not write its value back into the page. As a result
        /// the box is empty after every postback, and code that reads it must handle an empty
        /// string when the user did not retype it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxServicePassword() {
            SolneZa.SDK.Web.UI.TextBox @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.TextBox();
            this.TextBoxServicePassword = @__ctrl;
            @__ctrl.SkinID = "TextBox";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxServicePassword";
            // TextMode is set after ApplyStyleSheetSkin, so password mode holds even if the
            // "TextBox" skin sets a different mode.
            @__ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password;
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59667,
                        143,
                        false});
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control401() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59810,
                        34,
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the password row's cells, caption first and then value. It follows the same
        /// pattern as __control389 but with the password cells.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control395(System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl1;
            __ctrl1 = this.__BuildControl__control396();
            @__ctrl.Add(__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl2;
            __ctrl2 = this.__BuildControl__control399();
            @__ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds TRServicePrivatePassword as its own row object, separate from TRServicePrivate,
        /// so code can show or hide the password row apart from the checkbox row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControlTRServicePrivatePassword() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            this.TRServicePrivatePassword = @__ctrl;
            @__ctrl.ID = "TRServicePrivatePassword";
            this.__BuildControl__control395(@__ctrl.Cells);
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        59215,
                        669,
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Returns a whitespace-only literal with the deeper indentation used for content inside a
        /// table cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control404() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] {
                        @__ctrl,
                        null,
                        60009,
                        38,
                        true});
            return @__ctrl;
        }
    }
}
