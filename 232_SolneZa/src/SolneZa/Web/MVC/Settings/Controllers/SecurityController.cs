/*
 * Shows and saves security settings, including maintenance mode. The maintenance flags, message
 * and redirect URL are held in static properties on SDK.Utility. All other security values go
 * through SecurityConfig. PopulateModel fills the model for both the security partial and the DDoS
 * partial. Saving first sets the Utility properties, then saves a SecurityConfig, and then clears
 * the "__SECURITY" cache entry.
 */
using System;
using System.Web;
using System.Web.Mvc;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Security;
using SolneZa.SDK.Web.MVC;
using SolneZa.SDK.Web.MVC.Controllers;
using SolneZa.Web.MVC.Settings.Models.Security;

namespace SolneZa.Web.MVC.Settings.Controllers
{
    [RoutePrefix("Interface/Base/Settings/Security")]
    public class SecurityController : BaseSettingsController
    {
        [Route]
        public ActionResult Index()
        {
            return View();
        }

        public ActionResult _SecuritySettings()
        {
            SecuritySettingsModel model = new SecuritySettingsModel();
            PopulateModel(model);
            return View(model);
        }

        [HttpPost]
        [ValidateAntiForgeryToken]
        public ActionResult _SecuritySettings(SecuritySettingsModel model)
        {
            if (ModelState.IsValid)
            {
                SDK.Utility.MaintenanceMessage = model.MaintenanceMessage;
                SDK.Utility.MaintenanceUrl = model.MaintenanceRedirectUrl;
                SDK.Utility.IsWebMaintenanceMode = model.EnableMaintenanceWeb;
                SDK.Utility.IsFtpMaintenanceMode = model.EnableMaintenanceFtp;

                // The new instance is flagged DataModified before it is filled. The object
                // returned by model.PopulateModel replaces the reference and is the one that gets
                // saved.
                var securityConfig = new SecurityConfig() { RowStatus = RowStatus.DataModified };
                securityConfig = model.PopulateModel(securityConfig);
                securityConfig.Save();

                // The cache is cleared after Save, so the entry under this key does not keep the
                // old values.
                SDK.Cache.ClearCache("__SECURITY");

                return Json(new { success = true, message = "Successfully saved security settings" });
            }

            return Json(new { success = false, message = "Unable to save." });
        }

        public ActionResult _DDoSProtection()
        {
            SecuritySettingsModel model = new SecuritySettingsModel();
            PopulateModel(model);
            return View(model);
        }

        public void PopulateModel(SecuritySettingsModel model)
        {
            // Values from a fresh SecurityConfig are loaded first. The four maintenance fields are
            // then overwritten with the current Utility values.
            model.PopulateFromModel(new SecurityConfig());
            model.EnableMaintenanceWeb = SDK.Utility.IsWebMaintenanceMode;
            model.EnableMaintenanceFtp = SDK.Utility.IsFtpMaintenanceMode;
            model.MaintenanceMessage = SDK.Utility.MaintenanceMessage;
            model.MaintenanceRedirectUrl = SDK.Utility.MaintenanceUrl;
        }
    }
}
