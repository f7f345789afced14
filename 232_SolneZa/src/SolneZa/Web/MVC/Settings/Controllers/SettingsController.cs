/*
 * Declares an empty plain class with no base type, attributes or members.
 */
using System.Web;

namespace SolneZa.Web.MVC.Settings.Controllers
{
    public class SettingsController
    {
    }
}
