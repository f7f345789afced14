/*
 * Holds the outgoing mail settings: how mail is sent and secured, the server and port, login
 * credentials, the default sender, and two switches for using the defaults and for sending from
 * the master. Labels and descriptions come from the Mail resource class, and the model round-trips
 * through JSON via BetterBaseModel like the other settings pages.
 */
using System.ComponentModel.DataAnnotations;
using SolneZa.SDK.Mail;

namespace SolneZa.Web.MVC.Settings.Models.Mail
{
    public class MailConfigModel : BetterBaseModel
    {
        /// <summary>
        /// Under default settings, Json.NET writes this enum and SecureMode as numbers.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Mail.SendMethod), Description = nameof(Resources.Settings.Mail.SendMethodDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public SendMailMethod SendMethod { get; set; }

        [Display(Name = nameof(Resources.Settings.Mail.SecureMode), Description = nameof(Resources.Settings.Mail.SecureModeDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public SecureSmtpMode SecureMode { get; set; }

        [Display(Name = nameof(Resources.Settings.Mail.MailServer), Description = nameof(Resources.Settings.Mail.MailServerDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public string MailServer { get; set; }

        /// <summary>
        /// No Range attribute limits the port, so model validation accepts 0, negative numbers or
        /// values above 65535. It is 0 until set.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Mail.MailServerPort), Description = nameof(Resources.Settings.Mail.MailServerPortDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public int MailServerPort { get; set; }

        [Display(Name = nameof(Resources.Settings.Mail.AuthenticateUser), Description = nameof(Resources.Settings.Mail.AuthenticateUserDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public string AuthenticateUser { get; set; }

        /// <summary>
        /// Kept as a plain string property, so PopulateModel serializes it along with every other
        /// public property.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Mail.AuthenticatePassword), Description = nameof(Resources.Settings.Mail.AuthenticatePasswordDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public string AuthenticatePassword { get; set; }

        [Display(Name = nameof(Resources.Settings.Mail.DefaultFromName), Description = nameof(Resources.Settings.Mail.DefaultFromNameDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public string DefaultFromName { get; set; }

        [Display(Name = nameof(Resources.Settings.Mail.DefaultFromEmail), Description = nameof(Resources.Settings.Mail.DefaultFromEmailDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public string DefaultFromEmail { get; set; }

        /// <summary>
        /// These are two independent switches, both false until set.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.Mail.UseDefault), Description = nameof(Resources.Settings.Mail.UseDefaultDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public bool UseDefault { get; set; }

        [Display(Name = nameof(Resources.Settings.Mail.SendFromMaster), Description = nameof(Resources.Settings.Mail.SendFromMasterDescription), ResourceType = typeof(Resources.Settings.Mail))]
        public bool SendFromMaster { get; set; }
    }
}
