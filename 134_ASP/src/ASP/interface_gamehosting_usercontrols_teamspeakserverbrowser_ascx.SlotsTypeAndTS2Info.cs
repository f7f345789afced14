/*
 * Builds part of the control tree for the server browser user control. Each private method either
 * creates one control, configures it and returns it, or fills a collection it is given. Parent
 * builders call their child builders first, then attach the results in a fixed order through
 * IParserAccessor.AddParsedSubObject, so literal HTML fragments and server controls interleave
 * into table rows for slots, service type, WebPost URLs, codecs and upload quota. Each named
 * control is stored in a field of the class as soon as it exists, so other code in the class can
 * reach it through that field.
 */
namespace ASP {
    
    
    public partial class interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx : global::Web.GameHosting.TeamSpeakServerBrowser1 {

        #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"

        /// <summary>
        /// Creates the caption label for the slots row and returns it to the FieldName cell
        /// builder. Every named builder here follows the same order: construct, store in the field,
        /// set SkinID, apply the page's stylesheet skin, set ID, then set explicit properties.
        /// Keeping that order matters because values set after ApplyStyleSheetSkin take precedence
        /// over the skin's values. Here Text "Slots:" and EnableViewState false are set after the
        /// skin, so the skin cannot replace them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceSlots() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.Label();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // The field is assigned before any property is set, so the field and the returned
            // local always refer to the same instance that ends up in the tree.
            this.LabelServiceSlots = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // ApplyStyleSheetSkin looks the skin up by SkinID, so SkinID must be set before the
            // next call. Setting it afterwards would apply no "Label" skin to this control.
            @__ctrl.SkinID = "Label";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "LabelServiceSlots";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // With view state off, the label's Text is not carried across postbacks. Any text that
            // other code assigns at run time must be assigned again on every request, or the label
            // falls back to "Slots:".
            @__ctrl.EnableViewState = false;

            #line 26 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "Slots:";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // Hands the finished control to __PageInspector_SetTraceData in a five-element array:
            // the control, null, two integers and a flag. In the shown code the flag is false for
            // server controls and true for literal text controls. This call runs after
            // configuration, so it sees the control's final settings.
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60047, 169, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Returns a literal holding only a line break and indentation. It is the last child of the
        /// slots FieldName cell and affects only the whitespace of the rendered HTML, not its
        /// structure.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control405() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60216, 34, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Builds the left cell of the slots row as a td with class FieldName. Its three children
        /// are built first: a leading literal, the "Slots:" label and the trailing whitespace
        /// literal. They are then attached in that same order, which is the order they render in.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control403() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "FieldName");

            #line 24 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control404();

            #line 26 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label __ctrl2 = this.__BuildControlLabelServiceSlots();

            #line 27 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control405();

            #line 22 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // Children are added through IParserAccessor rather than Controls.Add, the same route
            // the page parser uses for markup content. For an HtmlTableCell this places each child
            // inside the cell's Controls collection.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            #line 22 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // The three AddParsedSubObject calls must stay in this order. Swapping them would move
            // the label before or after the surrounding whitespace in the output.
            __parser.AddParsedSubObject(__ctrl1);

            #line 26 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl2);

            #line 27 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl3);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 59987, 268, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace literal placed before the numeric text box in the slots FieldValue cell. Its
        /// slightly deeper indentation than the name cell's literal only changes the layout of the
        /// HTML source.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control407() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60312, 38, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the numeric input for the slot count and returns it to the FieldValue cell
        /// builder. Apart from its ID, nothing is set explicitly, so its look and any input limits
        /// come entirely from the "NumericTextBoxUInt" skin entry applied below. If that skin entry
        /// is missing, the control keeps its defaults.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.NumericTextBox __BuildControlNumericTextBoxServiceSlots() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.NumericTextBox @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.NumericTextBox();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // Stored in NumericTextBoxServiceSlots before configuration, so code reading the slot
            // count through that field gets this instance.
            this.NumericTextBoxServiceSlots = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "NumericTextBoxUInt";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "NumericTextBoxServiceSlots";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60350, 104, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Trailing whitespace literal in the slots FieldValue cell. It closes the cell's content
        /// and renders only a line break and indentation.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control408() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60454, 34, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Builds the right cell of the slots row as a td with class FieldValue. It wraps the
        /// numeric text box between two whitespace literals, built and then attached in the same
        /// three-step order as the FieldName cell.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control406() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "FieldValue");

            #line 31 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control407();

            #line 33 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.NumericTextBox __ctrl2 = this.__BuildControlNumericTextBoxServiceSlots();

            #line 34 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control408();

            #line 29 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            #line 29 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl1);

            #line 33 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl2);

