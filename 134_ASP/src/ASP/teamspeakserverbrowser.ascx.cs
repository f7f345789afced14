/*
 * Builds the server controls for a player detail table in a TeamSpeak server browser user control.
 * The first row is the ping row, held as an HtmlTableRow with its own cells. The rows after it,
 * for login time, idle time, channel, message, ban and kick, are written as literal HTML text
 * placed between skinned labels, text boxes and link buttons. The controls built here that carry
 * an ID are also stored in members of the partial class, so the rest of the class can read them
 * and fill their text. Each piece is returned to a caller that adds it to a container in markup
 * order. Because the literals open and close <tr> and <td> tags across separate controls, the
 * table is only valid markup when every piece is added in the order shown.
 */
using System.Web;
using System.Web.UI;
using System.Web.UI.HtmlControls;

namespace ASP {
    public partial class interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx : global::Web.GameHosting.TeamSpeakServerBrowser1 {
        
        /// <summary>
        /// Builds the name cell of the ping row: a td with class FieldName holding a literal, the
        /// LabelPlayerPing label and another literal, so the label sits between two runs of
        /// whitespace. __BuildControl__control468 adds it as the row's first cell.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control469() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute("class", "FieldName");
            System.Web.UI.LiteralControl __ctrl1;
            SolneZa.SDK.Web.UI.Label __ctrl2;
            System.Web.UI.LiteralControl __ctrl3;
            // AddParsedSubObject through IParserAccessor appends each child to the cell's Controls
            // collection, so the order of the calls below is the order the children render in.
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __ctrl1 = this.__BuildControl__control470();
            __parser.AddParsedSubObject(__ctrl1);
            
            __ctrl2 = this.__BuildControlLabelPlayerPing();
            __parser.AddParsedSubObject(__ctrl2);
            
            __ctrl3 = this.__BuildControl__control471();
            __parser.AddParsedSubObject(__ctrl3);
            
