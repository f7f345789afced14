/*
 * Lists the game updates that can be offered for the selected service and queues an install of one
 * of them as a scheduled task. Index keeps only updates that have a file for the game's operating
 * system and that the current user may use, marks the one the service already has, and passes the
 * distinct group names to the Updates view. InstallUpdate checks permission and service state
 * again, builds a one-step task carrying the serialized install info, and returns JSON with a
 * redirect to the task status popup. GenerateTaskInfo supplies that task's header.
 */
#region

using System;
using System.Collections.Generic;
using System.Linq;
using System.Web.Mvc;


using Models.Game;
using SolneZa.GameHosting.SDK.Automation;
using SolneZa.GameHosting.SDK.Objects;
using SolneZa.SDK.Misc;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Web.MVC.Extensions;

using SolneZa.TaskScheduler.ModuleApi;
using SolneZa.Web.MVC;
using Resources.Game;
using SolneZa.SDK.Resources;

#endregion

namespace Game
{
    [Authorize]
    [ExceptionHandler]
    public class UpdatesController : SolneZa.SDK.Web.MVC.Controllers.BaseServiceController
    {
        public ActionResult Index(int id)
        {
            EnforceFeaturePermission("Updates");
            var selService = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService();
            var selGame = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame();
            var updates = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().Updates.Cast<GameUpdate>().ToList();
            var serviceUpdates = new List<ServiceUpdateModel>();

            foreach (var update in updates)
            {
                // A Windows game keeps an update only if it has a WindowsFileName, and a Linux
                // game only if it has a LinuxFileName, so a game with any other operating system
                // shows no updates at all.
                if (((selGame.OperatingSystem == SolneZa.SDK.Objects.OperatingSystem.Windows && !String.IsNullOrEmpty(update.WindowsFileName)) ||
                    (selGame.OperatingSystem == SolneZa.SDK.Objects.OperatingSystem.Linux && !String.IsNullOrEmpty(update.LinuxFileName))) &&
                    update.CurrentUserHasPermission(selService))
                {
                    var updateModel = new ServiceUpdateModel();
                    update.PopulateModel(updateModel);
                    // Only the update whose UniqueUpdateId equals the service's InstalledUpdate is
                    // flagged as installed.
                    updateModel.Installed = selService.InstalledUpdate == update.UniqueUpdateId;
                    serviceUpdates.Add(updateModel);
                }
            }

            // Categories holds each GroupName once, however many updates share it.
            var cats = serviceUpdates.Select(x => x.GroupName).Distinct().ToList();
            var model = new UpdatesModel {AllUpdates = serviceUpdates, Categories = cats, ServiceId = selService.ServiceId};
            return View("Updates", model);
        }

        
        [HttpPost]
        public ActionResult InstallUpdate(int id, int updateId)
        {
            EnforceFeaturePermission("Updates");
            var service = SolneZa.GameHosting.SDK.Objects.Service.GetSelectedService();
          
            var updInfo = new GameHostingUpdateInstallInfo
            {
                UpdateId = updateId,
                ServiceId = service.ServiceId,
                MVC = true
            };
            var game = new SolneZa.GameHosting.SDK.Objects.Game(service.GameId);
            // Updates are looked up under the game's UpdatesTemplate when it is above zero; with a
            // template of 0 the game's own GameId is used.
            var selectedUpdate = new GameUpdate(game.UpdatesTemplate > 0 ? game.UpdatesTemplate : game.GameId, updateId);

            // updateId comes from the posted request, so access is checked again here rather than
            // relying on the filtered list from Index.
            if (!selectedUpdate.CurrentUserHasPermission(service))
            {
                throw new ClientException(GlobalMessages.Message_AccessDenied);
            }

            if (service.Startup == ServiceStartup.Disabled)
            {
                throw new ClientException(Resources.Game.Service.ServiceDisabled);
            }

            // The install is refused while the service's processing flag is set or its status in
            // the database is Unknown.
            if ((bool)service.CustomFields["__TCA:PROCESSING"] || service.StatusFromDb.ServiceStatus == SolneZa.Interfaces.Server.ServiceStatus.Unknown)
            {
                throw new ClientException(ServiceMods.ModCantBeInstalled);
            }

            var taskInfo = GenerateTaskInfo(service);
            taskInfo.DisplayName = ServiceMods.InstallModTaskNameFormat(selectedUpdate.Name, service.ConnectionInfo);

            // The single step has an empty name, a fixed identifier, the value 10, the service's
            // server, and the install info as XML.
            var stepInfo = new StepInfo(string.Empty, "d3b2aa93-7e2b-4e0d-8080-67d14b2fa8a9", 10, service.ServerId,
                ObjectXml.ObjectToXml(updInfo));
            taskInfo.AddStep(stepInfo);

            var taskResults = taskInfo.CreateTask();

            // The client follows redirectUrl to watch the new task by its TaskId.
            return Json(
                new
                {
                    redirectUrl = Url.Content(String.Format("~/TaskStatusPopup?taskid={0}", taskResults.TaskId))
                });
        }

        private TaskInfo GenerateTaskInfo(SolneZa.GameHosting.SDK.Objects.Service service)
        {
            var currentUser = SolneZa.SDK.Session.GetCurrentUser();
            // CreatedBy records the acting user, while UserId is the service's owner. RunNow asks
            // for the task to start at once.
            var taskInfo = new TaskInfo
            {
                CreatedBy = currentUser.UserId,
                RunNow = true,
                UserId = service.UserId,
                Source = service.GetType().ToString(),
                SourceId = service.ServiceId.ToString()
            };
            return taskInfo;
        }
    }
}
