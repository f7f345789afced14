/*
 * Serves a fixed HTML page telling the user that their upload was too large and asking them to go
 * back and send a smaller one. FrameworkInitialize builds the page's control tree: an opening html
 * literal, a head holding the title "Upload Too Large", and a body literal with the heading and
 * message. Each builder method passes its new control to an optional tracing helper, which is
 * looked up once by reflection and kept in a static field. The constructor records the page's file
 * dependencies once per type, and FrameworkInitialize attaches them to every instance.
 */
namespace ASP {
    [System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()]
    public class neatupload_error413_aspx : System.Web.UI.Page, System.Web.IHttpHandler {
        
        /// <summary>
        /// Set once the first instance has stored the dependency list, so later instances skip
        /// rebuilding it.
        /// </summary>
        private static bool @__initialized;
        
        /// <summary>
        /// Wrapped dependency list shared by all instances; it is filled in the constructor and
        /// read in FrameworkInitialize.
        /// </summary>
        private static object @__fileDependencies;
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public neatupload_error413_aspx() {
            this.AppRelativeVirtualPath = "~/NeatUpload/Error413.aspx";
            if ((ASP.neatupload_error413_aspx.@__initialized == false)) {
                string[] dependencies;
                dependencies = new string[1];
                dependencies[0] = "~/NeatUpload/Error413.aspx";
                ASP.neatupload_error413_aspx.@__fileDependencies = this.GetWrappedFileDependencies(dependencies);
                ASP.neatupload_error413_aspx.@__initialized = true;
            }
            // ScriptTimeout is measured in seconds, so this sets it to 30000000 seconds for the
            // request.
            this.Server.ScriptTimeout = 30000000;
        }
        
        protected System.Web.Profile.DefaultProfile Profile {
            get {
                return ((System.Web.Profile.DefaultProfile)(this.Context.Profile));
            }
        }
        
        /// <summary>
        /// Returning false stops handler methods such as Page_Load from being wired to page events
        /// by their names.
        /// </summary>
        protected override bool @SupportAutoEvents {
            get {
                return false;
            }
        }
        
