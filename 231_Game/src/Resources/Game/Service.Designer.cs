namespace Resources.Game {

    /// <summary>
    ///   A strongly-typed resource class for the texts about the selected service that the game
    ///   controllers share.
    /// </summary>
    public class Service {

        private static global::System.Resources.ResourceManager _resourceManager;

        public static global::System.Resources.ResourceManager ResourceManager {
            get {
                if (object.ReferenceEquals(_resourceManager, null)) {
                    global::System.Threading.Interlocked.CompareExchange(ref _resourceManager, new global::System.Resources.ResourceManager("SolneZa.Web.MVC.Mods.Resources.Game.Service", typeof(Service).Assembly), null);
                }
                return _resourceManager;
            }
        }

        public static global::System.Globalization.CultureInfo Culture { get; set; }

        public static string ServiceDisabled {
            get { return ResourceManager.GetString("ServiceDisabled", Culture); }
        }
    }
}
