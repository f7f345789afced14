/*
 * Backs the billing API settings forms by reading stored API configuration into view models and
 * writing posted values back. The GET actions create an ApiConfig, fill the model from it, and
 * then read extra values from the game-hosting module XML field, using defaults when a key is
 * missing. The POST actions check validation first. They then fill a new ApiConfig from the posted
 * model, set keys on the module field, pass it to SaveGameHostingModuleSettings and finally call
 * config.Save(). Each action replies with a JSON object holding a success flag and a message. No
 * state is kept between requests, because every call builds its own ApiConfig.
 */
using System.Web;
using System.Web.Mvc;
using SolneZa.GameHosting.SDK.Objects;
using SolneZa.GameHosting.SDK.Objects.Extensions;
using SolneZa.SDK.Database;
using SolneZa.SDK.Misc;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Web.MVC.Controllers;
using SolneZa.SDK.Web.MVC.Extensions;
using SolneZa.Web.MVC.Settings.Models.ApiConfig;
using ApiConfig = SolneZa.SDK.Objects.ApiConfig;


namespace Settings
{
    using SolneZa.SDK;
    using SolneZa.SDK.Web.MVC.Controllers;

    /// <summary>
    /// Every action in this controller goes through the authorization filter.
    /// </summary>
    [AuthorizeAttribute]
    public class ApiController :  BaseController
    {
        /// <summary>
        /// Global Api Config
        /// </summary>
        /// <returns></returns>
        public ActionResult Settings()
        {
            return View();
        }

        [ParentAction("Api", "Settings")]
        public ActionResult _BillingSettings()
        {
            // The stored settings are loaded into the model, with defaults for any module keys
            // that are absent.
            BillingApiConfigModel model = PopulateModel();

            return View(model);
        }
        
        [ParentAction("Api", "Settings")]
        public ActionResult _ResellerBillingSettings()
        {
            ResellerBillingApiConfigModel model = PopulateResellerModel();

            return View(model);
        }

        [ParentAction("Api", "Settings")]
        [HttpPost]
        [ValidateAntiForgeryToken]
        public ActionResult _BillingSettings(BillingApiConfigModel model)
        {
            // An invalid model skips saving entirely and returns a fixed failure message.
            if (ModelState.IsValid)
            {
                ApiConfig config = new ApiConfig();
                config.PopulateFromModel(model);

                // The standard form writes six keys: both server id lists, both selection methods
                // and the two fail flags.
                XmlField gameHostingModule = config.GetGameHostingModuleSettings();
                gameHostingModule["ServerIds"] = model.ServerIds;
                gameHostingModule["TeamSpeakServerIds"] = model.TeamSpeakServerIds;
                gameHostingModule["ServerSelection"] = model.ServerSelection;
                gameHostingModule["TeamSpeakServerSelection"] = model.TeamSpeakServerSelection;
                gameHostingModule["FailIfSeriviceNotFound"] = model.FailIfSeriviceNotFound;
                gameHostingModule["FailIfSeriviceNotFoundSuspend"] = model.FailIfSeriviceNotFoundSuspend;

                // The module field is handed back to the config before config.Save() is called, in
                // both POST actions.
                config.SaveGameHostingModuleSettings(gameHostingModule);
                config.Save();

                return Json(new { success = true, message = Resources.Settings.BillingApiConfig.SavedApiSettings });
            }

            return Json(new { success = false, message = "Unable to save." });
        }

        [ParentAction("Api", "Settings")]
        [HttpPost]
        [ValidateAntiForgeryToken]
        public ActionResult _ResellerBillingSettings(ResellerBillingApiConfigModel model)
        {
            if (ModelState.IsValid)
            {
                ApiConfig config = new ApiConfig();
                config.PopulateFromModel(model);

                // The reseller form writes the two fail flags and the three package numbers, and
                // no server lists or selection methods.
                XmlField gameHostingModule = config.GetGameHostingModuleSettings();
                gameHostingModule["FailIfSeriviceNotFound"] = model.FailIfSeriviceNotFound;
                gameHostingModule["FailIfSeriviceNotFoundSuspend"] = model.FailIfSeriviceNotFoundSuspend;
                gameHostingModule.SetValue("GameResellerPackage", model.GameResellerPackage);
                gameHostingModule.SetValue("VoiceResellerPackage", model.VoiceResellerPackage);
                gameHostingModule.SetValue("TeamSpeakResellerPackage", model.TeamSpeakResellerPackage);

                config.SaveGameHostingModuleSettings(gameHostingModule);
                config.Save();

                return Json(new { success = true, message = Resources.Settings.BillingApiConfig.SavedApiSettings });
            }

            return Json(new { success = false, message = "Unable to save." });
        }

        private BillingApiConfigModel PopulateModel()
        {
            ApiConfig settings = new ApiConfig();

            BillingApiConfigModel model = new BillingApiConfigModel();
            settings.PopulateModel(model);
            XmlField gameHostingModule = settings.GetGameHostingModuleSettings();

            // A missing key gives null, so the list falls back to a single "*". A stored object
            // that is not a string[] makes the cast throw InvalidCastException.
            model.ServerIds = (string[])gameHostingModule["ServerIds"] ?? new string[] { "*" };
            model.TeamSpeakServerIds = (string[])gameHostingModule["TeamSpeakServerIds"] ?? new string[] { "*" };
            // A missing value defaults to LessSlots. The stored object is unboxed, so it must be
            // this enum or its exact underlying integer type.
            model.ServerSelection = (ServerSelectionMethod)(gameHostingModule["ServerSelection"] ?? ServerSelectionMethod.LessSlots);
            model.TeamSpeakServerSelection = (ServerSelectionMethod)(gameHostingModule["TeamSpeakServerSelection"] ?? ServerSelectionMethod.LessSlots);
            // Both flags default to false when absent. A stored non-bool value would throw when
            // unboxed.
            model.FailIfSeriviceNotFound = (bool)(gameHostingModule["FailIfSeriviceNotFound"] ?? false);
            model.FailIfSeriviceNotFoundSuspend = (bool)(gameHostingModule["FailIfSeriviceNotFoundSuspend"] ?? false);

            return model;
        }

        private ResellerBillingApiConfigModel PopulateResellerModel()
        {
            ApiConfig settings = new ApiConfig();

            ResellerBillingApiConfigModel model = new ResellerBillingApiConfigModel();
            settings.PopulateModel(model);
            XmlField gameHostingModule = settings.GetGameHostingModuleSettings();

            model.FailIfSeriviceNotFound = (bool)(gameHostingModule["FailIfSeriviceNotFound"] ?? false);
            model.FailIfSeriviceNotFoundSuspend = (bool)(gameHostingModule["FailIfSeriviceNotFoundSuspend"] ?? false);
            // Each package number defaults to 0 when the key is missing. Unboxing needs an exact
            // boxed int, so a stored long or string would throw.
            model.GameResellerPackage = (int)(gameHostingModule["GameResellerPackage"] ?? 0);
            model.VoiceResellerPackage = (int)(gameHostingModule["VoiceResellerPackage"] ?? 0);
            model.TeamSpeakResellerPackage = (int)(gameHostingModule["TeamSpeakResellerPackage"] ?? 0);


            return model;
        }


    }
}