            #line 34 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl3);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60289, 204, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Fills the row's cell collection passed in by the row builder, rather than returning a
        /// control. The FieldName cell is added first and the FieldValue cell second.
        /// HtmlTableCellCollection renders in insertion order, so reversing the adds would put the
        /// input to the left of its caption.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control402(System.Web.UI.HtmlControls.HtmlTableCellCollection __ctrl) {

            #line 22 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl1 = this.__BuildControl__control403();

            #line 22 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __ctrl.Add(@__ctrl1);

            #line 29 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl2 = this.__BuildControl__control406();

            #line 29 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __ctrl.Add(@__ctrl2);
        }

        /// <summary>
        /// Builds the slots row as a server-side HtmlTableRow. It is stored in TRServiceSlots and
        /// given the matching ID, so the whole row, caption and input together, can be handled
        /// through one field.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableRow __BuildControlTRServiceSlots() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.HtmlControls.HtmlTableRow @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableRow();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.TRServiceSlots = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "TRServiceSlots";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // The cells are filled only after the row exists and has its ID, and they are added
            // directly to the row's Cells collection. The returned row therefore already contains
            // both td elements.
            this.__BuildControl__control402(@__ctrl.Cells);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 59914, 614, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Opens the first row inside the PlaceHolderTS2ServiceInfo block. Unlike the slots row,
        /// these rows are plain HTML text split across literals. This literal emits the opening tr
        /// and the FieldName td, and the Type label that follows renders inside that td.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control409() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                <tr>
                                    <td class=""FieldName"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60628, 140, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the "Type:" caption for the service type row. It uses the same "Label" skin and
        /// the same view-state setting as the slots caption, so its text must be reapplied on each
        /// request if changed in code.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceType() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.Label();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.LabelServiceType = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "Label";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "LabelServiceType";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.EnableViewState = false;

            #line 35 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "Type:";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60768, 171, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Closes the Type row's FieldName td and opens its FieldValue td, so the drop-down list
        /// added next renders in the value column. Each caption and input pair in this block is
        /// separated by a literal with exactly this text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control410() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                    <td class=""FieldValue"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60939, 146, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// First entry of the service type list, with Value "1" and Text "Clan Server". List items
        /// get no skin, ID or trace call; only Value and Text are set.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control412() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.WebControls.ListItem @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();

            #line 41 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // Value is a string. A caller reading the selection gets "1" here, and any numeric use
            // needs its own conversion.
            @__ctrl.Value = "1";

