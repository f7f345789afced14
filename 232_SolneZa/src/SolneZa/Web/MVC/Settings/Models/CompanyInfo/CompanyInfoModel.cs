/*
 * Holds the company details used across the panel: name, contact email, logo, site and control
 * panel addresses, and separate HTML and plain-text forms of a signature and a header. All nine
 * are strings with Display labels from the CompanyInfo resource class and no validation
 * attributes, so model validation accepts any value, including null or empty.
 */
using System.ComponentModel.DataAnnotations;

namespace SolneZa.Web.MVC.Settings.Models.CompanyInfo
{
    public class CompanyInfoModel : BetterBaseModel
    {
        [Display(Name = nameof(Resources.Settings.CompanyInfo.CompanyName), Description = nameof(Resources.Settings.CompanyInfo.CompanyNameDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string CompanyName { get; set; }

        [Display(Name = nameof(Resources.Settings.CompanyInfo.CompanyEmail), Description = nameof(Resources.Settings.CompanyInfo.CompanyEmailDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string CompanyEmail { get; set; }

        /// <summary>
        /// Stored as a string like the addresses; this class neither loads nor checks it.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.CompanyInfo.CompanyLogo), Description = nameof(Resources.Settings.CompanyInfo.CompanyLogoDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string CompanyLogo { get; set; }

        [Display(Name = nameof(Resources.Settings.CompanyInfo.CompanyUrl), Description = nameof(Resources.Settings.CompanyInfo.CompanyUrlDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string CompanyUrl { get; set; }

        [Display(Name = nameof(Resources.Settings.CompanyInfo.ControlPanelUrl), Description = nameof(Resources.Settings.CompanyInfo.ControlPanelUrlDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string ControlPanelUrl { get; set; }

        /// <summary>
        /// The HTML and text forms are independent properties, and nothing here derives one from
        /// the other, so each must be set for it to have a value.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.CompanyInfo.SignatureHtml), Description = nameof(Resources.Settings.CompanyInfo.SignatureHtmlDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string SignatureHtml { get; set; }

        [Display(Name = nameof(Resources.Settings.CompanyInfo.SignatureText), Description = nameof(Resources.Settings.CompanyInfo.SignatureTextDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string SignatureText { get; set; }

        /// <summary>
        /// Same pairing as the signature: HeaderHtml and HeaderText are set and read on their own.
        /// </summary>
        [Display(Name = nameof(Resources.Settings.CompanyInfo.HeaderHtml), Description = nameof(Resources.Settings.CompanyInfo.HeaderHtmlDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string HeaderHtml { get; set; }

        [Display(Name = nameof(Resources.Settings.CompanyInfo.HeaderText), Description = nameof(Resources.Settings.CompanyInfo.HeaderTextDescription), ResourceType = typeof(Resources.Settings.CompanyInfo))]
        public string HeaderText { get; set; }
    }
}
