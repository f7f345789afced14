/*
 * Reads, saves and tests mail settings for the owner of the signed-in user. Every action resolves
 * that owner with GetUserObjectOwner. If the owner is the system admin id, the action switches to
 * the system user id, so the admin works on the system user's MailConfig. The GET action fills a
 * MailConfigModel. The POST action validates and then saves. SendTestEmail sends a fixed message
 * through the resolved config. The POST actions answer with JSON holding success and message.
 */
using System;
using System.Web;
using System.Web.Mvc;
using SolneZa.SDK.Mail;
using SolneZa.SDK.Security;
using SolneZa.SDK.Web.MVC.Controllers;
using SolneZa.SDK.Web.MVC.Extensions;
using SolneZa.Web.MVC.Settings.Models.Mail;

namespace SolneZa.Web.MVC.Settings.Controllers
{
    [ExceptionHandler]
    [RoutePrefix("Interface/Base/Settings/Mail")]
    public class MailController : BaseSettingsController
    {
        [Route]
        public ActionResult Index()
        {
            return View();
        }

        [Route("_MailSettings")]
        public ActionResult _MailSettings()
        {
            // This owner lookup is repeated in all three actions. If one copy changes and the
            // others do not, the form could read one config while saving or testing another.
            var userId = SecurityManager.GetUserObjectOwner(SDK.Session.GetCurrentUser().UserId);
                if (userId == SecurityManager.SystemAdminUserId)
                {
                    userId = SecurityManager.SystemUserId;
                }
            MailConfigModel model = new MailConfigModel();
            new MailConfig(userId).PopulateModel(model);
            return View(model);
        }

        [Route("_MailSettings")]
        [HttpPost]
        [ValidateAntiForgeryToken]
        public ActionResult _MailSettings(MailConfigModel model)
        {
            var userId = SecurityManager.GetUserObjectOwner(SDK.Session.GetCurrentUser().UserId);
            if (userId == SecurityManager.SystemAdminUserId)
            {
                userId = SecurityManager.SystemUserId;
            }
            // The config is built before validation but is only filled and saved when the model is
            // valid.
            MailConfig config = new MailConfig(userId);
            if (ModelState.IsValid)
            {
                config.PopulateFromModel(model);
                config.Save();

                return Json(new { success = true, message = "Successfully saved mail settings" });
            }

            return Json(new { success = false, message = "Unable to save." });
        }

        [Route("SendTestEmail")]
        [HttpPost]
        [ValidateAntiForgeryToken]
        public ActionResult SendTestEmail(string email)
        {
            var userId = SecurityManager.GetUserObjectOwner(SDK.Session.GetCurrentUser().UserId);
                if (userId == SecurityManager.SystemAdminUserId)
                {
                    userId = SecurityManager.SystemUserId;
                }
            var config = new MailConfig(userId);

            // The test message carries both a plain-text body and an HTML body, and its recipient
            // is the posted address.
            MailMessage message = new MailMessage();
            message.AddTo(email);
            message.Subject = "SolneZa Email Test";
            message.TextBody = "SolneZa Email Test\r\nIf you are reading this message you have configured the mail settings correctly.";
            message.HtmlBody = "<b>SolneZa Email Test</b><br/><br/>If you are reading this message you have configured the mail settings correctly.";

            // Nothing here catches errors from Send. A success response is returned only when Send
            // completes without throwing.
            message.Send(config);

            return Json(new { success = true, message = "Successfully send test email." });
        }
    }
}