            #line 41 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "Clan Server";
            return @__ctrl;
        }

        /// <summary>
        /// Second entry, with Value "0" and Text "Public Server". If a user picks it, the list's
        /// SelectedValue becomes "0".
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.WebControls.ListItem __BuildControl__control413() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.WebControls.ListItem @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.WebControls.ListItem();

            #line 42 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Value = "0";

            #line 42 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "Public Server";
            return @__ctrl;
        }

        /// <summary>
        /// Appends both list items to the Items collection it is given, "Clan Server" first. A
        /// DropDownList with no selection treats its first item as selected, so on a fresh page
        /// SelectedValue is "1" until something else is chosen.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControl__control411(System.Web.UI.WebControls.ListItemCollection __ctrl) {

            #line 40 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.WebControls.ListItem @__ctrl1 = this.__BuildControl__control412();

            #line 40 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __ctrl.Add(@__ctrl1);

            #line 40 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.WebControls.ListItem @__ctrl2 = this.__BuildControl__control413();

            #line 40 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __ctrl.Add(@__ctrl2);
        }

        /// <summary>
        /// Creates the service type drop-down list, stored in DropDownListServiceType. The skin is
        /// applied and the ID set before the items are added.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.DropDownList __BuildControlDropDownListServiceType() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.DropDownList @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.DropDownList();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.DropDownListServiceType = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "DropDownList";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "DropDownListServiceType";

            #line 40 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // Items are added to the existing Items collection rather than replacing it. Whatever
            // the "DropDownList" skin sets stays in place, and the list ends with the two entries
            // in the order above.
            this.__BuildControl__control411(@__ctrl.Items);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 61085, 353, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Closes the Type row with /td and /tr, then opens the WebPost Post Url row with a new tr
        /// and FieldName td. This one literal spans the boundary between two rows, so removing it
        /// would leave the list and the next caption in the same cell.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control414() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                </tr>
                                <tr>
                                    <td class=""FieldName"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 61438, 222, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the "WebPost Post Url:" caption. It is set up the same way as the other
        /// captions: "Label" skin, view state off, and Text set after the skin so that the text
        /// wins.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.Label __BuildControlLabelWebPostPostUrl() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.Label();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.LabelWebPostPostUrl = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "Label";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "LabelWebPostPostUrl";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.EnableViewState = false;

            #line 44 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "WebPost Post Url:";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 61660, 169, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Separates the Post Url caption cell from its value cell, with the same closing and
        /// opening td text used after every caption in this block.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control415() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                    <td class=""FieldValue"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 61829, 146, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the text box for the WebPost post URL, stored in TextBoxWebPostPostUrl.
        /// MaxLength 255 is set after the skin, so it overrides any length the "TextBox" skin
        /// gives. For a single-line text box, the value is rendered as the input's maxlength
        /// attribute.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxWebPostPostUrl() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.TextBox @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.TextBox();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.TextBoxWebPostPostUrl = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "TextBox";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "TextBoxWebPostPostUrl";

            #line 46 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.MaxLength = 255;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 61975, 97, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Closes the Post Url row and opens the Link Url row's FieldName td. The text is the same
        /// as the literal that ends the Type row.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control416() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                </tr>
                                <tr>
                                    <td class=""FieldName"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 62072, 222, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the "WebPost Link Url:" caption. It is built the same way as the Post Url
        /// caption and differs only in field, ID and Text.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.Label __BuildControlLabelWebPostLinkUrl() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.Label();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.LabelWebPostLinkUrl = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "Label";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "LabelWebPostLinkUrl";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.EnableViewState = false;

            #line 49 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "WebPost Link Url:";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 62294, 169, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Moves from the Link Url caption cell to its value cell.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control417() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                    <td class=""FieldValue"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 62463, 146, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the text box for the WebPost link URL, stored in TextBoxWebPostLinkUrl. Like the
        /// post URL box, it is skinned with "TextBox" and then limited to 255 characters.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxWebPostLinkUrl() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.TextBox @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.TextBox();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.TextBoxWebPostLinkUrl = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "TextBox";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "TextBoxWebPostLinkUrl";

            #line 51 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.MaxLength = 255;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 62609, 97, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Closes the Link Url row and opens the codecs row. Its name cell has the classes
        /// "FieldName Top" rather than "FieldName", which sets this caption cell apart from the
        /// single-line rows above.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control418() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                </tr>
                                <tr>
                                    <td class=""FieldName Top"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 62706, 226, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the "Codecs:" caption. It is built right after the "FieldName Top" literal, so
        /// it renders inside that cell.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.Label __BuildControlLabelServiceCodecs() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.Label();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.LabelServiceCodecs = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "Label";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "LabelServiceCodecs";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.EnableViewState = false;

            #line 26 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "Codecs:";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 62932, 158, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Moves from the codecs caption cell to the value cell where the codecs placeholder goes.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control419() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                    <td class=""FieldValue"">
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63090, 146, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the codecs placeholder, stored in PlaceHolderCodecs. It has no skin applied and
        /// no children when built here; only its ID and FlagColumns, set to 2, are assigned.
        /// Anything shown in the codecs cell therefore has to be added to this placeholder after
        /// construction.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.PlaceHolder __BuildControlPlaceHolderCodecs() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.PlaceHolder @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.PlaceHolder();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.PlaceHolderCodecs = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "PlaceHolderCodecs";

            #line 54 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.FlagColumns = 2;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63236, 80, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Closes the codecs value cell and its row. This is the last literal in the block, and it
        /// leaves the HTML balanced: each tr and td opened by the earlier literals is closed by
        /// this point.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control420() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    </td>
                                </tr>
                            ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63316, 112, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Builds the PlaceHolderTS2ServiceInfo block, which holds the Type, WebPost Post Url,
        /// WebPost Link Url and Codecs rows. Its 17 children render in sequence. For example, the
        /// first five give "&lt;tr&gt;&lt;td class="FieldName"&gt;", the Type label,
        /// "&lt;/td&gt;&lt;td class="FieldValue"&gt;", the drop-down list, then
        /// "&lt;/td&gt;&lt;/tr&gt;&lt;tr&gt;&lt;td class="FieldName"&gt;". Because all four rows
        /// sit inside one placeholder, whatever hides the placeholder hides all of them together.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.PlaceHolder __BuildControlPlaceHolderTS2ServiceInfo() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.PlaceHolder @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.PlaceHolder();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.PlaceHolderTS2ServiceInfo = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "PlaceHolderTS2ServiceInfo";

            #line 20 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // All 17 children are built before any is attached. Each builder also assigns its
            // field during this phase, so every named control in the block is set by the time the
            // adding starts.
            global::System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control409();

            #line 35 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label __ctrl2 = this.__BuildControlLabelServiceType();

            #line 36 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control410();

            #line 38 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.DropDownList __ctrl4 = this.__BuildControlDropDownListServiceType();

            #line 39 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl5 = this.__BuildControl__control414();

            #line 44 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label __ctrl6 = this.__BuildControlLabelWebPostPostUrl();

            #line 45 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl7 = this.__BuildControl__control415();

            #line 46 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.TextBox __ctrl8 = this.__BuildControlTextBoxWebPostPostUrl();

            #line 47 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl9 = this.__BuildControl__control416();

            #line 49 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label __ctrl10 = this.__BuildControlLabelWebPostLinkUrl();

            #line 50 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl11 = this.__BuildControl__control417();

            #line 51 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.TextBox __ctrl12 = this.__BuildControlTextBoxWebPostLinkUrl();

            #line 52 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl13 = this.__BuildControl__control418();

            #line 26 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label __ctrl14 = this.__BuildControlLabelServiceCodecs();

            #line 27 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl15 = this.__BuildControl__control419();

            #line 54 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl16 = this.__BuildControlPlaceHolderCodecs();

            #line 57 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl17 = this.__BuildControl__control420();

            #line 18 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // The AddParsedSubObject sequence below must match the build order exactly: literal,
            // control, literal, and so on. The row and cell tags live only in the literals, so any
            // reordering would leave a control outside its td or break the tr nesting in the
            // output.
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            #line 18 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl1);

            #line 35 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl2);

            #line 36 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl3);

            #line 38 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl4);

            #line 39 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl5);

            #line 44 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl6);

            #line 45 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl7);

            #line 46 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl8);

            #line 47 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl9);

            #line 49 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl10);

            #line 50 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl11);

            #line 51 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl12);

            #line 52 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl13);

            #line 26 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // The codecs caption and its following literal are added here, after the Link Url row
            // is closed by the previous literal. This keeps the caption inside the "FieldName Top"
            // cell.
            __parser.AddParsedSubObject(__ctrl14);

            #line 27 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl15);

            #line 54 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl16);

            #line 57 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl17);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            // The trace call for the placeholder comes after all of its children have been
            // attached, so it runs on the complete block.
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 60558, 2895, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Whitespace literal that begins the upload quota FieldName cell, before the "Upload
        /// Quota:" caption.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control423() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63685, 42, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the "Upload Quota:" caption, stored in LabelUploadQuota. It is set up like the
        /// other captions: "Label" skin, view state off, and text set after the skin.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.Label __BuildControlLabelUploadQuota() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.Label();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.LabelUploadQuota = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "Label";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "LabelUploadQuota";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.EnableViewState = false;

            #line 60 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.Text = "Upload Quota:";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63727, 162, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Trailing whitespace literal for the upload quota FieldName cell. It follows the caption
        /// and ends the cell's content.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control424() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63889, 38, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Builds the upload quota caption cell as a server-side td with class FieldName. Unlike
        /// the block above, the td here is an HtmlTableCell object rather than literal text. Its
        /// three children are built first and then attached in order: leading whitespace, caption,
        /// trailing whitespace.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.HtmlControls.HtmlTableCell __BuildControl__control422() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.HtmlControls.HtmlTableCell @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.HtmlControls.HtmlTableCell("td");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            ((global::System.Web.UI.IAttributeAccessor)(@__ctrl)).SetAttribute("class", "FieldName");

            #line 62 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl1 = this.__BuildControl__control423();

            #line 60 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.Label __ctrl2 = this.__BuildControlLabelUploadQuota();

            #line 63 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl __ctrl3 = this.__BuildControl__control424();

            #line 59 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.IParserAccessor __parser = ((global::System.Web.UI.IParserAccessor)(@__ctrl));

            #line 59 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl1);

            #line 60 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl2);

            #line 63 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            __parser.AddParsedSubObject(__ctrl3);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63663, 269, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Leading whitespace literal that goes before the upload quota text box in its value cell.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control426() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                        ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 63993, 42, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Creates the upload quota text box, stored in TextBoxUploadQuota. It is skinned with
        /// "TextBox" and then limited to 255 characters, the same as the WebPost URL boxes. Its
        /// value is free text; nothing here makes it numeric, unlike the slots input.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::SolneZa.SDK.Web.UI.TextBox __BuildControlTextBoxUploadQuota() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::SolneZa.SDK.Web.UI.TextBox @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::SolneZa.SDK.Web.UI.TextBox();

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.TextBoxUploadQuota = @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.SkinID = "TextBox";

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ApplyStyleSheetSkin(this.Page);

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.ID = "TextBoxUploadQuota";

            #line 65 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl.MaxLength = 255;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 64035, 94, false});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }

        /// <summary>
        /// Trailing whitespace literal placed after the upload quota text box. Like the other
        /// whitespace literals, it changes only the spacing of the rendered HTML.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control427() {

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            global::System.Web.UI.LiteralControl @__ctrl;

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            @__ctrl = new global::System.Web.UI.LiteralControl(@"
                                    ");

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            this.__PageInspector_SetTraceData(new object[] {
            @__ctrl, null, 64129, 38, true});

            #line 1 "{filepath}/gamehosting/usercontrols/teamspeakserverbrowser.ascx"
            return @__ctrl;
        }
    }
}
