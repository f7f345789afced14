#pragma warning disable 1591

namespace Resources.Settings {
    
    
    /// <summary>
    ///   Provides a strongly-typed resource class
    /// </summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Reflection.ObfuscationAttribute(Exclude = true, ApplyToMembers = true)]
    public class Tools {
        
        private static global::System.Resources.ResourceManager _resourceManager;
        
        private static object _internalSyncObject;
        
        public Tools() {
        }
        
        /// <summary>
        /// A lock object for syncronizing error resolution when multiple threads are executing
        /// (used internally)
        /// </summary>
        public static object InternalSyncObject {
            get {
                if ((_internalSyncObject == null)) {
                    global::System.Threading.Interlocked.CompareExchange(ref _internalSyncObject, new object(), null);
                }
                return _internalSyncObject;
            }
        }

        /// <summary>
        ///   Returns the cached ResourceManager instance used by this class.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Resources.ResourceManager ResourceManager {
            get {
                if ((_resourceManager == null)) {
                    global::System.Threading.Monitor.Enter(InternalSyncObject);
                    try {
                        if ((_resourceManager == null)) {
                            global::System.Threading.Interlocked.Exchange(ref _resourceManager, new global::System.Resources.ResourceManager("SolneZa.Web.MVC.Settings.Resources.Settings.Tools", typeof(Tools).Assembly));
                        }
                    }
                    finally {
                        global::System.Threading.Monitor.Exit(InternalSyncObject);
                    }
                }
                return _resourceManager;
            }
        }
        
        /// <summary>
        ///   Overrides the current thread's CurrentUICulture property for all
        ///   resource lookups using this strongly typed resource class.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Globalization.CultureInfo Culture {
            get {
                return _resourceCulture;
            }
            set {
                _resourceCulture = value;
            }
        }
        
        private static string _fullClassName = "SolneZa.Web.MVC.Settings.Resources.Settings.Resources.Settings.Tools";
        
        private static global::System.Globalization.CultureInfo _resourceCulture = global::System.Globalization.CultureInfo.InvariantCulture;
        
        /// <summary>
        ///   A nested resource class for supporting resource names that conform to the expected FxCop suggestions
        /// </summary>
        public class ResourceNames {

            /// <summary>
            /// Initialise a new instance of the <see cref="ResourceNames"/> class
            /// </summary>
            public ResourceNames() {
            }
        }
    }
}

#pragma warning restore 1591
