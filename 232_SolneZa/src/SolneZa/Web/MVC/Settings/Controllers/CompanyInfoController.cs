/*
 * Serves the company info settings screens. Index returns the page shell. The two GET partial
 * actions load company info for the current user's owner into a CompanyInfoModel and render it.
 * The POST copies a valid model back, saves it and answers with JSON. Every action resolves the
 * owner the same way and maps the system admin to the system user, so the admin reads and writes
 * under the system user's ID.
 */
using System.Web.Mvc;
using SolneZa.SDK.Web.MVC.Extensions;
using SolneZa.Web.MVC.Settings.Models.CompanyInfo;
using WebExtensions = SolneZa.SDK.Web.MVC.Extensions.PageExtensions;
namespace SolneZa.Web.MVC.Settings.Controllers
{
    [RoutePrefix("Interface/Base/Settings/CompanyInfo")]
    public class CompanyInfoController : BaseSettingsController
    {

        [Route]
        public ActionResult Index()
        {
            return View();
        }

        [Route("_CompanyInfo")]
        public ActionResult _CompanyInfo()
        {
            var OwnerID = SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(SolneZa.SDK.Session.GetCurrentUser().UserId);
            if (OwnerID == SolneZa.SDK.Security.SecurityManager.SystemAdminUserId)
                OwnerID = SolneZa.SDK.Security.SecurityManager.SystemUserId;
            var ci = new SolneZa.SDK.Mail.CompanyInfo(OwnerID);
            var ciModel = new CompanyInfoModel();
            ci.PopulateModel(ciModel);

            return View(ciModel);
        }

        /// <summary>
        /// Shares the GET route, and the HttpPost attribute selects this overload for posts. Posts
        /// must carry the anti-forgery token, and ValidateInput(false) stops request validation
        /// from rejecting markup in the posted fields.
        /// </summary>
        [Route("_CompanyInfo")]
        [HttpPost, ValidateAntiForgeryToken, ValidateInput(false)]
        public ActionResult _CompanyInfo(CompanyInfoModel model)
        {
            // An invalid model saves nothing but still returns JSON, with success false, which the
            // client has to check.
            if (ModelState.IsValid)
            {
                var OwnerID = SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(SolneZa.SDK.Session.GetCurrentUser().UserId);
                if (OwnerID == SolneZa.SDK.Security.SecurityManager.SystemAdminUserId)
                    OwnerID = SolneZa.SDK.Security.SecurityManager.SystemUserId;
                var ci = new SolneZa.SDK.Mail.CompanyInfo(OwnerID);
                ci.PopulateFromModel(model);
                ci.Save();

                return Json(new { success = true, message = "Successfully saved company info settings" });
            }
            return Json(new { success = false, message = "Unable to save." });
        }

        [Route("_EmailSettings")]
        public ActionResult _EmailSettings()
        {
            var OwnerID = SolneZa.SDK.Security.SecurityManager.GetUserObjectOwner(SolneZa.SDK.Session.GetCurrentUser().UserId);
            if (OwnerID == SolneZa.SDK.Security.SecurityManager.SystemAdminUserId)
                OwnerID = SolneZa.SDK.Security.SecurityManager.SystemUserId;
            var ci = new SolneZa.SDK.Mail.CompanyInfo(OwnerID);
            var ciModel = new CompanyInfoModel();
            ci.PopulateModel(ciModel);

            return View(ciModel);
        }
    }
}
