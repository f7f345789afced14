/*
 * Builds one section of a user control's control tree: an HTML table of TeamSpeak service
 * statistics and a row for sending a message to the service. Each row pairs a captioned label with
 * an empty display label. Each builder method creates one control, stores it in an inherited field
 * where it has a name, applies a skin, sets its properties, and returns it. Literal controls carry
 * the raw table markup that sits between the server controls. The cell and row builders call the
 * smaller builders in a fixed order and add the results, and that order is the order in which the
 * HTML is rendered.
 */
namespace ASP {
    using ASP;
    
    
    public partial class interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx : Web.GameHosting.TeamSpeakServerBrowser1 {
        /// <summary>
        /// Creates the display label for packets received and stores it in the field before
        /// configuring it. The field and the returned object are the same instance, so code that
        /// reads LabelServicePacketsReceivedDisplay later sees the finished control. Text is not
        /// set here, so the label renders empty until other code fills it in.
        /// </summary>
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServicePacketsReceivedDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServicePacketsReceivedDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            // SkinID has to be assigned before ApplyStyleSheetSkin so the lookup can find the skin
            // named "Label". ID, EnableViewState and any Text set after this call take precedence
            // over values supplied by the skin.
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServicePacketsReceivedDisplay";
            // With view state off, any Text assigned at run time is not kept across a postback. A
            // display label therefore has to be filled again on every request, or it renders empty
            // after a postback.
            @__ctrl.EnableViewState = false;
            // Passes the control, null, two fixed numbers and a flag to the trace helper. In this
            // section the flag is true for every literal control and false for every label, text
            // box, link button, cell and row.
            this.__PageInspector_SetTraceData(@__ctrl, null, 51964, 155, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control363() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Closes the value cell and the row that came before it, then opens a new row and its
            // FieldName cell. The next control added therefore renders inside that name cell.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 52119, 202, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBytesReceived() {
            // Builds a caption label. The same builder pattern is used, but with a static Text, so
            // this label shows its caption even though view state is off.
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBytesReceived = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBytesReceived";
            @__ctrl.EnableViewState = false;
            // Text is set after the skin is applied, so this caption wins over any Text the skin
            // might supply.
            @__ctrl.Text = "Bytes Received:";
            this.__PageInspector_SetTraceData(@__ctrl, null, 52321, 186, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control364() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Closes the name cell and opens the FieldValue cell. The caption and its display
            // label therefore sit side by side in one row: the caption is added before this
            // literal, and the display label after it.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 52507, 134, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBytesReceivedDisplay() {
            // Empty display label for bytes received. It pairs with the caption that
            // LabelServiceBytesReceived renders in the same row.
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBytesReceivedDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBytesReceivedDisplay";
            @__ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(@__ctrl, null, 52641, 153, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control365() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Ends the bytes row and inserts a spacer row whose single cell spans both columns
            // (colspan 2). It then opens the name cell of the first bandwidth row, which separates
            // the byte count from the bandwidth figures.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"SolneZa_VerticalSpacer\" colspan=\"2\">\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 52794, 391, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthInLastSec() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBwidthInLastSec = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthInLastSec";
            @__ctrl.EnableViewState = false;
            // Caption for incoming bandwidth over the last second. Its value is shown by
            // LabelServiceBwidthInLastSecDisplay, which is added to the FieldValue cell of the
            // same row.
            @__ctrl.Text = "Input Bandwidth (Last Sec):";
            this.__PageInspector_SetTraceData(@__ctrl, null, 53185, 200, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control366() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 53385, 134, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthInLastSecDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            // Same pattern as the other display labels: no Text, and view state off, so the value
            // must be set on each request.
            this.LabelServiceBwidthInLastSecDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthInLastSecDisplay";
            @__ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(@__ctrl, null, 53519, 155, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control367() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Starts the row for outgoing bandwidth over the last second, directly below the
            // incoming row, with no spacer between them.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 53674, 202, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthOutLastSec() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBwidthOutLastSec = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthOutLastSec";
            @__ctrl.EnableViewState = false;
            @__ctrl.Text = "Output Bandwidth (Last Sec)";
            this.__PageInspector_SetTraceData(@__ctrl, null, 53876, 201, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control368() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 54077, 134, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthOutLastSecDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            // Display for outgoing bandwidth over the last second. It is referenced through
            // LabelServiceBwidthOutLastSecDisplay.
            this.LabelServiceBwidthOutLastSecDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthOutLastSecDisplay";
            @__ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(@__ctrl, null, 54211, 156, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control369() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // A second spacer row. It separates the last-second figures from the last-minute
            // figures, using the same two-column layout as the first spacer.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"SolneZa_VerticalSpacer\" colspan=\"2\">\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 54367, 391, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthInLastMin() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBwidthInLastMin = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthInLastMin";
            @__ctrl.EnableViewState = false;
            // Caption for incoming bandwidth over the last minute. Its paired display is
            // LabelServiceBwidthInLastMinDisplay.
            @__ctrl.Text = "Input Bandwidth (Last Min):";
            this.__PageInspector_SetTraceData(@__ctrl, null, 54758, 200, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control370() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 54958, 134, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthInLastMinDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBwidthInLastMinDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthInLastMinDisplay";
            @__ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(@__ctrl, null, 55092, 155, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control371() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            <tr>\r\n                                <td class=\"FieldName\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 55247, 202, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthOutLastMin() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBwidthOutLastMin = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthOutLastMin";
            @__ctrl.EnableViewState = false;
            // Caption for outgoing bandwidth over the last minute. This is the last statistics row
            // in the section.
            @__ctrl.Text = "Output Bandwidth (Last Min):";
            this.__PageInspector_SetTraceData(@__ctrl, null, 55449, 202, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control372() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                                <td class=\"FieldValue\">\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 55651, 134, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceBwidthOutLastMinDisplay() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceBwidthOutLastMinDisplay = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceBwidthOutLastMinDisplay";
            @__ctrl.EnableViewState = false;
            this.__PageInspector_SetTraceData(@__ctrl, null, 55785, 156, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control373() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Closes the last statistics row without opening a new one. The row that follows is a
            // server-side HtmlTableRow, which renders its own tr tag.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                </td>\r\n                            </tr>\r\n                            ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 55941, 104, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control376() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Whitespace only. It sets the indentation before the message caption inside the name
            // cell.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 56142, 38, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceMessage() {
            SolneZa.SDK.Web.UI.Label @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.Label();
            this.LabelServiceMessage = @__ctrl;
            @__ctrl.SkinID = "Label";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LabelServiceMessage";
            @__ctrl.EnableViewState = false;
            // Caption for the message row. Because it has static Text, it still shows after a
            // postback even though view state is off.
            @__ctrl.Text = "Send Message:";
            this.__PageInspector_SetTraceData(@__ctrl, null, 56180, 178, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control377() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 56358, 34, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control375() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            // Builds the name cell as an HtmlTableCell with tag "td". The class attribute is added
            // directly to Attributes and rendered as given. Children are added as literal, label,
            // literal, and changing that order changes the rendered markup.
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            @__ctrl.Attributes.Add("class", "FieldName");
            global::System.Web.UI.LiteralControl __ctrl1;
            SolneZa.SDK.Web.UI.Label __ctrl2;
            global::System.Web.UI.LiteralControl __ctrl3;
            __ctrl1 = this.__BuildControl__control376();
            @__ctrl.Controls.Add(__ctrl1);
            __ctrl2 = this.__BuildControlLabelServiceMessage();
            @__ctrl.Controls.Add(__ctrl2);
            __ctrl3 = this.__BuildControl__control377();
            @__ctrl.Controls.Add(__ctrl3);
            this.__PageInspector_SetTraceData(@__ctrl, null, 56120, 277, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control379() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 56461, 38, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxServiceMessage() {
            SolneZa.SDK.Web.UI.TextBox @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.TextBox();
            // The text box keeps the default EnableViewState, unlike the labels in this section.
            // It is stored in TextBoxServiceMessage so other code can read what the user typed.
            this.TextBoxServiceMessage = @__ctrl;
            @__ctrl.SkinID = "TextBox";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "TextBoxServiceMessage";
            // MaxLength 255 is rendered as the input's maxlength attribute, which caps what can be
            // typed in the browser. It does not by itself trim text that is posted to the server.
            @__ctrl.MaxLength = 255;
            this.__PageInspector_SetTraceData(@__ctrl, null, 56499, 97, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control380() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Puts a non-breaking space between the text box and the link button, so they are
            // visually separated inside one cell.
            @__ctrl = new global::System.Web.UI.LiteralControl("&nbsp;\r\n                                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 56596, 44, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private SolneZa.SDK.Web.UI.LinkButton __BuildControlLinkButtonServiceMessage() {
            SolneZa.SDK.Web.UI.LinkButton @__ctrl;
            @__ctrl = new SolneZa.SDK.Web.UI.LinkButton();
            // The link button is stored in LinkButtonServiceMessage. Text and ToolTip are set
            // after the skin, and the ToolTip renders as the link's title text.
            this.LinkButtonServiceMessage = @__ctrl;
            @__ctrl.SkinID = "LinkButton";
            @__ctrl.ApplyStyleSheetSkin(this.Page);
            @__ctrl.ID = "LinkButtonServiceMessage";
            @__ctrl.Text = "[ Go ]";
            @__ctrl.ToolTip = "Send a message to the Teamspeak service.";
            this.__PageInspector_SetTraceData(@__ctrl, null, 56640, 155, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control381() {
            global::System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                                ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 56795, 34, true);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control378() {
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");
            // Gives the value cell two class names at once, FieldValue and NoWrap, in a single
            // attribute.
            @__ctrl.Attributes.Add("class", "FieldValue NoWrap");
            global::System.Web.UI.LiteralControl __ctrl1;
            SolneZa.SDK.Web.UI.TextBox __ctrl2;
            global::System.Web.UI.LiteralControl __ctrl3;
            SolneZa.SDK.Web.UI.LinkButton __ctrl4;
            global::System.Web.UI.LiteralControl __ctrl5;
            // Adds the five children in rendered order: indentation, text box, non-breaking space,
            // link button, trailing whitespace.
            __ctrl1 = this.__BuildControl__control379();
            @__ctrl.Controls.Add(__ctrl1);
            __ctrl2 = this.__BuildControlTextBoxServiceMessage();
            @__ctrl.Controls.Add(__ctrl2);
            __ctrl3 = this.__BuildControl__control380();
            @__ctrl.Controls.Add(__ctrl3);
            __ctrl4 = this.__BuildControlLinkButtonServiceMessage();
            @__ctrl.Controls.Add(__ctrl4);
            __ctrl5 = this.__BuildControl__control381();
            @__ctrl.Controls.Add(__ctrl5);
            this.__PageInspector_SetTraceData(@__ctrl, null, 56431, 403, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private void __BuildControl__control374(global::System.Web.UI.HtmlControls.HtmlTableCellCollection @__ctrl) {
            global::System.Web.UI.HtmlControls.HtmlTableCell __ctrl1;
            __ctrl1 = this.__BuildControl__control375();
            @__ctrl.Add(__ctrl1);
            global::System.Web.UI.HtmlControls.HtmlTableCell __ctrl2;
            __ctrl2 = this.__BuildControl__control378();
            @__ctrl.Add(__ctrl2);
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControlTRServiceMessage() {
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();
            // Storing the row in TRServiceMessage, with a matching ID, lets other code act on the
            // whole message row as a single control.
            this.TRServiceMessage = @__ctrl;
            @__ctrl.ID = "TRServiceMessage";
            // The cells go straight into this row's Cells collection, so the row owns both of them
            // before it is returned to its caller.
            this.__BuildControl__control374(@__ctrl.Cells);
            this.__PageInspector_SetTraceData(@__ctrl, null, 56045, 824, false);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCode()]
        private global::System.Web.UI.LiteralControl __BuildControl__control382() {
            global::System.Web.UI.LiteralControl @__ctrl;
            // Adds a final spacer row spanning both columns and then closes the table element,
            // which ends the markup for the statistics and message rows.
            @__ctrl = new global::System.Web.UI.LiteralControl("\r\n                            <tr>\r\n                                <td class=\"SolneZa_VerticalSpacer\" colspan=\"2\">\r\n                                </td>\r\n                            </tr>\r\n                        </table>\r\n                    ");
            this.__PageInspector_SetTraceData(@__ctrl, null, 56869, 245, true);
            return @__ctrl;
        }
    }
}
