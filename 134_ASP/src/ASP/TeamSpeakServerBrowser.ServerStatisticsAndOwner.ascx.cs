/*
 * Builds the server statistics and owner section of a user control's page as a tree of server
 * controls: labels, raw HTML fragments, placeholders, a table row and a nested user-selection
 * control. Each control is made by its own private builder method. Container builders such as
 * those for PlaceHolderGlobal, PlaceHolderGlobalTS3Info and TRServiceOwner call the leaf builders
 * one after another and attach each result as a child. The rendered HTML is therefore the
 * concatenation of the children in call order. Named controls are also stored in fields of the
 * base class, which is how other code in the class fills in values or toggles visibility.
 */
namespace ASP {
    using System.Web;
    using System.Web.UI;
    using System.Web.UI.HtmlControls;
    using System.Web.UI.WebControls;
    using System.Web.UI.WebControls.WebParts;
    using SolneZa.SDK.Web.UI;
    using SolneZa.SDK.Web.UI.DataBinding;
    
    
    public partial class interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx : Web.GameHosting.TeamSpeakServerBrowser1 {
        
        /// <summary>
        /// Builds the caption label for the sent file bandwidth row. DebuggerNonUserCode makes the
        /// debugger treat this and the other builders as non-user code, so Just My Code steps over
        /// them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelFileBwidthSent() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            // The field is assigned before any property is set, so the field and the tree child
            // are the same instance. Any later write through LabelFileBwidthSent changes what this
            // row renders.
            this.LabelFileBwidthSent = @__ctrl;
            // SkinID must be set before ApplyStyleSheetSkin, which looks the skin up by that ID in
            // the page's style sheet theme. If the two calls were swapped, the named skin would
            // not be found.
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            // ID, EnableViewState and Text are assigned after the skin is applied, so these values
            // win over anything the skin sets for the same properties.
            @__ctrl.ID = "LabelFileBwidthSent";
            // With view state off, the label keeps no value across postbacks. A fixed caption is
            // unaffected, but any value set from code has to be set again on every request.
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "File Bandwidth Sent:";
            // The finished control and a constant array are passed to the base trace hook. Its
            // return value is ignored, so the method returns the control built above.
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        43193, 
                        189, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Markup that closes the caption cell and opens the value cell. It is not balanced HTML on
        /// its own: the fragments and labels in PlaceHolderGlobalTS3Info form valid rows only when
        /// added in exactly the order used there.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control334() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                    </td>
                                    <td class=""FieldValue"">
                                        ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        43382, 
                        146, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Value label of the sent row. It has no Text, so it renders empty until code assigns one
        /// through LabelFileBwidthSentDisplay. Because view state is off, that assignment must
        /// happen on every request, postbacks included, or the value is lost.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelFileBwidthSentDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelFileBwidthSentDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelFileBwidthSentDisplay";
            @__ctrl.EnableViewState = false;
            // No Text is set here, so the skin and whatever code assigns later are the only
            // sources of its content.
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        43528, 
                        151, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the sent row's value cell and the row itself, then opens a new row and its
        /// caption cell, so the received caption starts a fresh table row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control335() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                    </td>
                                </tr>
                                <tr>
                                    <td class=""FieldName"">
                                        ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        43679, 
                        222, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption label of the received row, built in the same order as the sent caption: field
        /// first, then the skin, then the fixed text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelFileBwidthReceived() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelFileBwidthReceived = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelFileBwidthReceived";
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "File Bandwidth Received:";
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        43901, 
                        197, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Same markup as the fragment between the sent caption and its value. A separate instance
        /// is needed because a control can have only one parent and appears only once in the tree.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control336() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                    </td>
                                    <td class=""FieldValue"">
                                        ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        44098, 
                        146, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Value label for received file bandwidth. It is empty until filled from code, and the
        /// every-request rule applies because view state is off.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelFileBwidthReceivedDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelFileBwidthReceivedDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelFileBwidthReceivedDisplay";
            @__ctrl.EnableViewState = false;
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        44244, 
                        155, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the received row and adds a spacer row spanning both columns, which ends this
        /// block's rows.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control337() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                    </td>
                                </tr>
                                <tr>
                                    <td class=""SolneZa_VerticalSpacer"" colspan=""2"">
                                    </td>
                                </tr>
                            ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        44399, 
                        317, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Assembles the TS3 file bandwidth rows into PlaceHolderGlobalTS3Info. Children alternate
        /// between markup fragments and labels, and the output is their concatenation in call
        /// order. For example, the sent caption is followed by the closing of the caption cell and
        /// the opening of the value cell, then the sent value, then the closing of that row and the
        /// opening of the received row. Moving one AddParsedSubObject call would split a td or tr
        /// across the wrong controls.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.PlaceHolder __BuildControlPlaceHolderGlobalTS3Info() {
            SolneZa.SDK.Web.UI.PlaceHolder @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.PlaceHolder();
            // Stored in the field before the children are added, so code can hide or show all nine
            // children at once through PlaceHolderGlobalTS3Info.Visible.
            this.PlaceHolderGlobalTS3Info = @__ctrl;
            @__ctrl.ID = "PlaceHolderGlobalTS3Info";
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control333();
            // AddParsedSubObject on a control adds the object to its child controls. The cast is
            // done once and reused for every child of this placeholder.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(((object)(__ctrl1)));
            SolneZa.SDK.Web.UI.Label __ctrl2;
            __ctrl2 = this.__BuildControlLabelFileBwidthSent();
            __parser.AddParsedSubObject(((object)(__ctrl2)));
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control334();
            __parser.AddParsedSubObject(((object)(__ctrl3)));
            SolneZa.SDK.Web.UI.Label __ctrl4;
            __ctrl4 = this.__BuildControlLabelFileBwidthSentDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl4)));
            System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control335();
            __parser.AddParsedSubObject(((object)(__ctrl5)));
            SolneZa.SDK.Web.UI.Label __ctrl6;
            __ctrl6 = this.__BuildControlLabelFileBwidthReceived();
            __parser.AddParsedSubObject(((object)(__ctrl6)));
            System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control336();
            __parser.AddParsedSubObject(((object)(__ctrl7)));
            SolneZa.SDK.Web.UI.Label __ctrl8;
            __ctrl8 = this.__BuildControlLabelFileBwidthReceivedDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl8)));
            System.Web.UI.LiteralControl __ctrl9;
            __ctrl9 = this.__BuildControl__control337();
            __parser.AddParsedSubObject(((object)(__ctrl9)));
            // The placeholder is passed to the trace hook only after all of its children are
            // attached.
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        42984, 
                        1757, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the statistics table. As a child of PlaceHolderGlobal, this closing tag is
        /// rendered only while that placeholder is visible.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control338() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                        </table>
                    ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        44741, 
                        56, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds PlaceHolderGlobal, which holds the global statistics rows. These are caption and
        /// display label pairs for uptime, version, total services, channels and users online,
        /// packet and byte counters, and bandwidth over the last second and last minute. Each pair
        /// is wrapped by markup fragments. The TS2 and TS3 placeholders and the table-closing
        /// fragment follow.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.PlaceHolder __BuildControlPlaceHolderGlobal() {
            SolneZa.SDK.Web.UI.PlaceHolder @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.PlaceHolder();
            this.PlaceHolderGlobal = @__ctrl;
            @__ctrl.ID = "PlaceHolderGlobal";
            // Starts hidden. An invisible control renders none of its children, so none of these
            // rows, the nested placeholders or the closing table tag appear until code sets
            // PlaceHolderGlobal.Visible to true. A nested placeholder set visible still renders
            // nothing while this one is hidden.
            @__ctrl.Visible = false;
            System.Web.UI.LiteralControl __ctrl1;
            // The first fragment comes before the first caption, so it has to be added first for
            // the uptime label to land inside its cell.
            __ctrl1 = this.__BuildControl__control53();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(((object)(__ctrl1)));
            SolneZa.SDK.Web.UI.Label __ctrl2;
            __ctrl2 = this.__BuildControlLabelGlobalUptime();
            __parser.AddParsedSubObject(((object)(__ctrl2)));
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control54();
            __parser.AddParsedSubObject(((object)(__ctrl3)));
            SolneZa.SDK.Web.UI.Label __ctrl4;
            __ctrl4 = this.__BuildControlLabelGlobalUptimeDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl4)));
            System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control55();
            __parser.AddParsedSubObject(((object)(__ctrl5)));
            SolneZa.SDK.Web.UI.Label __ctrl6;
            __ctrl6 = this.__BuildControlLabelGlobalVersion();
            __parser.AddParsedSubObject(((object)(__ctrl6)));
            System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control56();
            __parser.AddParsedSubObject(((object)(__ctrl7)));
            SolneZa.SDK.Web.UI.Label __ctrl8;
            __ctrl8 = this.__BuildControlLabelGlobalVersionDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl8)));
            System.Web.UI.LiteralControl __ctrl9;
            __ctrl9 = this.__BuildControl__control57();
            __parser.AddParsedSubObject(((object)(__ctrl9)));
            SolneZa.SDK.Web.UI.Label __ctrl10;
            __ctrl10 = this.__BuildControlLabelGlobalTotalServices();
            __parser.AddParsedSubObject(((object)(__ctrl10)));
            System.Web.UI.LiteralControl __ctrl11;
            __ctrl11 = this.__BuildControl__control58();
            __parser.AddParsedSubObject(((object)(__ctrl11)));
            SolneZa.SDK.Web.UI.Label __ctrl12;
            __ctrl12 = this.__BuildControlLabelGlobalTotalServicesDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl12)));
            System.Web.UI.LiteralControl __ctrl13;
            __ctrl13 = this.__BuildControl__control59();
            __parser.AddParsedSubObject(((object)(__ctrl13)));
            SolneZa.SDK.Web.UI.Label __ctrl14;
            __ctrl14 = this.__BuildControlLabelGlobalTotalChannels();
            __parser.AddParsedSubObject(((object)(__ctrl14)));
            System.Web.UI.LiteralControl __ctrl15;
            __ctrl15 = this.__BuildControl__control60();
            __parser.AddParsedSubObject(((object)(__ctrl15)));
            SolneZa.SDK.Web.UI.Label __ctrl16;
            __ctrl16 = this.__BuildControlLabelGlobalTotalChannelsDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl16)));
            System.Web.UI.LiteralControl __ctrl17;
            __ctrl17 = this.__BuildControl__control61();
            __parser.AddParsedSubObject(((object)(__ctrl17)));
            SolneZa.SDK.Web.UI.Label __ctrl18;
            __ctrl18 = this.__BuildControlLabelGlobalTotalUsersOnline();
            __parser.AddParsedSubObject(((object)(__ctrl18)));
            System.Web.UI.LiteralControl __ctrl19;
            __ctrl19 = this.__BuildControl__control62();
            __parser.AddParsedSubObject(((object)(__ctrl19)));
            SolneZa.SDK.Web.UI.Label __ctrl20;
            __ctrl20 = this.__BuildControlLabelGlobalTotalUsersOnlineDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl20)));
            System.Web.UI.LiteralControl __ctrl21;
            __ctrl21 = this.__BuildControl__control63();
            __parser.AddParsedSubObject(((object)(__ctrl21)));
            SolneZa.SDK.Web.UI.Label __ctrl22;
            __ctrl22 = this.__BuildControlLabelGlobalPacketsSent();
            __parser.AddParsedSubObject(((object)(__ctrl22)));
            System.Web.UI.LiteralControl __ctrl23;
            __ctrl23 = this.__BuildControl__control64();
            __parser.AddParsedSubObject(((object)(__ctrl23)));
            SolneZa.SDK.Web.UI.Label __ctrl24;
            __ctrl24 = this.__BuildControlLabelGlobalPacketsSentDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl24)));
            System.Web.UI.LiteralControl __ctrl25;
            __ctrl25 = this.__BuildControl__control65();
            __parser.AddParsedSubObject(((object)(__ctrl25)));
            SolneZa.SDK.Web.UI.Label __ctrl26;
            __ctrl26 = this.__BuildControlLabelGlobalBytesSent();
            __parser.AddParsedSubObject(((object)(__ctrl26)));
            System.Web.UI.LiteralControl __ctrl27;
            __ctrl27 = this.__BuildControl__control66();
            __parser.AddParsedSubObject(((object)(__ctrl27)));
            SolneZa.SDK.Web.UI.Label __ctrl28;
            __ctrl28 = this.__BuildControlLabelGlobalBytesSentDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl28)));
            System.Web.UI.LiteralControl __ctrl29;
            __ctrl29 = this.__BuildControl__control67();
            __parser.AddParsedSubObject(((object)(__ctrl29)));
            SolneZa.SDK.Web.UI.Label __ctrl30;
            __ctrl30 = this.__BuildControlLabelGlobalPacketsReceived();
            __parser.AddParsedSubObject(((object)(__ctrl30)));
            System.Web.UI.LiteralControl __ctrl31;
            __ctrl31 = this.__BuildControl__control68();
            __parser.AddParsedSubObject(((object)(__ctrl31)));
            SolneZa.SDK.Web.UI.Label __ctrl32;
            __ctrl32 = this.__BuildControlLabelGlobalPacketsReceivedDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl32)));
            System.Web.UI.LiteralControl __ctrl33;
            __ctrl33 = this.__BuildControl__control69();
            __parser.AddParsedSubObject(((object)(__ctrl33)));
            SolneZa.SDK.Web.UI.Label __ctrl34;
            __ctrl34 = this.__BuildControlLabelGlobalBytesReceived();
            __parser.AddParsedSubObject(((object)(__ctrl34)));
            System.Web.UI.LiteralControl __ctrl35;
            __ctrl35 = this.__BuildControl__control70();
            __parser.AddParsedSubObject(((object)(__ctrl35)));
            SolneZa.SDK.Web.UI.Label __ctrl36;
            __ctrl36 = this.__BuildControlLabelGlobalBytesReceivedDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl36)));
            System.Web.UI.LiteralControl __ctrl37;
            __ctrl37 = this.__BuildControl__control71();
            __parser.AddParsedSubObject(((object)(__ctrl37)));
            SolneZa.SDK.Web.UI.Label __ctrl38;
            __ctrl38 = this.__BuildControlLabelGlobalBwidthInLastSec();
            __parser.AddParsedSubObject(((object)(__ctrl38)));
            System.Web.UI.LiteralControl __ctrl39;
            __ctrl39 = this.__BuildControl__control72();
            __parser.AddParsedSubObject(((object)(__ctrl39)));
            SolneZa.SDK.Web.UI.Label __ctrl40;
            __ctrl40 = this.__BuildControlLabelGlobalBwidthInLastSecDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl40)));
            System.Web.UI.LiteralControl __ctrl41;
            __ctrl41 = this.__BuildControl__control73();
            __parser.AddParsedSubObject(((object)(__ctrl41)));
            SolneZa.SDK.Web.UI.Label __ctrl42;
            __ctrl42 = this.__BuildControlLabelGlobalBwidthOutLastSec();
            __parser.AddParsedSubObject(((object)(__ctrl42)));
            System.Web.UI.LiteralControl __ctrl43;
            __ctrl43 = this.__BuildControl__control74();
            __parser.AddParsedSubObject(((object)(__ctrl43)));
            SolneZa.SDK.Web.UI.Label __ctrl44;
            __ctrl44 = this.__BuildControlLabelGlobalBwidthOutLastSecDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl44)));
            System.Web.UI.LiteralControl __ctrl45;
            __ctrl45 = this.__BuildControl__control75();
            __parser.AddParsedSubObject(((object)(__ctrl45)));
            SolneZa.SDK.Web.UI.Label __ctrl46;
            __ctrl46 = this.__BuildControlLabelGlobalBwidthInLastMin();
            __parser.AddParsedSubObject(((object)(__ctrl46)));
            System.Web.UI.LiteralControl __ctrl47;
            __ctrl47 = this.__BuildControl__control76();
            __parser.AddParsedSubObject(((object)(__ctrl47)));
            SolneZa.SDK.Web.UI.Label __ctrl48;
            __ctrl48 = this.__BuildControlLabelGlobalBwidthInLastMinDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl48)));
            System.Web.UI.LiteralControl __ctrl49;
            __ctrl49 = this.__BuildControl__control77();
            __parser.AddParsedSubObject(((object)(__ctrl49)));
            SolneZa.SDK.Web.UI.Label __ctrl50;
            __ctrl50 = this.__BuildControlLabelGlobalBwidthOutLastMin();
            __parser.AddParsedSubObject(((object)(__ctrl50)));
            System.Web.UI.LiteralControl __ctrl51;
            __ctrl51 = this.__BuildControl__control78();
            __parser.AddParsedSubObject(((object)(__ctrl51)));
            SolneZa.SDK.Web.UI.Label __ctrl52;
            __ctrl52 = this.__BuildControlLabelGlobalBwidthOutLastMinDisplay();
            __parser.AddParsedSubObject(((object)(__ctrl52)));
            System.Web.UI.LiteralControl __ctrl53;
            __ctrl53 = this.__BuildControl__control79();
            __parser.AddParsedSubObject(((object)(__ctrl53)));
            // The two version-specific placeholders are added after the shared rows and before the
            // table closes. Their rows, when visible, therefore appear at the end of the same
            // table.
            SolneZa.SDK.Web.UI.PlaceHolder __ctrl54;
            __ctrl54 = this.__BuildControlPlaceHolderGlobalTS2Info();
            __parser.AddParsedSubObject(((object)(__ctrl54)));
            SolneZa.SDK.Web.UI.PlaceHolder __ctrl55;
            __ctrl55 = this.__BuildControlPlaceHolderGlobalTS3Info();
            __parser.AddParsedSubObject(((object)(__ctrl55)));
            // This child must stay last because it closes the table that the earlier fragments add
            // rows to.
            System.Web.UI.LiteralControl __ctrl56;
            __ctrl56 = this.__BuildControl__control338();
            __parser.AddParsedSubObject(((object)(__ctrl56)));
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        5076, 
                        39746, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Whitespace-only fragment placed between the global block and the next table. It affects
        /// only the rendered indentation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control339() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                    ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        44822, 
                        22, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Opens a second table and adds a spacer row spanning both columns. The owner row and the
        /// server id row follow it.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control340() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">
                            <tr>
                                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">
                                </td>
                            </tr>
                            ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        44923, 
                        309, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Indentation placed inside the owner caption cell, before the caption label.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control343() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                    ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45327, 
                        38, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption label of the owner row. Like the other captions, its skin is applied before ID,
        /// the view state flag and the text are set.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceOwner() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceOwner = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceOwner";
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "Owner:";
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45365, 
                        128, 
                        false});
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control344() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45493, 
                        34, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the owner row's caption cell as an HtmlTableCell with the tag name td. The class
        /// attribute is set through IAttributeAccessor, which stores it as a plain attribute
        /// rendered on the td tag. Children are added as indentation, caption label, then
        /// indentation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control342() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "FieldName");
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control343();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(((object)(__ctrl1)));
            SolneZa.SDK.Web.UI.Label __ctrl2;
            __ctrl2 = this.__BuildControlLabelServiceOwner();
            __parser.AddParsedSubObject(((object)(__ctrl2)));
            System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control344();
            __parser.AddParsedSubObject(((object)(__ctrl3)));
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45305, 
                        227, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Indentation placed inside the owner value cell, before the owner selector.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control346() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                    ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45596, 
                        38, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Creates the owner selection user control from code. InitializeAsUserControl(this.Page)
        /// ties it to the page and runs its own initialization, which for a markup-based user
        /// control includes building its child controls. That step comes before ID and AutoDataBind
        /// are set, so the control is initialized before it is configured.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private interface_base_usercontrols_objectselection_users_ascx __BuildControlUsersOwner() {
            interface_base_usercontrols_objectselection_users_ascx @__ctrl;
            @__ctrl = new interface_base_usercontrols_objectselection_users_ascx();
            // The field is typed as Web.Base.Users2, so the instance is cast to that type. Other
            // code reaches the selector through UsersOwner and sees only the members of that type.
            this.UsersOwner = ((Web.Base.Users2)(@__ctrl));
            @__ctrl.InitializeAsUserControl(this.Page);
            @__ctrl.ID = "UsersOwner";
            // Set before the control joins the tree, so the value is in place when the page
            // lifecycle reaches the control.
            @__ctrl.AutoDataBind = false;
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45634, 
                        65, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Apply link placed next to the owner selector. Unlike the labels, it keeps view state
        /// enabled. This method sets only the skin, ID and text and attaches no event handler.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.LinkButton __BuildControlLinkButtonApplyOwner() {
            SolneZa.SDK.Web.UI.LinkButton @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.LinkButton();
            this.LinkButtonApplyOwner = @__ctrl;
            @__ctrl.SkinID = "LinkButton";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LinkButtonApplyOwner";
            @__ctrl.Text = "[ Apply ]";
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45699, 
                        125, 
                        false});
            return @__ctrl;
        }
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control347() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45824, 
                        34, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Builds the owner row's value cell. Both class names in the attribute apply to the td.
        /// Children are added as indentation, owner selector, apply link, then indentation, so the
        /// link renders directly after the selector.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control345() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            ((System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "FieldValue NoWrap");
            System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control346();
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            __parser.AddParsedSubObject(((object)(__ctrl1)));
            interface_base_usercontrols_objectselection_users_ascx __ctrl2;
            __ctrl2 = this.__BuildControlUsersOwner();
            __parser.AddParsedSubObject(((object)(__ctrl2)));
            SolneZa.SDK.Web.UI.LinkButton __ctrl3;
            __ctrl3 = this.__BuildControlLinkButtonApplyOwner();
            __parser.AddParsedSubObject(((object)(__ctrl3)));
            System.Web.UI.LiteralControl __ctrl4;
            __ctrl4 = this.__BuildControl__control347();
            __parser.AddParsedSubObject(((object)(__ctrl4)));
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45566, 
                        297, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Fills the row's cell collection with the caption cell first and the value cell second,
        /// and that Add order is the column order. An HtmlTableRow accepts only HtmlTableCell
        /// children, so the cells go in through Cells and no whitespace fragments are placed
        /// between them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control341(System.Web.UI.HtmlControls.HtmlTableCellCollection __ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl1;
            __ctrl1 = this.__BuildControl__control342();
            __ctrl.Add(__ctrl1);
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl2;
            __ctrl2 = this.__BuildControl__control345();
            __ctrl.Add(__ctrl2);
        }
        
        /// <summary>
        /// Builds the owner row as a server-side HtmlTableRow stored in TRServiceOwner. Code can
        /// then hide the caption, selector and apply link together through its Visible property,
        /// which a plain markup row would not allow.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControlTRServiceOwner() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            this.TRServiceOwner = @__ctrl;
            @__ctrl.ID = "TRServiceOwner";
            // The cells are added into the row's existing Cells collection, not returned, so the
            // row is complete before it is traced and returned.
            this.__BuildControl__control341(@__ctrl.Cells);
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45232, 
                        666, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Starts a plain markup row for the server id. This row has no server control of its own,
        /// so code can hide its labels but not the row itself.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control348() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                            <tr>
                                <td class=""FieldName"">
                                    ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        45898, 
                        128, 
                        true});
            return @__ctrl;
        }
        
        /// <summary>
        /// Caption label of the server id row. Like the other captions, it sets the field first,
        /// then the skin, then the remaining properties.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelVirtualServerId() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelVirtualServerId = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelVirtualServerId";
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "Server Id:";
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        46026, 
                        176, 
                        false});
            return @__ctrl;
        }
        
        /// <summary>
        /// Closes the server id caption cell and leaves a value cell open. Whatever sibling is
        /// added next to the same parent renders inside that cell.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl __BuildControl__control349() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl(@"
                                </td>
                                <td class=""FieldValue"">
                                    ");
            base.__PageInspector_SetTraceData(new object[] {
                        @__ctrl, 
                        null, 
                        46202, 
                        134, 
                        true});
            return @__ctrl;
        }
    }
}
