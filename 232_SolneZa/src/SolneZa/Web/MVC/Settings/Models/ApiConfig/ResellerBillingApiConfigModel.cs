/*
 * Holds the reseller variant of the billing API settings. It reuses the BillingApiConfig resource
 * entries for the on-off switch, the default user role and the not-found handling, has no server
 * lists or selection methods, and adds one package number each for game, voice and TeamSpeak
 * resellers. Like the other settings models, it is filled from and copied to JSON through
 * BetterBaseModel.
 */
using System.ComponentModel.DataAnnotations;

namespace SolneZa.Web.MVC.Settings.Models.ApiConfig
{
    public class ResellerBillingApiConfigModel : BetterBaseModel
    {
        [Display(Name = nameof(Resources.Settings.BillingApiConfig.Enabled), Description = nameof(Resources.Settings.BillingApiConfig.EnabledDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public bool Enabled { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.DefaultUserRoleId), Description = nameof(Resources.Settings.BillingApiConfig.DefaultUserRoleIdDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public int DefaultUserRoleId { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFound), Description = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFoundDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public bool FailIfSeriviceNotFound { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFoundSuspend), Description = nameof(Resources.Settings.BillingApiConfig.FailIfSeriviceNotFoundSuspendDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public bool FailIfSeriviceNotFoundSuspend { get; set; }

        /// <summary>
        /// The three package numbers are plain ints with no range check, so an unset package stays
        /// 0. A key missing from the JSON passed to PopulateFromModel leaves the current value
        /// untouched.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.BillingApiConfig.GameResellerPackage), Description = nameof(Resources.Settings.BillingApiConfig.GameResellerPackageDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public int GameResellerPackage { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.VoiceResellerPackage), Description = nameof(Resources.Settings.BillingApiConfig.VoiceResellerPackageDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public int VoiceResellerPackage { get; set; }

        [Display(Name = nameof(Resources.Settings.BillingApiConfig.TeamSpeakResellerPackage), Description = nameof(Resources.Settings.BillingApiConfig.TeamSpeakResellerPackageDescription), ResourceType = typeof(Resources.Settings.BillingApiConfig))]
        public int TeamSpeakResellerPackage { get; set; }
    }
}
