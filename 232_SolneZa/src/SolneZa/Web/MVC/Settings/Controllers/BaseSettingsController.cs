/*
 * Gives every controller derived from it an extra Razor view engine that finds both views and
 * partials under the settings folder, by controller name ({1}) and view name ({0}).
 */
using System.Web.Mvc;
using System.Web.Routing;
using SolneZa.Web.MVC.Settings.Controllers;
using SolneZa.SDK.Web.MVC.Extensions;
using SolneZa.SDK.Web.MVC.Controllers;

namespace SolneZa.Web.MVC.Settings.Controllers
{
    public class BaseSettingsController : BaseController
    {
        public BaseSettingsController()
        {
            this.ViewEngineCollection.Add(new MyRazorViewEngine() { ViewLocationFormats = new string[] { "~/Views/[Template]/Base/Interface/Settings/{1}/{0}.cshtml" }, PartialViewLocationFormats = new string[] { "~/Views/[Template]/Base/Interface/Settings/{1}/{0}.cshtml" } });
        }
    }
}
