/*
 * An empty settings controller under the Tools route prefix that only inherits
 * BaseSettingsController behaviour.
 */
using System.Web;
using System.Web.Mvc;
using SolneZa.SDK.Web.MVC.Controllers;

namespace SolneZa.Web.MVC.Settings.Controllers
{
    [RoutePrefix("Interface/Base/Settings/Tools")]
    public class ToolsController : BaseSettingsController
    {
    }
}
