namespace Resources.Game {
    /// <summary>
    /// A strongly-typed resource class, for looking up localized strings, etc.
    /// </summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0")]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
    [global::System.Reflection.Obfuscation(Exclude=true, ApplyToMembers=true)]
    public class ServiceMods {
        
        private static global::System.Resources.ResourceManager _resourceManager;
        
        private static object _internalSyncObject;
        
        /// <summary>
        /// Initializes a new instance of the <see cref="ServiceMods"/> class.
        /// </summary>
        public ServiceMods() {
        }
        
        /// <summary>
        /// Returns an object that can be used to syncronize access to the property ResourceManager. This property is thread-safe.
        /// </summary>
        public static object InternalSyncObject {
            get {
                if ((_internalSyncObject == null)) {
                    System.Threading.Interlocked.CompareExchange(ref _internalSyncObject, new object(), null);
                }
                return _internalSyncObject;
            }
        }

        /// <summary>
        /// Gets the cached ResourceManager instance used by this class. This property is thread-safe.
        /// </summary>
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        public static global::System.Resources.ResourceManager ResourceManager {
            get {
                if ((_resourceManager == null)) {
                    lock (InternalSyncObject) {
                        if ((_resourceManager == null)) {
                            global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("SolneZa.Web.MVC.Mods.Resources.Game.ServiceMods", typeof(ServiceMods).Assembly);
                            System.Threading.Interlocked.Exchange(ref _resourceManager, temp);
                        }
                    }
                }
                return _resourceManager;
            }
        }
        
        /// <summary>
        /// Overrides the current thread's CurrentUICulture property for all
        /// resource lookups using this strongly typed resource class.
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

        private static string _fullClassName = "SolneZa.Web.MVC.Mods.Resources.Game.Resources.Game.ServiceMods";
        
        private static global::System.Globalization.CultureInfo _resourceCulture = System.Globalization.CultureInfo.InvariantCulture;
        
