/*
 * Holds the security settings page: the decryptable-password switch, captcha type and keys,
 * password strength rules, the allowed IP list and who it applies to, two-step and login-notice
 * rules for admins and sub-admins, the invalid-password ban, basic flood protection thresholds,
 * and web and FTP maintenance mode. Each Display attribute takes its label and description from
 * the Security resource class, and the four password counters carry Range limits that model
 * validation checks. Values are read and written as JSON through BetterBaseModel, which goes
 * through the property getters and setters, so the inverted decryptable-password property below
 * affects what is stored.
 */
using System.ComponentModel.DataAnnotations;
using SolneZa.SDK.Security;

namespace SolneZa.Web.MVC.Settings.Models.Security
{
    public class SecuritySettingsModel : BetterBaseModel
    {
        /// <summary>
        /// Backing field for DisableDecryptablePasswords. It holds the value last assigned, while
        /// the getter reports its opposite.
        /// </summary>
        private bool _disableDecryptablePasswords;

        /// <summary>
        /// The label and description come from the Enable resource entries while the property is
        /// named Disable. The getter negates the stored field, and the setter stores the value as
        /// given. Example: assigning true stores true, and reading then returns false. Json.NET
        /// reads through the getter and writes through the setter, so JSON produced by
        /// PopulateModel holds the opposite of the value last assigned.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.EnableDecryptablePasswords), Description = nameof(Resources.Settings.Security.EnableDecrpytablePasswordsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool DisableDecryptablePasswords
        {
            get => !_disableDecryptablePasswords;
            set => _disableDecryptablePasswords = value;
        }