            // Trace data for the cell is recorded only after its children are attached. The
            // trailing flag is false here, as for the other server controls; the literal builders
            // pass true.
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71196, 265, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control473() {
            System.Web.UI.LiteralControl @__ctrl;
            // Holds only a line break and indentation, so it changes the page source and adds no
            // element.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71518, 38, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the value label for ping. No Text is set, so it renders empty until code in the
        /// class fills LabelPlayerPingDisplay.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerPingDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            // Storing the control in LabelPlayerPingDisplay before returning it is what lets the
            // rest of the class reach it. Code that reads the member before this builder runs
            // finds no control there.
            this.LabelPlayerPingDisplay = __ctrl;
            __ctrl.SkinID = "Label";
            // SkinID has to be set before ApplyStyleSheetSkin so that the "Label" skin from the
            // page theme is the one applied. Properties assigned after this call, such as ID or
            // Text, override the skin's values.
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerPingDisplay";
            // With view state off, text written to this label is not carried over a postback, so
            // it has to be set again on every request that should show it.
            __ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71556, 160, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control474() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71716, 34, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the value cell of the ping row the same way as __BuildControl__control469, but
        /// with class FieldValue and the display label in the middle.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control472() {
            System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableCell("td");
            ((System.Web.UI.IAttributeAccessor)(__ctrl)).SetAttribute("class", "FieldValue");
            System.Web.UI.LiteralControl __ctrl1;
            SolneZa.SDK.Web.UI.Label __ctrl2;
            System.Web.UI.LiteralControl __ctrl3;
            System.Web.UI.IParserAccessor __parser = ((System.Web.UI.IParserAccessor)(__ctrl));
            
            __ctrl1 = this.__BuildControl__control473();
            __parser.AddParsedSubObject(__ctrl1);
            
            __ctrl2 = this.__BuildControlLabelPlayerPingDisplay();
            __parser.AddParsedSubObject(__ctrl2);
            
            __ctrl3 = this.__BuildControl__control474();
            __parser.AddParsedSubObject(__ctrl3);
            
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71495, 260, false });
            return __ctrl;
        }
        
        /// <summary>
        /// Fills the ping row's cell collection with the name cell first and the value cell second.
        /// Swapping the two Add calls would swap the columns.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control468(System.Web.UI.HtmlControls.HtmlTableCellCollection __ctrl) {
            System.Web.UI.HtmlControls.HtmlTableCell __ctrl1;
            
            __ctrl1 = this.__BuildControl__control469();
            __ctrl.Add(__ctrl1);
            
            __ctrl1 = this.__BuildControl__control472();
            __ctrl.Add(__ctrl1);
        }
        
        /// <summary>
        /// The ping row is the only row in this section built as a server control with an ID. The
        /// rows after it are literal HTML, so TRPlayerPing is the only row here that code can
        /// handle as an object, for example through its Visible property.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.HtmlControls.HtmlTableRow __BuildControlTRPlayerPing() {
            System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTableRow();
            // Assigned to the TRPlayerPing member before its cells are built, so the member
            // already refers to this row while the cells are being added.
            this.TRPlayerPing = __ctrl;
            __ctrl.ID = "TRPlayerPing";
            // Cells are added through the row's Cells collection, which takes HtmlTableCell
            // objects, rather than through the parser accessor used for the cell contents.
            this.__BuildControl__control468(__ctrl.Cells);
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71125, 665, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control475() {
            System.Web.UI.LiteralControl @__ctrl;
            // Opens a new <tr> and its name <td> as plain text right after the ping row. The
            // matching closing tags come in __BuildControl__control476 and
            // __BuildControl__control477, so these literals only form valid markup when they are
            // emitted together in sequence.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71790, 128, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Caption label for the login time row. Its Text is fixed at "Login Time:" after the skin
        /// is applied, so any Text the skin supplies is replaced.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerLoginTime() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerLoginTime = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerLoginTime";
            __ctrl.EnableViewState = false;
            __ctrl.Text = "Login Time:";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 71918, 177, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control476() {
            System.Web.UI.LiteralControl @__ctrl;
            // Closes the name cell and opens the value cell of the same row. The FieldValue class
            // pairs with the FieldName class used on the name cells.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 72095, 134, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Empty display label for the login time value. Like the ping display it has view state
        /// off, so it must be filled on every request that shows it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerLoginTimeDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerLoginTimeDisplay = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerLoginTimeDisplay";
            __ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 72229, 165, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control477() {
            System.Web.UI.LiteralControl @__ctrl;
            // Closes the login time row and opens the idle time row with its name cell. The same
            // close-and-open text recurs between each pair of rows below.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 72394, 202, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Caption label for the idle time row, built like the login time caption.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerIdleTime() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerIdleTime = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerIdleTime";
            __ctrl.EnableViewState = false;
            __ctrl.Text = "Idle Time:";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 72596, 175, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control478() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 72771, 134, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Display label for the idle time value, empty and without view state like the other
        /// display labels before it.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerIdleTimeDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerIdleTimeDisplay = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerIdleTimeDisplay";
            __ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 72905, 164, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control479() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 73069, 202, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Caption label for the channel row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerChannel() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerChannel = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerChannel";
            __ctrl.EnableViewState = false;
            __ctrl.Text = "Channel:";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 73271, 172, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control480() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 73443, 134, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Unlike the other display labels here, the channel display keeps the default view state
        /// setting. A value set on one request can therefore be restored on a postback without
        /// being set again, as long as view state stays enabled on its containers.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerChannelDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerChannelDisplay = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerChannelDisplay";
            // The tooltip is split over two string literals joined with +. Constant strings are
            // joined at compile time, so the rendered title is one sentence.
            __ctrl.ToolTip = "The player\'s current channel. Drag to a different channel to switch to that chann" +
                "el.";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 73577, 176, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control481() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 73753, 202, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Caption label for the message row. Its Text "Send Message:" replaces any text from the
        /// skin.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerMessage() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerMessage = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerMessage";
            __ctrl.EnableViewState = false;
            __ctrl.Text = "Send Message:";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 73955, 177, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control482() {
            System.Web.UI.LiteralControl @__ctrl;
            // Adds the class NoWrap next to FieldValue. It is used only on the two rows that place
            // an input and a link button side by side, message and ban.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue NoWrap\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 74132, 141, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the message input. Its text is posted with the form when LinkButtonPlayerMessage
        /// posts back, so TextBoxPlayerMessage.Text can be read while handling that postback.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxPlayerMessage() {
            SolneZa.SDK.Web.UI.TextBox @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.TextBox();
            this.TextBoxPlayerMessage = __ctrl;
            __ctrl.SkinID = "TextBox";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "TextBoxPlayerMessage";
            // MaxLength 255 renders as a maxlength attribute that limits what the browser lets the
            // user type. Pasting 300 characters, for example, keeps only the first 255 in the box.
            __ctrl.MaxLength = 255;
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 74273, 96, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control483() {
            System.Web.UI.LiteralControl @__ctrl;
            // The &nbsp; keeps a non-breaking gap between the text box and the link button that
            // follows it.
            @__ctrl = new System.Web.UI.LiteralControl("&nbsp;\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 74369, 44, true });
            return __ctrl;
        }
        
        /// <summary>
        /// The link button that sends the message renders as a link whose click posts the form
        /// back. Its visible text "[ Go ]" is the same on the ban and kick buttons, so the three
        /// are told apart by ID and not by text.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.LinkButton __BuildControlLinkButtonPlayerMessage() {
            SolneZa.SDK.Web.UI.LinkButton @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.LinkButton();
            this.LinkButtonPlayerMessage = __ctrl;
            __ctrl.SkinID = "LinkButton";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LinkButtonPlayerMessage";
            __ctrl.Text = "[ Go ]";
            __ctrl.ToolTip = "Send a message to the player.";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 74413, 143, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control484() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 74556, 202, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Caption label for the ban row, with view state off like the other captions.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerBan() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerBan = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerBan";
            __ctrl.EnableViewState = false;
            __ctrl.Text = "Ban:";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 74758, 164, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control485() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue NoWrap\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 74922, 141, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the ban duration input. The tooltip on LinkButtonPlayerBan says it takes a number
        /// of minutes for a temporary ban.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.NumericTextBox __BuildControlNumericTextBoxPlayerBanTime() {
            SolneZa.SDK.Web.UI.NumericTextBox @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.NumericTextBox();
            this.NumericTextBoxPlayerBanTime = __ctrl;
            // The skin "NumericTextBoxUInt" is chosen only by this SkinID. What the box accepts
            // depends on that skin and on the NumericTextBox type, not on anything set here.
            __ctrl.SkinID = "NumericTextBoxUInt";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "NumericTextBoxPlayerBanTime";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 75063, 105, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control486() {
            System.Web.UI.LiteralControl @__ctrl;
            // Puts a non-breaking gap between the ban time box and its link button, matching the
            // gap in the message row.
            @__ctrl = new System.Web.UI.LiteralControl("&nbsp;\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 75168, 44, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Ban button, paired in the same cell with NumericTextBoxPlayerBanTime. Its postback also
        /// posts the typed duration.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.LinkButton __BuildControlLinkButtonPlayerBan() {
            SolneZa.SDK.Web.UI.LinkButton @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.LinkButton();
            this.LinkButtonPlayerBan = __ctrl;
            __ctrl.SkinID = "LinkButton";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LinkButtonPlayerBan";
            __ctrl.Text = "[ Go ]";
            // As with the channel tooltip, the two constant parts join into a single title string.
            __ctrl.ToolTip = "Ban the player\'s IP from the Teamspeak service. Enter the number of minutes for " +
                "a temporary ban.";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 75212, 206, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control487() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 75418, 202, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Caption label for the kick row, the last action row in the table.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelPlayerKick() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelPlayerKick = __ctrl;
            __ctrl.SkinID = "Label";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LabelPlayerKick";
            __ctrl.EnableViewState = false;
            __ctrl.Text = "Kick:";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 75620, 166, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control488() {
            System.Web.UI.LiteralControl @__ctrl;
            // The kick row uses a plain FieldValue cell without NoWrap, because it holds only a
            // link button and no input.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 75786, 134, true });
            return __ctrl;
        }
        
        /// <summary>
        /// Kick button with no input beside it, so a click posts back with nothing entered for it
        /// in this row.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.LinkButton __BuildControlLinkButtonPlayerKick() {
            SolneZa.SDK.Web.UI.LinkButton @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.LinkButton();
            this.LinkButtonPlayerKick = __ctrl;
            __ctrl.SkinID = "LinkButton";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "LinkButtonPlayerKick";
            __ctrl.Text = "[ Go ]";
            __ctrl.ToolTip = "Kick the player from the Teamspeak service.";
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 75920, 154, false });
            return __ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private System.Web.UI.LiteralControl __BuildControl__control489() {
            System.Web.UI.LiteralControl @__ctrl;
            // The last literal closes the kick row, adds a spacer row whose single cell spans both
            // columns through colspan 2, and closes the table. It must be the final piece added,
            // or the table would close before rows that come after it.
            @__ctrl = new System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"SolneZa_VerticalSpace" +
                    "r\" colspan=\"2\">\r\n                                </td>\r\n                            </tr>\r" +
                    "\n                        </table>\r\n                    ");
            this.__PageInspector_SetTraceData(new object[] { __ctrl, null, 76074, 319, true });
            return __ctrl;
        }
    }
}
