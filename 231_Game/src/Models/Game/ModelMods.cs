/*
 * Plain data holders with no logic of their own. ModsModel and UpdatesModel each carry a service
 * id, a list of entries and a list of category strings, and ServiceModModel and ServiceUpdateModel
 * each describe one entry of those lists. ServiceLogsModel carries only a service id and one flag.
 * Every member is a public field or auto-property that the code building the model fills in.
 * Nothing here initializes or checks anything, so the lists stay null until they are assigned.
 */
using System;
using System.Collections.Generic;

using SolneZa.GameHosting.SDK.Objects;
using SolneZa.SDK.Web.MVC.Models;

namespace Models.Game
{
    public class ModsModel
    {
        public int ServiceId;

        /// <summary>
        /// InstalledMods and AllMods hold the same element type but are filled separately. Nothing
        /// here keeps an entry's Installed flag in step with whether it appears in InstalledMods.
        /// </summary>
        public List<ServiceModModel> InstalledMods;
        public List<ServiceModModel> AllMods;

        /// <summary>
        /// Category strings are not linked to any entry's GroupName by this class, so matching them
        /// up is left to the code that reads the model.
        /// </summary>
        public List<string> Categories;

        public string Title;
        public string Message;

        public bool CollapseGroups;
    }

    /// <summary>
    /// Holds both a numeric ModId and a string UniqueModId. Nothing here derives one from the
    /// other, so whoever fills the entry must set both.
    /// </summary>
    public class ServiceModModel : BaseModel
    {
        public int GameId
        {
            get;
            set;
        }

        public int ModId
        {
            get;
            set;
        }

        public String Name
        {
            get;
            set;
        }

        public String Comments
        {
            get;
            set;
        }

        public String Description
        {
            get;
            set;
        }

        public InstallType InstallType
        {
            get;
            set;
        }

        public string UniqueModId
        {
            get;
            set;
        }

        public string GroupName
        {
            get;
            set;
        }

        public String HomePageUrl
        {
            get;
            set;
        }

        public String HelpUrl
        {
            get;
            set;
        }

        public bool UpdateAlwaysVisible
        {
            get;
            set;
        }

        /// <summary>
        /// Installed, Uninstallable, UpdateAvailable and UpdateAlwaysVisible are independent
        /// booleans, and no combination of them is rejected here.
        /// </summary>
        public bool Installed
        {
            get;
            set;
        }

        public bool Uninstallable
        {
            get;
            set;
        }

        public bool UpdateAvailable
        {
            get;
            set;
        }

        public string ImageUrl
        {
            get;
            set;
        }
    }

    public class ServiceLogsModel : BaseModel
    {
        public int ServiceId
        {
            get;
            set;
        }

        public bool ServiceActivity
        {
            get;
            set;
        }
    }

    public class UpdatesModel
    {
        public int ServiceId;

        /// <summary>
        /// A single id rather than a list. A view can compare it with each AllUpdates entry's
        /// UpdateId, but only one id can be marked this way.
        /// </summary>
        public int InstalledUpdateId;

        public List<ServiceUpdateModel> AllUpdates;

        public List<string> Categories;
    }

    public class ServiceUpdateModel : BaseModel
    {
        public int GameId
        {
            get;
            set;
        }

        public int UpdateId
        {
            get;
            set;
        }

        public String Name
        {
            get;
            set;
        }

        public String Comments
        {
            get;
            set;
        }

        public bool DefaultInstall
        {
            get;
            set;
        }

        public bool Reinstallable
        {
            get;
            set;
        }

        public string UniqueUpdateId
        {
            get;
            set;
        }

        public string GroupName
        {
            get;
            set;
        }

        public bool Installed
        {
            get;
            set;
        }

        public string ImageUrl
        {
            get;
            set;
        }
    }
}
