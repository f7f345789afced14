/*
 * Builds the control tree and render routine of a server browser user control, and provides a
 * static factory that creates the control. FrameworkInitialize calls __BuildControlTree, which
 * builds an AJAX manager proxy and PanelContainer. Each builder method creates one control, stores
 * it in its field where there is one, sets its properties, and appends its children in markup
 * order through IParserAccessor.AddParsedSubObject. Nesting follows the call chain PanelContainer,
 * RadSplitter1, RadPaneRight, PanelRight and PlaceHolderPlayer. LiteralControl builders supply the
 * text between controls. A custom render delegate writes the two top-level children around an
 * inline script that ties splitter resizing to this control's client ID.
 */
namespace ASP
{
    [global::System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public partial class interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx : Web.GameHosting.TeamSpeakServerBrowser1
    {
        
        /// <summary>
        /// Builds the player details section: a placeholder that holds label pairs for id, nick,
        /// login time, idle time and channel; four table rows; and three action groups (message,
        /// ban, kick), each with an input or button. PanelRight calls it near the end of its own
        /// child list.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.PlaceHolder __BuildControlPlaceHolderPlayer()
        {
            global::System.Web.UI.IParserAccessor __parser;
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl;
            __ctrl = new global::SolneZa.SDK.Web.UI.PlaceHolder();
            // The field is assigned as soon as the placeholder exists, before any child is built,
            // so other members can reach the section by field name once this builder has run.
            this.PlaceHolderPlayer = __ctrl;
            __parser = __ctrl;
            // The ID is what FindControl matches and what the rendered client ID is based on, so
            // renaming it breaks any lookup by the string "PlaceHolderPlayer".
            __ctrl.ID = "PlaceHolderPlayer";
            // An invisible control renders nothing, children included, so this whole section stays
            // off the page until something sets PlaceHolderPlayer.Visible to true.
            __ctrl.Visible = false;
            global::System.Web.UI.LiteralControl __ctrl1;
            // Children alternate between literal markup and server controls. The order of the
            // AddParsedSubObject calls is the order they render in, so moving a pair of calls
            // moves that element on the page and can split the surrounding markup.
            __ctrl1 = this.__BuildControl__control442();
            __parser.AddParsedSubObject(__ctrl1);
            global::SolneZa.SDK.Web.UI.Label __ctrl2;
            // Each field label built here is followed, after a literal, by a matching "Display"
            // label. The first label names the field and the second shows its value, and the
            // literal between them carries the markup that separates the two.
            __ctrl2 = this.__BuildControlLabelPlayerId();
            __parser.AddParsedSubObject(__ctrl2);
            global::System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control443();
            __parser.AddParsedSubObject(__ctrl3);
            global::SolneZa.SDK.Web.UI.Label __ctrl4;
            __ctrl4 = this.__BuildControlLabelPlayerIdDisplay();
            __parser.AddParsedSubObject(__ctrl4);
            global::System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control444();
            __parser.AddParsedSubObject(__ctrl5);
            global::SolneZa.SDK.Web.UI.Label __ctrl6;
            __ctrl6 = this.__BuildControlLabelPlayerNick();
            __parser.AddParsedSubObject(__ctrl6);
            global::System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control445();
            __parser.AddParsedSubObject(__ctrl7);
            global::SolneZa.SDK.Web.UI.Label __ctrl8;
            __ctrl8 = this.__BuildControlLabelPlayerNickDisplay();
            __parser.AddParsedSubObject(__ctrl8);
            global::System.Web.UI.LiteralControl __ctrl9;
            __ctrl9 = this.__BuildControl__control446();
            __parser.AddParsedSubObject(__ctrl9);
            global::System.Web.UI.HtmlControls.HtmlTableRow __ctrl10;
            // These four rows are whole HtmlTableRow controls rather than label pairs, so each of
            // them can be shown or hidden as a unit without touching the literal markup around it.
            __ctrl10 = this.__BuildControlTRPlayerDescription();
            __parser.AddParsedSubObject(__ctrl10);
            global::System.Web.UI.HtmlControls.HtmlTableRow __ctrl11;
            __ctrl11 = this.__BuildControlTRPlayerLogin();
            __parser.AddParsedSubObject(__ctrl11);
            global::System.Web.UI.HtmlControls.HtmlTableRow __ctrl12;
            __ctrl12 = this.__BuildControlTRPlayerIP();
            __parser.AddParsedSubObject(__ctrl12);
            global::System.Web.UI.HtmlControls.HtmlTableRow __ctrl13;
            __ctrl13 = this.__BuildControlTRPlayerPing();
            __parser.AddParsedSubObject(__ctrl13);
            global::System.Web.UI.LiteralControl __ctrl14;
            __ctrl14 = this.__BuildControl__control475();
            __parser.AddParsedSubObject(__ctrl14);
            global::SolneZa.SDK.Web.UI.Label __ctrl15;
            __ctrl15 = this.__BuildControlLabelPlayerLoginTime();
            __parser.AddParsedSubObject(__ctrl15);
            global::System.Web.UI.LiteralControl __ctrl16;
            __ctrl16 = this.__BuildControl__control476();
            __parser.AddParsedSubObject(__ctrl16);
            global::SolneZa.SDK.Web.UI.Label __ctrl17;
            __ctrl17 = this.__BuildControlLabelPlayerLoginTimeDisplay();
            __parser.AddParsedSubObject(__ctrl17);
            global::System.Web.UI.LiteralControl __ctrl18;
            __ctrl18 = this.__BuildControl__control477();
            __parser.AddParsedSubObject(__ctrl18);
            global::SolneZa.SDK.Web.UI.Label __ctrl19;
            __ctrl19 = this.__BuildControlLabelPlayerIdleTime();
            __parser.AddParsedSubObject(__ctrl19);
            global::System.Web.UI.LiteralControl __ctrl20;
            __ctrl20 = this.__BuildControl__control478();
            __parser.AddParsedSubObject(__ctrl20);
            global::SolneZa.SDK.Web.UI.Label __ctrl21;
            __ctrl21 = this.__BuildControlLabelPlayerIdleTimeDisplay();
            __parser.AddParsedSubObject(__ctrl21);
            global::System.Web.UI.LiteralControl __ctrl22;
            __ctrl22 = this.__BuildControl__control479();
            __parser.AddParsedSubObject(__ctrl22);
            global::SolneZa.SDK.Web.UI.Label __ctrl23;
            __ctrl23 = this.__BuildControlLabelPlayerChannel();
            __parser.AddParsedSubObject(__ctrl23);
            global::System.Web.UI.LiteralControl __ctrl24;
            __ctrl24 = this.__BuildControl__control480();
            __parser.AddParsedSubObject(__ctrl24);
            global::SolneZa.SDK.Web.UI.Label __ctrl25;
            __ctrl25 = this.__BuildControlLabelPlayerChannelDisplay();
            __parser.AddParsedSubObject(__ctrl25);
            global::System.Web.UI.LiteralControl __ctrl26;
            __ctrl26 = this.__BuildControl__control481();
            __parser.AddParsedSubObject(__ctrl26);
            global::SolneZa.SDK.Web.UI.Label __ctrl27;
            __ctrl27 = this.__BuildControlLabelPlayerMessage();
            __parser.AddParsedSubObject(__ctrl27);
            global::System.Web.UI.LiteralControl __ctrl28;
            __ctrl28 = this.__BuildControl__control482();
            __parser.AddParsedSubObject(__ctrl28);
            global::SolneZa.SDK.Web.UI.TextBox __ctrl29;
            // The message text box and the link button after it form one input-and-action pair.
            // They stay adjacent in the child list with only a literal between them.
            __ctrl29 = this.__BuildControlTextBoxPlayerMessage();
            __parser.AddParsedSubObject(__ctrl29);
            global::System.Web.UI.LiteralControl __ctrl30;
            __ctrl30 = this.__BuildControl__control483();
            __parser.AddParsedSubObject(__ctrl30);
            global::SolneZa.SDK.Web.UI.LinkButton __ctrl31;
            __ctrl31 = this.__BuildControlLinkButtonPlayerMessage();
            __parser.AddParsedSubObject(__ctrl31);
            global::System.Web.UI.LiteralControl __ctrl32;
            __ctrl32 = this.__BuildControl__control484();
            __parser.AddParsedSubObject(__ctrl32);
            global::SolneZa.SDK.Web.UI.Label __ctrl33;
            __ctrl33 = this.__BuildControlLabelPlayerBan();
            __parser.AddParsedSubObject(__ctrl33);
            global::System.Web.UI.LiteralControl __ctrl34;
            __ctrl34 = this.__BuildControl__control485();
            __parser.AddParsedSubObject(__ctrl34);
            global::SolneZa.SDK.Web.UI.NumericTextBox __ctrl35;
            // The numeric ban time box sits between the ban label and the ban link button. It is
            // the only numeric input in this section.
            __ctrl35 = this.__BuildControlNumericTextBoxPlayerBanTime();
            __parser.AddParsedSubObject(__ctrl35);
            global::System.Web.UI.LiteralControl __ctrl36;
            __ctrl36 = this.__BuildControl__control486();
            __parser.AddParsedSubObject(__ctrl36);
            global::SolneZa.SDK.Web.UI.LinkButton __ctrl37;
            __ctrl37 = this.__BuildControlLinkButtonPlayerBan();
            __parser.AddParsedSubObject(__ctrl37);
            global::System.Web.UI.LiteralControl __ctrl38;
            __ctrl38 = this.__BuildControl__control487();
            __parser.AddParsedSubObject(__ctrl38);
            global::SolneZa.SDK.Web.UI.Label __ctrl39;
            __ctrl39 = this.__BuildControlLabelPlayerKick();
            __parser.AddParsedSubObject(__ctrl39);
            global::System.Web.UI.LiteralControl __ctrl40;
            __ctrl40 = this.__BuildControl__control488();
            __parser.AddParsedSubObject(__ctrl40);
            global::SolneZa.SDK.Web.UI.LinkButton __ctrl41;
            // The kick group has only a label and a link button, with no input field, unlike the
            // message and ban groups.
            __ctrl41 = this.__BuildControlLinkButtonPlayerKick();
            __parser.AddParsedSubObject(__ctrl41);
            global::System.Web.UI.LiteralControl __ctrl42;
            __ctrl42 = this.__BuildControl__control489();
            __parser.AddParsedSubObject(__ctrl42);
            // Passes the finished placeholder to the page inspector trace hook before it is
            // returned to PanelRight. The same pattern closes every builder here.
            this.__PageInspector_SetTraceData(__ctrl, null, 67303, 9115, false);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the whitespace literal that follows PlaceHolderPlayer. It is the last child of
        /// PanelRight.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control490()
        {
            global::System.Web.UI.LiteralControl __ctrl;
            __ctrl = new global::System.Web.UI.LiteralControl();
            
            #line 23 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
             __ctrl.Text = "\r\n                ";
            
            #line default
            #line hidden
            this.__PageInspector_SetTraceData(__ctrl, null, 76418, 18, true);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the content panel of the right splitter pane. It holds one placeholder per detail
        /// section: global, service, service settings, users, tokens, bans, channels, channel and
        /// player, in that order, with literal markup between them.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Panel __BuildControlPanelRight()
        {
            global::System.Web.UI.IParserAccessor __parser;
            global::SolneZa.SDK.Web.UI.Panel __ctrl;
            __ctrl = new global::SolneZa.SDK.Web.UI.Panel();
            this.PanelRight = __ctrl;
            __parser = __ctrl;
            // SkinID must be set before ApplyStyleSheetSkin, because the skin is looked up by this
            // ID in the page's stylesheet theme.
            __ctrl.SkinID = "Panel";
            // The skin's values are applied at this point. Properties assigned after this call,
            // such as ID, override any skin value for the same property.
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "PanelRight";
            global::System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control52();
            __parser.AddParsedSubObject(__ctrl1);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl2;
            __ctrl2 = this.__BuildControlPlaceHolderGlobal();
            __parser.AddParsedSubObject(__ctrl2);
            global::System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control339();
            __parser.AddParsedSubObject(__ctrl3);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl4;
            __ctrl4 = this.__BuildControlPlaceHolderService();
            __parser.AddParsedSubObject(__ctrl4);
            global::System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control383();
            __parser.AddParsedSubObject(__ctrl5);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl6;
            __ctrl6 = this.__BuildControlPlaceHolderServiceSettings();
            __parser.AddParsedSubObject(__ctrl6);
            global::System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control436();
            __parser.AddParsedSubObject(__ctrl7);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl8;
            __ctrl8 = this.__BuildControlPlaceHolderUsers();
            __parser.AddParsedSubObject(__ctrl8);
            global::System.Web.UI.LiteralControl __ctrl9;
            __ctrl9 = this.__BuildControl__control437();
            __parser.AddParsedSubObject(__ctrl9);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl10;
            __ctrl10 = this.__BuildControlPlaceHolderTokens();
            __parser.AddParsedSubObject(__ctrl10);
            global::System.Web.UI.LiteralControl __ctrl11;
            __ctrl11 = this.__BuildControl__control438();
            __parser.AddParsedSubObject(__ctrl11);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl12;
            __ctrl12 = this.__BuildControlPlaceHolderBans();
            __parser.AddParsedSubObject(__ctrl12);
            global::System.Web.UI.LiteralControl __ctrl13;
            __ctrl13 = this.__BuildControl__control439();
            __parser.AddParsedSubObject(__ctrl13);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl14;
            __ctrl14 = this.__BuildControlPlaceHolderChannels();
            __parser.AddParsedSubObject(__ctrl14);
            global::System.Web.UI.LiteralControl __ctrl15;
            __ctrl15 = this.__BuildControl__control440();
            __parser.AddParsedSubObject(__ctrl15);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl16;
            __ctrl16 = this.__BuildControlPlaceHolderChannel();
            __parser.AddParsedSubObject(__ctrl16);
            global::System.Web.UI.LiteralControl __ctrl17;
            __ctrl17 = this.__BuildControl__control441();
            __parser.AddParsedSubObject(__ctrl17);
            global::SolneZa.SDK.Web.UI.PlaceHolder __ctrl18;
            // The player section is the last placeholder. Only one closing literal follows it.
            __ctrl18 = this.__BuildControlPlaceHolderPlayer();
            __parser.AddParsedSubObject(__ctrl18);
            global::System.Web.UI.LiteralControl __ctrl19;
            // This literal ends PanelRight's children. Its text only carries the indentation of
            // the markup.
            __ctrl19 = this.__BuildControl__control490();
            __parser.AddParsedSubObject(__ctrl19);
            this.__PageInspector_SetTraceData(__ctrl, null, 4990, 71465, false);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the whitespace literal that follows PanelRight inside RadPaneRight.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control491()
        {
            global::System.Web.UI.LiteralControl __ctrl;
            __ctrl = new global::System.Web.UI.LiteralControl();
            
            #line 60 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
             __ctrl.Text = "\r\n            ";
            
            #line default
            #line hidden
            this.__PageInspector_SetTraceData(__ctrl, null, 76455, 14, true);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the right pane of RadSplitter1. Its only server-control child is PanelRight,
        /// placed between two literals.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private Telerik.Web.UI.RadPane __BuildControlRadPaneRight()
        {
            global::System.Web.UI.IParserAccessor __parser;
            global::Telerik.Web.UI.RadPane __ctrl;
            __ctrl = new global::Telerik.Web.UI.RadPane();
            this.RadPaneRight = __ctrl;
            __parser = __ctrl;
            // The same skin sequence as PanelRight: SkinID first, then ApplyStyleSheetSkin, then
            // the ID.
            __ctrl.SkinID = "RadPane";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "RadPaneRight";
            global::System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control51();
            __parser.AddParsedSubObject(__ctrl1);
            global::SolneZa.SDK.Web.UI.Panel __ctrl2;
            __ctrl2 = this.__BuildControlPanelRight();
            __parser.AddParsedSubObject(__ctrl2);
            global::System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control491();
            __parser.AddParsedSubObject(__ctrl3);
            this.__PageInspector_SetTraceData(__ctrl, null, 4905, 71582, false);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the whitespace literal that closes RadSplitter1's child list.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control492()
        {
            global::System.Web.UI.LiteralControl __ctrl;
            __ctrl = new global::System.Web.UI.LiteralControl();
            
            #line 66 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
             __ctrl.Text = "\r\n        ";
            
            #line default
            #line hidden
            this.__PageInspector_SetTraceData(__ctrl, null, 76487, 10, true);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the splitter that divides the browser into RadPaneLeft and RadPaneRight, with
        /// RadSplitBar1 between them. Its field is set early because the render script reads
        /// RadSplitter1.ClientID.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private Telerik.Web.UI.RadSplitter __BuildControlRadSplitter1()
        {
            global::System.Web.UI.IParserAccessor __parser;
            global::Telerik.Web.UI.RadSplitter __ctrl;
            __ctrl = new global::Telerik.Web.UI.RadSplitter();
            this.RadSplitter1 = __ctrl;
            __parser = __ctrl;
            __ctrl.SkinID = "RadSplitter";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "RadSplitter1";
            // With both BorderSize and PanesBorderSize set to zero, neither the splitter nor its
            // panes draw a border.
            __ctrl.BorderSize = 0;
            // Vertical orientation places the panes side by side, left pane first. This matches
            // the left, bar, right order of the child calls below.
            __ctrl.Orientation = System.Web.UI.WebControls.Orientation.Vertical;
            // VisibleDuringInit false keeps the splitter hidden while its client-side layout
            // initializes, so it does not show an unsized layout first.
            __ctrl.VisibleDuringInit = false;
            __ctrl.PanesBorderSize = 0;
            global::System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control44();
            __parser.AddParsedSubObject(__ctrl1);
            global::Telerik.Web.UI.RadPane __ctrl2;
            // Panes and the split bar must alternate in this order. The bar only separates the
            // panes that come directly before and after it in the child list.
            __ctrl2 = this.__BuildControlRadPaneLeft();
            __parser.AddParsedSubObject(__ctrl2);
            global::System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control49();
            __parser.AddParsedSubObject(__ctrl3);
            global::Telerik.Web.UI.RadSplitBar __ctrl4;
            __ctrl4 = this.__BuildControlRadSplitBar1();
            __parser.AddParsedSubObject(__ctrl4);
            global::System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control50();
            __parser.AddParsedSubObject(__ctrl5);
            global::Telerik.Web.UI.RadPane __ctrl6;
            __ctrl6 = this.__BuildControlRadPaneRight();
            __parser.AddParsedSubObject(__ctrl6);
            global::System.Web.UI.LiteralControl __ctrl7;
            __ctrl7 = this.__BuildControl__control492();
            __parser.AddParsedSubObject(__ctrl7);
            this.__PageInspector_SetTraceData(__ctrl, null, 4214, 72305, false);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the closing literal of PanelContainer. It writes the end tag of a div after the
        /// splitter.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private global::System.Web.UI.LiteralControl __BuildControl__control493()
        {
            global::System.Web.UI.LiteralControl __ctrl;
            __ctrl = new global::System.Web.UI.LiteralControl();
            
            #line 71 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
             __ctrl.Text = "\r\n    </div>\r\n";
            
            #line default
            #line hidden
            this.__PageInspector_SetTraceData(__ctrl, null, 76519, 14, true);
            return __ctrl;
        }
        
        /// <summary>
        /// Builds the outer panel: a tab toolbar user control followed by RadSplitter1, each framed
        /// by literals. __BuildControlTree adds it as the second top-level child.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private SolneZa.SDK.Web.UI.Panel __BuildControlPanelContainer()
        {
            global::System.Web.UI.IParserAccessor __parser;
            global::SolneZa.SDK.Web.UI.Panel __ctrl;
            __ctrl = new global::SolneZa.SDK.Web.UI.Panel();
            // The field is set before the toolbar and splitter are built, so the panel is
            // reachable by name while its children are still being created.
            this.PanelContainer = __ctrl;
            __parser = __ctrl;
            __ctrl.SkinID = "Panel";
            __ctrl.ApplyStyleSheetSkin(this.Page);
            __ctrl.ID = "PanelContainer";
            __ctrl.IsHeaderContainer = true;
            global::System.Web.UI.LiteralControl __ctrl1;
            __ctrl1 = this.__BuildControl__control42();
            __parser.AddParsedSubObject(__ctrl1);
            global::interface_base_usercontrols_tabtoolbar_ascx __ctrl2;
            // The tab toolbar is another user control type, built and added like any other child,
            // and rendered above the splitter.
            __ctrl2 = this.__BuildControlTabToolBar1();
            __parser.AddParsedSubObject(__ctrl2);
            global::System.Web.UI.LiteralControl __ctrl3;
            __ctrl3 = this.__BuildControl__control43();
            __parser.AddParsedSubObject(__ctrl3);
            global::Telerik.Web.UI.RadSplitter __ctrl4;
            __ctrl4 = this.__BuildControlRadSplitter1();
            __parser.AddParsedSubObject(__ctrl4);
            global::System.Web.UI.LiteralControl __ctrl5;
            __ctrl5 = this.__BuildControl__control493();
            __parser.AddParsedSubObject(__ctrl5);
            this.__PageInspector_SetTraceData(__ctrl, null, 3975, 72577, false);
            return __ctrl;
        }
        
        /// <summary>
        /// Fills the given control, which FrameworkInitialize passes as this instance, with exactly
        /// two top-level children and then installs the custom render method.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void __BuildControlTree(global::ASP.interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx __ctrl)
        {
            global::System.Web.UI.IParserAccessor __parser = __ctrl;
            global::Telerik.Web.UI.RadAjaxManagerProxy __ctrl1;
            // The AJAX manager proxy is added first, so it is Controls[0]. __Render__control1
            // relies on that index.
            __ctrl1 = this.__BuildControlRadAjaxManagerProxy1();
            __parser.AddParsedSubObject(__ctrl1);
            global::SolneZa.SDK.Web.UI.Panel __ctrl2;
            // PanelContainer is added second, so it is Controls[1]. Adding another child before
            // either one would shift the indexes, and the render method would output the wrong
            // controls.
            __ctrl2 = this.__BuildControlPanelContainer();
            __parser.AddParsedSubObject(__ctrl2);
            // Once a render delegate is set, the control's output comes only from
            // __Render__control1, so a child the delegate does not render by index does not
            // appear.
            __ctrl.SetRenderMethodDelegate(new global::System.Web.UI.RenderMethod(this.__Render__control1));
        }
        
        /// <summary>
        /// Writes the proxy, then an inline script, then PanelContainer. The script text is put
        /// together from fixed strings and two client IDs, so the quotes and parentheses must line
        /// up across the separate Write calls.
        /// </summary>
        private void __Render__control1(global::System.Web.UI.HtmlTextWriter __w, global::System.Web.UI.Control parameterContainer)
        {
            // Renders the AJAX proxy before the script.
            parameterContainer.Controls[0].RenderControl(__w);
            
            #line 45 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
            this.__PageInspector_BeginRenderTracing(__w, "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx", 3551, 47, true);
            __w.Write("\r\n<script type=\"text/javascript\">\r\n   function ");
            
            #line default
            #line hidden
            this.__PageInspector_EndRenderTracing(__w);
            
            #line 46 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
            this.__PageInspector_BeginRenderTracing(__w, "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx", 3598, 17, false);
            // The control's ClientID is joined with "Resize" to form a function name, so each
            // instance gets its own function. For a ClientID of "ctl00_Browser", the function is
            // named ctl00_BrowserResize.
            __w.Write(this.ClientID);
            
            #line default
            #line hidden
            this.__PageInspector_EndRenderTracing(__w);
            
            #line 46 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
            this.__PageInspector_BeginRenderTracing(__w, "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx", 3615, 57, true);
            __w.Write("Resize(){\r\n        SolneZa.LayoutManager.resizeSplitter(\'");
            
            #line default
            #line hidden
            this.__PageInspector_EndRenderTracing(__w);
            
            #line 47 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
            this.__PageInspector_BeginRenderTracing(__w, "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx", 3672, 30, false);
            // The splitter's client ID is written inside single quotes, so the script passes it as
            // a string to resizeSplitter. The quotes come from the Write calls before and after
            // this one.
            __w.Write(this.RadSplitter1.ClientID);
            
            #line default
            #line hidden
            this.__PageInspector_EndRenderTracing(__w);
            
            #line 47 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
            this.__PageInspector_BeginRenderTracing(__w, "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx", 3702, 161, true);
            // browserPageInit shows a loading cover on the body and registers the per-instance
            // resize function with the layout manager's header resize hook. The function name is
            // written right after this text.
            __w.Write("\');\r\n    }\r\n\r\n    function browserPageInit() {\r\n        SolneZa.LayoutManager.showPageLoadingCover(\"body\");\r\n        SolneZa.LayoutManager.addHeaderResizeScript(");
            
            #line default
            #line hidden
            this.__PageInspector_EndRenderTracing(__w);
            
            #line 51 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
            this.__PageInspector_BeginRenderTracing(__w, "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx", 3863, 17, false);
            __w.Write(this.ClientID);
            
            #line default
            #line hidden
            this.__PageInspector_EndRenderTracing(__w);
            
            #line 51 "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx"
            this.__PageInspector_BeginRenderTracing(__w, "/Interface/GameHosting/UserControls/TeamSpeakServerBrowser.ascx", 3880, 95, true);
            // The script calls browserPageInit at once only if window.FullScreenMode is truthy
            // when the script runs. Otherwise the function is only defined here.
            __w.Write("Resize);\r\n    }\r\n    if(window.FullScreenMode){\r\n        browserPageInit();\r\n    }\r\n</script>\r\n");
            
            #line default
            #line hidden
            this.__PageInspector_EndRenderTracing(__w);
            // Renders PanelContainer after the script.
            parameterContainer.Controls[1].RenderControl(__w);
        }
        
        /// <summary>
        /// The base implementation runs first, then the control tree is built on this instance.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void FrameworkInitialize()
        {
            base.FrameworkInitialize();
            this.__BuildControlTree(this);
        }
    }
}
namespace __ASP
{
    
    
    /// <summary>
    /// Creates instances of the server browser control through a single static method.
    /// </summary>
    internal class FastObjectFactory_app_web_teamspeakserverbrowser_ascx_6ac7187e
    {
        
        /// <summary>
        /// The private constructor means the class itself cannot be instantiated. Only its static
        /// method is used.
        /// </summary>
        private FastObjectFactory_app_web_teamspeakserverbrowser_ascx_6ac7187e()
        {
        }
        
        /// <summary>
        /// Returns a new server browser control typed as object. Each call creates a separate
        /// instance.
        /// </summary>
        public static object Create_ASP_interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx()
        {
            object o = new ASP.interface_gamehosting_usercontrols_teamspeakserverbrowser_ascx();
            return o;
        }
    }
}