        /// <summary>
        ///   Gets the value of the ActionColumn resource as a localized string.
        /// </summary>
        public static string ActionColumn {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "ActionColumn", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("ActionColumn", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the DependentMod resource as a localized string.
        /// </summary>
        public static string DependentMod {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "DependentMod", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("DependentMod", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the DependentMods resource as a localized string.
        /// </summary>
        public static string DependentMods {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "DependentMods", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("DependentMods", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the HelpColumn resource as a localized string.
        /// </summary>
        public static string HelpColumn {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "HelpColumn", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("HelpColumn", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the HomepageColumn resource as a localized string.
        /// </summary>
        public static string HomepageColumn {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "HomepageColumn", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("HomepageColumn", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the IncompatibleMod resource as a localized string.
        /// </summary>
        public static string IncompatibleMod {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "IncompatibleMod", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("IncompatibleMod", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the IncompatibleMods resource as a localized string.
        /// </summary>
        public static string IncompatibleMods {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "IncompatibleMods", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("IncompatibleMods", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the Install resource as a localized string.
        /// </summary>
        public static string Install {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Install", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("Install", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the Installed resource as a localized string.
        /// </summary>
        public static string Installed {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Installed", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("Installed", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the InstallModTaskName resource as a localized string.
        /// </summary>
        public static string InstallModTaskName {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "InstallModTaskName", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("InstallModTaskName", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the ModAlreadyInstalled resource as a localized string.
        /// </summary>
        public static string ModAlreadyInstalled {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "ModAlreadyInstalled", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("ModAlreadyInstalled", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the ModCantBeInstalled resource as a localized string.
        /// </summary>
        public static string ModCantBeInstalled {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "ModCantBeInstalled", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("ModCantBeInstalled", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the ModCantBeUninstalled resource as a localized string.
        /// </summary>
        public static string ModCantBeUninstalled {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "ModCantBeUninstalled", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("ModCantBeUninstalled", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the ModCantBeUpdated resource as a localized string.
        /// </summary>
        public static string ModCantBeUpdated {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "ModCantBeUpdated", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("ModCantBeUpdated", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the NameColumn resource as a localized string.
        /// </summary>
        public static string NameColumn {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "NameColumn", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("NameColumn", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the NotInstalled resource as a localized string.
        /// </summary>
        public static string NotInstalled {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "NotInstalled", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("NotInstalled", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the RequiredMod resource as a localized string.
        /// </summary>
        public static string RequiredMod {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredMod", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("RequiredMod", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the RequiredMods resource as a localized string.
        /// </summary>
        public static string RequiredMods {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredMods", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("RequiredMods", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the RequiredUpdate resource as a localized string.
        /// </summary>
        public static string RequiredUpdate {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredUpdate", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("RequiredUpdate", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the RequiredUpdates resource as a localized string.
        /// </summary>
        public static string RequiredUpdates {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredUpdates", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("RequiredUpdates", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the StatusColumn resource as a localized string.
        /// </summary>
        public static string StatusColumn {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "StatusColumn", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("StatusColumn", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the Uninstall resource as a localized string.
        /// </summary>
        public static string Uninstall {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Uninstall", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("Uninstall", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the UninstallModTaskName resource as a localized string.
        /// </summary>
        public static string UninstallModTaskName {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "UninstallModTaskName", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("UninstallModTaskName", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the Update resource as a localized string.
        /// </summary>
        public static string Update {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "Update", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("Update", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the value of the UpdateModTaskName resource as a localized string.
        /// </summary>
        public static string UpdateModTaskName {
            get {
            	string result = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "UpdateModTaskName", System.Globalization.CultureInfo.CurrentCulture);
            	if (result != null) {
            		return result;
            	}
                return ResourceManager.GetString("UpdateModTaskName", _resourceCulture);
            }
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'DependentMod' resource using the supplied arguments.
        /// </summary>
        public static string DependentModFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "DependentMod", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = DependentMod;
        	}
            return string.Format(_resourceCulture, DependentMod, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'DependentMods' resource using the supplied arguments.
        /// </summary>
        public static string DependentModsFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "DependentMods", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = DependentMods;
        	}
            return string.Format(_resourceCulture, DependentMods, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'IncompatibleMod' resource using the supplied arguments.
        /// </summary>
        public static string IncompatibleModFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "IncompatibleMod", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = IncompatibleMod;
        	}
            return string.Format(_resourceCulture, IncompatibleMod, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'IncompatibleMods' resource using the supplied arguments.
        /// </summary>
        public static string IncompatibleModsFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "IncompatibleMods", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = IncompatibleMods;
        	}
            return string.Format(_resourceCulture, IncompatibleMods, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'InstallModTaskName' resource using the supplied arguments.
        /// </summary>
        public static string InstallModTaskNameFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "InstallModTaskName", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = InstallModTaskName;
        	}
            return string.Format(_resourceCulture, InstallModTaskName, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'RequiredMod' resource using the supplied arguments.
        /// </summary>
        public static string RequiredModFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredMod", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = RequiredMod;
        	}
            return string.Format(_resourceCulture, RequiredMod, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'RequiredMods' resource using the supplied arguments.
        /// </summary>
        public static string RequiredModsFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredMods", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = RequiredMods;
        	}
            return string.Format(_resourceCulture, RequiredMods, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'RequiredUpdate' resource using the supplied arguments.
        /// </summary>
        public static string RequiredUpdateFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredUpdate", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = RequiredUpdate;
        	}
            return string.Format(_resourceCulture, RequiredUpdate, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'RequiredUpdates' resource using the supplied arguments.
        /// </summary>
        public static string RequiredUpdatesFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "RequiredUpdates", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = RequiredUpdates;
        	}
            return string.Format(_resourceCulture, RequiredUpdates, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'UninstallModTaskName' resource using the supplied arguments.
        /// </summary>
        public static string UninstallModTaskNameFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "UninstallModTaskName", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = UninstallModTaskName;
        	}
            return string.Format(_resourceCulture, UninstallModTaskName, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        ///   Gets the formatted value of the 'UpdateModTaskName' resource using the supplied arguments.
        /// </summary>
        public static string UpdateModTaskNameFormat(object arg0, object arg1) {
        	string resourceValue = SolneZa.SDK.Language.LanguageManager.GetTranslatedText(System.Reflection.Assembly.GetExecutingAssembly().FullName, _fullClassName, "UpdateModTaskName", System.Globalization.CultureInfo.CurrentCulture);
        	if ((resourceValue == null)) {
        	    resourceValue = UpdateModTaskName;
        	}
            return string.Format(_resourceCulture, UpdateModTaskName, new object[] {
                    arg0,
                    arg1});
        }
        
        /// <summary>
        /// Retrieves the resource names.
        /// </summary>
        public class ResourceNames {
            
            public const string ActionColumn = "ActionColumn";
            
            public const string DependentMod = "DependentMod";
            
            public const string DependentMods = "DependentMods";
            
            public const string HelpColumn = "HelpColumn";
            
            public const string HomepageColumn = "HomepageColumn";
            
            public const string IncompatibleMod = "IncompatibleMod";
            
            public const string IncompatibleMods = "IncompatibleMods";
            
            public const string Install = "Install";
            
            public const string Installed = "Installed";
            
            public const string InstallModTaskName = "InstallModTaskName";
            
            public const string ModAlreadyInstalled = "ModAlreadyInstalled";
            
            public const string ModCantBeInstalled = "ModCantBeInstalled";
            
            public const string ModCantBeUninstalled = "ModCantBeUninstalled";
            
            public const string ModCantBeUpdated = "ModCantBeUpdated";
            
            public const string NameColumn = "NameColumn";
            
            public const string NotInstalled = "NotInstalled";
            
            public const string RequiredMod = "RequiredMod";
            
            public const string RequiredMods = "RequiredMods";
            
            public const string RequiredUpdate = "RequiredUpdate";
            
            public const string RequiredUpdates = "RequiredUpdates";
            
            public const string StatusColumn = "StatusColumn";
            
            public const string Uninstall = "Uninstall";
            
            public const string UninstallModTaskName = "UninstallModTaskName";
            
            public const string Update = "Update";
            
            public const string UpdateModTaskName = "UpdateModTaskName";
        }
    }
}
