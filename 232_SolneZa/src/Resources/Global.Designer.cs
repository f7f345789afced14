#pragma warning disable 1591

namespace Resources {

    /// <summary>
    ///   A strongly-typed resource class for the texts shared by the settings pages (tool-bar
    ///   buttons).
    /// </summary>
    public class Global {

        private static global::System.Resources.ResourceManager _resourceManager;

        public static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(_resourceManager, null)) {
                    global::System.Threading.Interlocked.CompareExchange(ref _resourceManager, new global::System.Resources.ResourceManager("SolneZa.Web.MVC.Settings.Resources.Global", typeof(Global).Assembly), null);
                }
                return _resourceManager;
            }
        }

        public static global::System.Globalization.CultureInfo Culture { get; set; }

        public static string Save {
            get { return ResourceManager.GetString("Save", Culture); }
        }

        public static string Cancel {
            get { return ResourceManager.GetString("Cancel", Culture); }
        }
    }
}

#pragma warning restore 1591
