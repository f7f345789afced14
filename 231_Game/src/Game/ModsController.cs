/*
 * Lets a user list, install, uninstall and update mods on the selected game service. Index builds
 * the list of mods the user may see for the game's operating system and can show a post-install
 * message. The three POST actions check the service's state and the mod's dependencies, throwing a
 * ClientException with a localized message on the first failed check. They then either return a
 * URL for a web-based install or create a run-now task whose steps carry a serialized
 * GameHostingModInstallInfo to the game hosting module. GenerateTaskInfo supplies the shared task
 * header that those actions complete before creating the task.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Web;
using System.Web.Mvc;
using SolneZa.GameHosting.SDK.Automation;
using SolneZa.GameHosting.SDK.Objects;
using SolneZa.SDK;
using SolneZa.SDK.Misc;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Web.MVC;
using SolneZa.SDK.Web.MVC.Controllers;
using SolneZa.SDK.Web.MVC.Extensions;
using SolneZa.Web.MVC;
using Menu = System.Web.UI.WebControls.Menu;
using Server = SolneZa.SDK.Objects.Server;
using SolneZa.TaskScheduler.ModuleApi;
using Service = SolneZa.GameHosting.SDK.Objects.Service;
using OperatingSystem = SolneZa.SDK.Objects.OperatingSystem;


namespace Game
{
    using Game = SolneZa.GameHosting.SDK.Objects.Game;

    [Authorize]
    [ExceptionHandler]
    public class ModsController : BaseServiceController
    {
        /// <summary>
        /// Module id and action codes placed in every StepInfo. InstallModAction or
        /// UninstallModAction selects the step kind, and UpdateMod may use both.
        /// </summary>
        private const string GameHostingModuleId = "d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9";
        private const int InstallModAction = 8;
        private const int UninstallModAction = 9;

        public ActionResult Index(int id)
        {
            EnforceFeaturePermission("ModManager");

            var service = Service.GetSelectedService();
            var game = Game.GetSelectedGame();

            // A mod is shown only if it has a file name for the game's operating system and the
            // current user has permission for it on this service; games on any other operating
            // system show no mods.
            var mods = Game.GetSelectedGame().Mods.Cast<GameMod>().ToList();
            var allMods = new List<Models.Game.ServiceModModel>();
            foreach (var mod in mods)
            {
                if (((game.OperatingSystem == OperatingSystem.Windows) && !string.IsNullOrEmpty(mod.WindowsFileName)) || ((game.OperatingSystem == OperatingSystem.Linux) && !string.IsNullOrEmpty(mod.LinuxFileName)))
                {
                    if (mod.CurrentUserHasPermission(service))
                    {
                        var installedVersion = service.GetInstalledModVersion(mod.UniqueModId);

                        var item = new Models.Game.ServiceModModel();
                        mod.PopulateModel(item);
                        item.Installed = service.InstalledMods.Contains(mod.UniqueModId);
                        // UpdateAvailable requires the mod to be installed and its version to be
                        // higher than the one recorded for the service, e.g. version 3 against
                        // installed 2 gives true.
                        item.UpdateAvailable = (item.Installed && mod.Version > installedVersion);
                        item.Uninstallable = mod.Uninstallable;
                        allMods.Add(item);
                    }
                }
            }

            // Categories are the distinct group names of the visible mods only, so a group whose
            // mods are all hidden does not appear.
            var categories = allMods.Select(x => x.GroupName).Distinct().ToList();

            var installedMods = allMods.Where(x => service.InstalledMods.Contains(x.UniqueModId)).ToList();

            var model = new Models.Game.ModsModel
            {
                AllMods = allMods,
                InstalledMods = installedMods,
                Categories = categories,
                ServiceId = service.ServiceId,
                CollapseGroups = game.GeneralConfig.CollapseModGroups
            };

            // When installedmodid is in the query string, the mod is looked up under the mods
            // template if ModsTemplate is above zero, otherwise under the game itself. int.Parse
            // throws on a non-numeric value.
            if (!string.IsNullOrEmpty(Request.QueryString["installedmodid"]))
            {
                var mod = (GameMod)game.Mods.FindByKey((game.ModsTemplate > 0 ? game.ModsTemplate : game.GameId), int.Parse(Request.QueryString["installedmodid"]));

                if (mod != null)
                {
                    model.Title = mod.Name;

                    // A blank or whitespace-only post-install message yields an empty Message.
                    // Otherwise dynamic values from the game's custom variables and the service
                    // variables are substituted into it.
                    if (!string.IsNullOrEmpty(mod.PostInstallMessage.Trim()))
                        model.Message = service.GetScriptUtility().ProcessDynamicValues(game.CustomVariables, service.Variables, mod.PostInstallMessage, true).ToString();
                    else
                        model.Message = string.Empty;
                }
            }

            return View("Mods", model);
        }

        [HttpPost]
        public ActionResult InstallMod(int id, int modId)
        {
            EnforceFeaturePermission("ModManager");

            var service = Service.GetSelectedService();
            var game = Game.GetSelectedGame();

            var modInstallInfo = new GameHostingModInstallInfo()
            {
                ModId = modId,
                ServiceId = service.ServiceId,
                Variables = service.Variables.ToString(),
                MVC = true
            };

            // The mod is loaded from the template game when ModsTemplate is above zero, the same
            // rule Index uses.
            var mod = new GameMod((game.ModsTemplate > 0 ? game.ModsTemplate : game.GameId), modId);

            // Checks run in this order and the first failure ends the request: permission,
            // disabled service, busy or unknown service, already installed, required mods,
            // incompatible mods, required updates.
            if (!mod.CurrentUserHasPermission(service))
            {
                throw new ClientException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied);
            }

            if (service.Startup == SolneZa.SDK.Objects.ServiceStartup.Disabled)
            {
                throw new ClientException(Resources.Game.Service.ServiceDisabled);
            }

            // The service is refused while a task is running on it (the processing flag) or while
            // its stored status is Unknown.
            if (((bool)service.CustomFields["__TCA:PROCESSING"]) || (service.StatusFromDb.ServiceStatus == SolneZa.Interfaces.Server.ServiceStatus.Unknown))
            {
                throw new ClientException(Resources.Game.ServiceMods.ModCantBeInstalled);
            }

            if (Array.IndexOf(service.InstalledMods, mod.UniqueModId) != -1)
            {
                throw new ClientException(Resources.Game.ServiceMods.ModAlreadyInstalled);
            }

            // Only required mods that are found under mod.GameId and are not installed are
            // counted; ids that are not found are skipped. With A and B missing, the list reads
            // "A, B" and the plural message is used; with one name, the singular one.
            if (mod.RequiredMods.Length > 0)
            {
                var requiredMods = string.Empty;
                var requireModsMissing = 0;
                var modObjects = game.Mods;

                foreach (int requiredMod in mod.RequiredMods)
                {
                    var requiredModObject = (GameMod)modObjects.FindByKey(mod.GameId, requiredMod);

                    if (requiredModObject != null && !service.InstalledMods.Contains(requiredModObject.UniqueModId))
                    {
                        if (!string.IsNullOrEmpty(requiredMods))
                        {
                            requiredMods += ", ";
                        }

                        requiredMods += requiredModObject.Name;
                        requireModsMissing++;
                    }

                }

                if (requireModsMissing > 0)
                {
                    if (requireModsMissing == 1)
                    {
                        throw new ClientException(Resources.Game.ServiceMods.RequiredModFormat(mod.Name, requiredMods));
                    }

                    throw new ClientException(Resources.Game.ServiceMods.RequiredModsFormat(mod.Name, requiredMods));
                }
            }

            // This counter tallies listed incompatible mods that are installed, and any single one
            // blocks the install, again with a singular or plural message.
            if (mod.IncompatibleMods.Length > 0)
            {
                var incompatibleMods = string.Empty;
                var incompatibleModsMissing = 0;
                var modObjects = game.Mods;

                foreach (int incompatibleMod in mod.IncompatibleMods)
                {
                    var incompatibleModObject = (GameMod)modObjects.FindByKey(mod.GameId, incompatibleMod);

                    if (incompatibleModObject != null && service.InstalledMods.Contains(incompatibleModObject.UniqueModId))
                    {
                        if (!string.IsNullOrEmpty(incompatibleMods))
                        {
                            incompatibleMods += ", ";
                        }

                        incompatibleMods += incompatibleModObject.Name;
                        incompatibleModsMissing++;
                    }
                }

                if (incompatibleModsMissing > 0)
                {
                    if (incompatibleModsMissing == 1)
                    {
                        throw new ClientException(Resources.Game.ServiceMods.IncompatibleModFormat(mod.Name, incompatibleMods));
                    }

                    throw new ClientException(Resources.Game.ServiceMods.IncompatibleModsFormat(mod.Name, incompatibleMods));
                }
            }

            // The requirement is met if the service's installed update equals any one listed
            // update, and the loop stops at the first match; names gathered before that match are
            // then ignored. If none of the listed updates exist, the count stays zero and the
            // install proceeds.
            if (mod.RequiredUpdates.Length > 0)
            {
                var requiredUpdates = string.Empty;
                var requiredUpdatesMissing = 0;
                var updateObjects = game.Updates;
                var serviceMeetsRequirement = false;

                foreach (int requiredUpdate in mod.RequiredUpdates)
                {
                    var requiredUpdateObject = (GameUpdate)updateObjects.FindByKey(mod.GameId, requiredUpdate);

                    if (requiredUpdateObject != null)
                    {
                        if (service.InstalledUpdate == requiredUpdateObject.UniqueUpdateId)
                        {
                            serviceMeetsRequirement = true;
                            break;
                        }

                        if (!string.IsNullOrEmpty(requiredUpdates))
                        {
                            requiredUpdates += ", ";
                        }

                        requiredUpdates += requiredUpdateObject.Name;
                        requiredUpdatesMissing++;
                    }
                }

                if (!serviceMeetsRequirement && requiredUpdatesMissing > 0)
                {
                    if (requiredUpdatesMissing == 1)
                    {
                        throw new ClientException(Resources.Game.ServiceMods.RequiredUpdateFormat(mod.Name, requiredUpdates));
                    }

                    throw new ClientException(Resources.Game.ServiceMods.RequiredUpdatesFormat(mod.Name, requiredUpdates));
                }
            }

            // InstallType is a flag set, so either the WebRedirect or the NoTask flag sends the
            // client to the service's InstallMod page instead of creating a task.
            if ((mod.InstallType & InstallType.WebRedirect) == InstallType.WebRedirect
                || (mod.InstallType & InstallType.NoTask) == InstallType.NoTask)
            {
                return Json(new { IsTask = false, Url = Url.Content($"~/Service/InstallMod/{service.ServiceId}?modid={mod.ModId}") });
            }

            var task = GenerateTaskInfo(service);
            task.DisplayName = Resources.Game.ServiceMods.InstallModTaskNameFormat(mod.Name, service.ConnectionInfo);

            // A single install step runs on the service's server with the install info serialized
            // to XML. The JSON then points the client to the status popup for the new task.
            var step = new StepInfo(string.Empty, GameHostingModuleId, InstallModAction, service.ServerId, ObjectXml.ObjectToXml(modInstallInfo));
            task.AddStep(step);

            var newtask = task.CreateTask();

            return Json(new { IsTask = true, Url = Url.Content($"~/TaskStatusPopup?taskid={newtask.TaskId}") });
        }

        [HttpPost]
        public ActionResult UninstallMod(int id, int modId)
        {
            EnforceFeaturePermission("ModManager");

            var service = Service.GetSelectedService();
            var game = Game.GetSelectedGame();

            var modUninstallInfo = new GameHostingModInstallInfo()
            {
                ModId = modId,
                ServiceId = service.ServiceId,
                Variables = service.Variables.ToString(),
                MVC = true
            };

            var mod = new GameMod((game.ModsTemplate > 0 ? game.ModsTemplate : game.GameId), modId);

            if (!mod.CurrentUserHasPermission(service))
            {
                throw new ClientException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied);
            }

            // Same busy-or-unknown status check as InstallMod, with its own uninstall message.
            if (((bool)service.CustomFields["__TCA:PROCESSING"]) || (service.StatusFromDb.ServiceStatus == SolneZa.Interfaces.Server.ServiceStatus.Unknown))
            {
                throw new ClientException(Resources.Game.ServiceMods.ModCantBeUninstalled);
            }

            //verify we're not removing a mod required by another installed mod
            var dependentMods = string.Empty;
            var dependentModCount = 0;

            // Any other installed mod of the game that lists this mod's ModId among its required
            // mods blocks the uninstall. Their names are joined for the singular or plural
            // message.
            foreach (GameMod checkMod in game.Mods)
            {
                if (checkMod.ModId != mod.ModId && service.InstalledMods.Contains(checkMod.UniqueModId) && checkMod.RequiredMods.Contains(mod.ModId))
                {
                    if (!string.IsNullOrEmpty(dependentMods))
                    {
                        dependentMods += ", ";
                    }

                    dependentMods += checkMod.Name;
                    dependentModCount++;
                }
            }

            if (dependentModCount > 0)
            {
                if (dependentModCount == 1)
                {
                    throw new ClientException(Resources.Game.ServiceMods.DependentModFormat(mod.Name, dependentMods));
                }

                throw new ClientException(Resources.Game.ServiceMods.DependentModsFormat(mod.Name, dependentMods));
            }


            var task = GenerateTaskInfo(service);
            task.DisplayName = Resources.Game.ServiceMods.UninstallModTaskNameFormat(mod.Name, service.ConnectionInfo);

            var step = new StepInfo(string.Empty, GameHostingModuleId, UninstallModAction, service.ServerId, ObjectXml.ObjectToXml(modUninstallInfo));
            task.AddStep(step);

            var newtask = task.CreateTask();

            return Json(new { IsTask = true, Url = Url.Content($"~/TaskStatusPopup?taskid={newtask.TaskId}") });
        }

        [HttpPost]
        public ActionResult UpdateMod(int id, int modId)
        {
            EnforceFeaturePermission("ModManager");

            var service = Service.GetSelectedService();
            var game = Game.GetSelectedGame();

            var modUpdateInfo = new GameHostingModInstallInfo()
            {
                ModId = modId,
                ServiceId = service.ServiceId,
                Variables = service.Variables.ToString(),
                MVC = true
            };

            var mod = new GameMod(game.ModsTemplate > 0 ? game.ModsTemplate : game.GameId, modId);

            if (!mod.CurrentUserHasPermission(service))
            {
                throw new ClientException(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied);
            }

            // Whether the mod has scripts tied to the before- or after-uninstall events decides
            // how the update task is built below.
            var hasUninstallScripts = mod.Scripts.Cast<GameScript>().Any(x => x.ServiceEvent == ServiceEvent.AfterModUninstall || x.ServiceEvent == ServiceEvent.BeforeModUninstall);

            if (((bool)service.CustomFields["__TCA:PROCESSING"]) || (service.StatusFromDb.ServiceStatus == SolneZa.Interfaces.Server.ServiceStatus.Unknown))
            {
                throw new ClientException(Resources.Game.ServiceMods.ModCantBeUpdated);
            }

            // Web-redirect and no-task mods go to the same InstallMod page as in InstallMod; no
            // dependency checks run for an update.
            if ((mod.InstallType & InstallType.WebRedirect) == InstallType.WebRedirect || (mod.InstallType & InstallType.NoTask) == InstallType.NoTask)
            {
                return Json(new { IsTask = false, Url = Url.Content($"~/Service/InstallMod/{service.ServiceId}?modid={mod.ModId}") });
            }

            var task = GenerateTaskInfo(service);
            task.DisplayName = Resources.Game.ServiceMods.UpdateModTaskNameFormat(mod.Name, service.ConnectionInfo);

            // Both steps share the same serialized info, and the uninstall step is added before
            // the install step.
            if (hasUninstallScripts)
            {
                task.AddStep(new StepInfo(string.Empty, GameHostingModuleId, UninstallModAction, service.ServerId, ObjectXml.ObjectToXml(modUpdateInfo)));
                task.AddStep(new StepInfo(string.Empty, GameHostingModuleId, InstallModAction, service.ServerId, ObjectXml.ObjectToXml(modUpdateInfo)));
            }
            else
            {
                // Without uninstall scripts, one install step is used, with Update set to true in
                // its info.
                modUpdateInfo.Update = true;
                task.AddStep(new StepInfo(string.Empty, GameHostingModuleId, InstallModAction, service.ServerId, ObjectXml.ObjectToXml(modUpdateInfo)));
            }

            var newtask = task.CreateTask();

            return Json(new { IsTask = true, Url = Url.Content($"~/TaskStatusPopup?taskid={newtask.TaskId}") });
        }

        /// <summary>
        /// Builds the task header shared by the three actions: created by the current user, owned
        /// by the service's user, run immediately, and tagged with the service's type name and id
        /// as its source. Callers set DisplayName and add steps before calling CreateTask.
        /// </summary>
        private TaskInfo GenerateTaskInfo(Service service)
        {
            var user = SolneZa.SDK.Session.GetCurrentUser();

            var task = new TaskInfo()
            {
                CreatedBy = user.UserId,
                RunNow = true,
                UserId = service.UserId,
                Source = service.GetType().ToString(),
                SourceId = service.ServiceId.ToString(),
            };

            return task;
        }

    }
}