        /// <summary>
        /// This captcha choice has three string keys below it. None of them has a validation
        /// attribute, so an empty key is accepted whatever captcha type is chosen.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.Captcha), Description = nameof(Resources.Settings.Security.CaptchaDescription), ResourceType = typeof(Resources.Settings.Security))]
        public CaptchaType Captcha { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.CaptchaId), Description = nameof(Resources.Settings.Security.CaptchaIdDescription), ResourceType = typeof(Resources.Settings.Security))]
        public string CaptchaId { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.CaptchaPublicKey), Description = nameof(Resources.Settings.Security.CaptchaPublicKeyDescription), ResourceType = typeof(Resources.Settings.Security))]
        public string CaptchaPublicKey { get; set; }

        /// <summary>
        /// Stored as a plain string like the other keys and included when PopulateModel serializes
        /// this model.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.CaptchaPrivateKey), Description = nameof(Resources.Settings.Security.CaptchaPrivateKeyDescription), ResourceType = typeof(Resources.Settings.Security))]
        public string CaptchaPrivateKey { get; set; }

        /// <summary>
        /// Range(1, 65535) is inclusive, since ushort.MaxValue is 65535. So 0 fails validation and
        /// a length of 8 passes.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.MinPasswordLength), Description = nameof(Resources.Settings.Security.MinPasswordLengthDescription), ResourceType = typeof(Resources.Settings.Security))]
        [Range(1, ushort.MaxValue)]
        public int MinPasswordLength { get; set; }

        /// <summary>
        /// The three character counters allow 0. Nothing here checks that their sum fits within
        /// MinPasswordLength: for example, a minimum of 4 with 3 upper-case, 3 numeric and 3 symbol
        /// characters still passes validation.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.UpperCaseCharacters), Description = nameof(Resources.Settings.Security.UpperCaseCharactersDescription), ResourceType = typeof(Resources.Settings.Security))]
        [Range(0, ushort.MaxValue)]
        public int UpperCaseCharacters { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.NumericCharacters), Description = nameof(Resources.Settings.Security.NumericCharactersDescription), ResourceType = typeof(Resources.Settings.Security))]
        [Range(0, ushort.MaxValue)]
        public int NumericCharacters { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.NonAlphaNumericCharacters), Description = nameof(Resources.Settings.Security.NonAlphaNumericCharactersDescription), ResourceType = typeof(Resources.Settings.Security))]
        [Range(0, ushort.MaxValue)]
        public int NonAlphaNumericCharacters { get; set; }

        /// <summary>
        /// Under default settings, Json.NET stores this enum as a number.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.SecureType), Description = nameof(Resources.Settings.Security.SecureTypeDescription), ResourceType = typeof(Resources.Settings.Security))]
        public SecureType SecureType { get; set; }

        /// <summary>
        /// Separate switches for admins and users, both false until set.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.EnforcePasswordRulesAdmins), Description = nameof(Resources.Settings.Security.EnforcePasswordRulesAdminsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnforcePasswordRulesAdmins { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.EnforcePasswordRulesUsers), Description = nameof(Resources.Settings.Security.EnforcePasswordRulesUsersDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnforcePasswordRulesUsers { get; set; }

        /// <summary>
        /// The allowed IPs are one free-form string, not a list, and this class does not split or
        /// parse it. The enforcement and never-ban switches that follow are independent booleans.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.AllowedIps), Description = nameof(Resources.Settings.Security.AllowedIpsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public string AllowedIps { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.EnforceIpsAdmins), Description = nameof(Resources.Settings.Security.EnforceIpsAdminsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnforceIpsAdmins { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.EnforceIpsSubAdmins), Description = nameof(Resources.Settings.Security.EnforceIpsSubAdminsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnforceIpsSubAdmins { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.NeverBanAllowedIps), Description = nameof(Resources.Settings.Security.NeverBanAllowedIpsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool NeverBanAllowedIps { get; set; }

        /// <summary>
        /// Two-step and login-notification rules are split between admins and sub-admins, each with
        /// its own switch defaulting to false.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.EnforceTwoStepAdmins), Description = nameof(Resources.Settings.Security.EnforceTwoStepAdminsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnforceTwoStepAdmins { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.EnforceTwoStepSubAdmins), Description = nameof(Resources.Settings.Security.EnforceTwoStepSubAdminsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnforceTwoStepSubAdmins { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.SendLoginNotificationAdmins), Description = nameof(Resources.Settings.Security.SendLoginNotificationAdminsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool SendLoginNotificationAdmins { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.SendLoginNotificationSubAdmins), Description = nameof(Resources.Settings.Security.SendLoginNotificationSubAdminsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool SendLoginNotificationSubAdmins { get; set; }

        /// <summary>
        /// The wrong-password ban and basic flood protection are separate switches, both false
        /// until set.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.EnableInvalidPasswordBan), Description = nameof(Resources.Settings.Security.EnableInvalidPasswordBanDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnableInvalidPasswordBan { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.EnableBasicDDoSProtection), Description = nameof(Resources.Settings.Security.EnableBasicDDoSProtectionDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnableBasicDDoSProtection { get; set; }

        /// <summary>
        /// The four request thresholds are plain ints with no Range attribute, so 0 or negative
        /// values pass validation, and each stays 0 until set.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.AttackModeActivateAnonymousRequests), Description = nameof(Resources.Settings.Security.AttackModeActivateAnonymousRequestsDescription), ResourceType = typeof(Resources.Settings.Security))]
        public int AttackModeActivateAnonymousRequests { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.MaxAnonymousRequestsPerMinute), Description = nameof(Resources.Settings.Security.MaxAnonymousRequestsPerMinuteDescription), ResourceType = typeof(Resources.Settings.Security))]
        public int MaxAnonymousRequestsPerMinute { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.MaxAnonymousRequestsPerIp), Description = nameof(Resources.Settings.Security.MaxAnonymousRequestsPerIpDescription), ResourceType = typeof(Resources.Settings.Security))]
        public int MaxAnonymousRequestsPerIp { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.AttackModeMaxAnonymousRequestsPerIp), Description = nameof(Resources.Settings.Security.AttackModeMaxAnonymousRequestsPerIpDescription), ResourceType = typeof(Resources.Settings.Security))]
        public int AttackModeMaxAnonymousRequestsPerIp { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.AttackModePermanentBlockInFirewall), Description = nameof(Resources.Settings.Security.AttackModePermanentBlockInFirewallDescription), ResourceType = typeof(Resources.Settings.Security))]
        public bool AttackModePermanentBlockInFirewall { get; set; }

        /// <summary>
        /// Web and FTP maintenance have separate switches. The message and redirect URL below are
        /// plain strings without validation attributes.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Security.EnableMaintenanceWeb), Description = nameof(Resources.Settings.Security.EnableMaintenanceWeb), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnableMaintenanceWeb { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.EnableMaintenanceFtp), Description = nameof(Resources.Settings.Security.EnableMaintenanceFtp), ResourceType = typeof(Resources.Settings.Security))]
        public bool EnableMaintenanceFtp { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.MaintenanceMessage), Description = nameof(Resources.Settings.Security.MaintenanceMessage), ResourceType = typeof(Resources.Settings.Security))]
        public string MaintenanceMessage { get; set; }

        [Display(Name = nameof(Resources.Settings.Security.MaintenanceRedirectUrl), Description = nameof(Resources.Settings.Security.MaintenanceRedirectUrl), ResourceType = typeof(Resources.Settings.Security))]
        public string MaintenanceRedirectUrl { get; set; }
    }
}