        protected global_asax ApplicationInstance {
            get {
                return ((global_asax)(this.Context.ApplicationInstance));
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control2() {
            System.Web.UI.LiteralControl @__ctrl;
            // Emits the opening html element, which is the first child added to the page.
            @__ctrl = new System.Web.UI.LiteralControl("\n<Html>\n\t");
            // Slot 0 holds the control and slot 1 stays null; the numbers and flag in slots 2 to 4
            // are handed unchanged to the tracing helper.
            object[] parameters = new object[5];
            parameters[0] = @__ctrl;
            parameters[2] = 49;
            parameters[3] = 9;
            parameters[4] = true;
            __PageInspector_SetTraceData(parameters);
            return @__ctrl;
        }
        
        /// <summary>
        /// With throwOnError set to false, Type.GetType returns null when the assembly or type
        /// cannot be found, so this method then returns null and all tracing is skipped.
        /// </summary>
        private static System.Reflection.MethodInfo __PageInspector_LoadHelper(string helperName) {
            System.Type helperType = System.Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.B" +
                    "rowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11" +
                    "d50a3a", false, false);
            if ((helperType != null)) {
                return helperType.GetMethod(helperName);
            }
            return null;
        }
        
        private void @__PageInspector_SetTraceData(object[] parameters) {
            // The field is null when the helper was not found, so each trace call does nothing;
            // Invoke takes a null target because the helper method is static.
            if ((neatupload_error413_aspx.@__PageInspector_SetTraceDataMethod != null)) {
                neatupload_error413_aspx.@__PageInspector_SetTraceDataMethod.Invoke(null, parameters);
            }
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control5() {
            System.Web.UI.LiteralControl @__ctrl;
            @__ctrl = new System.Web.UI.LiteralControl("Upload Too Large");
            object[] parameters = new object[5];
            parameters[0] = @__ctrl;
            parameters[2] = 89;
            parameters[3] = 16;
            parameters[4] = true;
            __PageInspector_SetTraceData(parameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlTitle @__BuildControl__control4() {
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl;
            @__ctrl = new System.Web.UI.HtmlControls.HtmlTitle();
            System.Web.UI.LiteralControl @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control5();
            // Adding the literal through IParserAccessor makes it the title's child, so the text
            // renders inside the title element.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            object[] parameters = new object[5];
            parameters[0] = @__ctrl;
            parameters[2] = 82;
            parameters[3] = 31;
            parameters[4] = false;
            __PageInspector_SetTraceData(parameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.HtmlControls.HtmlHead @__BuildControl__control3() {
            System.Web.UI.HtmlControls.HtmlHead @__ctrl;
            // The string argument gives the tag name that the head control renders.
            @__ctrl = new System.Web.UI.HtmlControls.HtmlHead("Head");
            System.Web.UI.HtmlControls.HtmlTitle @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control4();
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            object[] parameters = new object[5];
            parameters[0] = @__ctrl;
            parameters[2] = 58;
            parameters[3] = 64;
            parameters[4] = false;
            __PageInspector_SetTraceData(parameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private System.Web.UI.LiteralControl @__BuildControl__control6() {
            System.Web.UI.LiteralControl @__ctrl;
            // This single literal holds the rest of the markup, including the closing body and
            // html tags, so nothing follows it in the tree.
            @__ctrl = new System.Web.UI.LiteralControl("\n\t<Body>\n\t\t<h1>Upload Too Large</h1>\n\t\t<p>\n\t\tYou are attempting an upload which is to" +
                    "o large.  \n\t\tPlease use your browser\'s Back button to go back and try a smaller" +
                    " upload.\n\t\t</p>\n\t</Body>\n</Html>\n");
            object[] parameters = new object[5];
            parameters[0] = @__ctrl;
            parameters[2] = 122;
            parameters[3] = 197;
            parameters[4] = true;
            __PageInspector_SetTraceData(parameters);
            return @__ctrl;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        private void @__BuildControlTree(ASP.neatupload_error413_aspx @__ctrl) {
            // Forces view state to be encrypted and asks the page to restore the scroll position
            // after a postback.
            @__ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always;
            @__ctrl.MaintainScrollPositionOnPostBack = true;
            // Culture is set up before any child control is created.
            this.InitializeCulture();
            System.Web.UI.LiteralControl @__ctrl1;
            @__ctrl1 = this.@__BuildControl__control2();
            // The order of these AddParsedSubObject calls sets the render order: the html opening,
            // then the head, then the body text.
            System.Web.UI.IParserAccessor @__parser = ((System.Web.UI.IParserAccessor)(@__ctrl));
            @__parser.AddParsedSubObject(@__ctrl1);
            System.Web.UI.HtmlControls.HtmlHead @__ctrl2;
            @__ctrl2 = this.@__BuildControl__control3();
            @__parser.AddParsedSubObject(@__ctrl2);
            System.Web.UI.LiteralControl @__ctrl3;
            @__ctrl3 = this.@__BuildControl__control6();
            @__parser.AddParsedSubObject(@__ctrl3);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        protected override void @FrameworkInitialize() {
            // The base setup runs first, then the tree is built, then the dependencies are
            // attached. The constructor has already run, so the static dependency field is filled
            // by this point.
            base.FrameworkInitialize();
            this.@__BuildControlTree(this);
            this.AddWrappedFileDependencies(ASP.neatupload_error413_aspx.@__fileDependencies);
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override int GetTypeHashCode() {
            return 1238305174;
        }
        
        [System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public override void ProcessRequest(System.Web.HttpContext context) {
            base.ProcessRequest(context);
        }
        
        /// <summary>
        /// The static initializer performs the reflection lookup once per type, and all instances
        /// share the result.
        /// </summary>
        private static System.Reflection.MethodInfo @__PageInspector_SetTraceDataMethod = ASP.neatupload_error413_aspx.@__PageInspector_LoadHelper("SetTraceData");
    }
}

namespace __ASP {

    /// <summary>
    /// Creates page instances by calling the constructor directly rather than through
    /// Activator.CreateInstance.
    /// </summary>
    internal class @FastObjectFactory_app_web_error413_aspx_ba729e64 {

        // Fast object factory class (as opposed to Activator's CreateInstance)

        private @FastObjectFactory_app_web_error413_aspx_ba729e64() {
        }

        // 'Create' method to invoke the specific type constructor

        private static object @Create_ASP_neatupload_error413_aspx() {

            // Each call returns a new page, so no state is shared between requests apart from the
            // static fields.
            return new ASP.neatupload_error413_aspx();
        }
    }
}
