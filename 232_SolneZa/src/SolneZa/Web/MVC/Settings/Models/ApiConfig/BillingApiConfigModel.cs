/*
 * Holds the billing API settings edited on a settings page: an on-off switch, the role given to
 * new users, the game and TeamSpeak server ID lists with how a server is picked from each, and
 * what to do when a service is not found. Each Display attribute names an entry in the
 * BillingApiConfig resource class for its label and description, and values move in and out as
 * JSON through the inherited populate methods.
 */
using System.ComponentModel.DataAnnotations;
using SolneZa.GameHosting.SDK.Objects;

namespace SolneZa.Web.MVC.Settings.Models.ApiConfig
{
    public class BillingApiConfigModel : BetterBaseModel
    {
        [Display(Name = nameof(Resources.Settings.BillingApiConfig.Enabled), Description = nameof(Resources.Settings.BillingApiConfig.EnabledDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public bool Enabled { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.DefaultUserRoleId), Description = nameof(Resources.Settings.BillingApiConfig.DefaultUserRoleIdDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public int DefaultUserRoleId { get; set; }

        /// <summary>
        /// Both server ID lists hold strings and stay null until a populate call or the form
        /// supplies them, since nothing here initializes them.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.BillingApiConfig.ServerIds), Description = nameof(Resources.Settings.BillingApiConfig.ServerIdsDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public string[] ServerIds { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.TeamSpeakServerIds), Description = nameof(Resources.Settings.BillingApiConfig.TeamSpeakServerIdsDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public string[] TeamSpeakServerIds { get; set; }

        /// <summary>
        /// Json.NET writes this enum, and the TeamSpeak one below, as its number under default
        /// settings.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.BillingApiConfig.ServerSelection), Description = nameof(Resources.Settings.BillingApiConfig.ServerSelectionDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public ServerSelectionMethod ServerSelection { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.TeamSpeakServerSelection), Description = nameof(Resources.Settings.BillingApiConfig.TeamSpeakServerSelectionDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public ServerSelectionMethod TeamSpeakServerSelection { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFound), Description = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFoundDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public bool FailIfSeriviceNotFound { get; set; }

        /// <summary>
        /// Paired with the flag above; both are false until set.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFoundSuspend), Description = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFoundSuspendDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public bool FailIfSeriviceNotFoundSuspend { get; set; }
    }
}
