/*
 * Drives a task status popup. Index renders the view for one task, StartTask and CancelTask act on
 * a task by id, and GetCurrentStepData and GetStepData return step progress as JSON. Every action
 * builds a fresh Task from the posted id, so no state carries over between requests.
 * GetCurrentStepData only looks up the task's current step and hands it to GetStepData.
 * GetStepData adds redirect targets taken from step return values, display names for the creator
 * and the target user, and the name of the matching service.
 */
using System;
using System.Linq;

using System.Web;
using System.Web.Mvc;

using System.Diagnostics;
using System.Threading;


using SolneZa.SDK.Database;
using SolneZa.SDK.Misc;

using SolneZa.SDK.Objects;
using SolneZa.SDK.Web.MVC.Controllers;
using SolneZa.Web.MVC;

using SolneZa.TaskScheduler.ModuleApi;
using SolneZa.TaskScheduler.SDK.Objects;

namespace Task
{
    [Authorize]
    [ExceptionHandler]
    public class TaskStatusPopupController : SolneZa.SDK.Web.MVC.Controllers.BaseController
    {
        [HttpGet]
        public ActionResult Index(int taskid)
        {
            // CanCancel comes from TryCanDelete and CanStart from TryCanSave. GetStepData returns
            // these same two calls as canDelete and canSave, so the first render and later JSON
            // refreshes report the flags the same way.
            SolneZa.TaskScheduler.SDK.Objects.Task Task = new SolneZa.TaskScheduler.SDK.Objects.Task(taskid);

            Models.Task.TaskStatusPopupModel Model = new Models.Task.TaskStatusPopupModel() {
                Task = Task,
                CanCancel = Task.TryCanDelete(),
                CanStart = Task.TryCanSave()
            };

            return View(Model);
        }

        [HttpPost]
        public ActionResult CancelTask(int taskid)
        {
            SolneZa.TaskScheduler.SDK.Objects.Task Task = new SolneZa.TaskScheduler.SDK.Objects.Task(taskid);

            // The check call comes before the action, just as StartTask calls CanSave before
            // Start. Its return value is not used.
            Task.CanDelete();
            Task.Cancel();

            // Waits for the cancel to take effect. Each round sleeps 2 seconds and then reloads
            // the task with Find, repeating while less than 60 seconds have passed and the status
            // is still Executing. Because the sleep comes first, the request always takes at least
            // 2 seconds, and a task that stays Executing returns after about 31 rounds, roughly 62
            // seconds.
            Stopwatch Stopper = Stopwatch.StartNew();
            do
            {
                Thread.Sleep(2000);
                Task.Find();
            }
            while (Stopper.Elapsed.TotalSeconds <= 60 &
            (Task.Status == SolneZa.TaskScheduler.ModuleApi.TaskStatus.Executing |
            Task.Status == SolneZa.TaskScheduler.ModuleApi.TaskStatus.Executing |
            Task.Status == SolneZa.TaskScheduler.ModuleApi.TaskStatus.Executing));

            Stopper.Stop();
            Stopper = null;

            // The empty object only signals that the request finished. The client has to fetch
            // step data to learn the outcome.
            return Json(new {

            });
        }

        [HttpPost]
        public ActionResult StartTask(int taskid)
        {
            SolneZa.TaskScheduler.SDK.Objects.Task Task = new SolneZa.TaskScheduler.SDK.Objects.Task(taskid);

            Task.CanSave();
            Task.Start();

            // Like CancelTask, this returns an empty object without waiting for the task to change
            // state.
            return Json(new {

            });
        }

        [HttpPost]
        [ParentAction("TaskStatusPopup")]
        public ActionResult GetCurrentStepData(int taskid)
        {
            SolneZa.TaskScheduler.SDK.Objects.Task Task = new SolneZa.TaskScheduler.SDK.Objects.Task(taskid);

            // If the task has no current step, so the id is 0 or less, GetStepData skips the step
            // lookup and returns the default-valued shape.
            return GetStepData(taskid, Task.CurrentStepId);
        }

        [HttpPost]
        [ParentAction("TaskStatusPopup")]
        public ActionResult GetStepData(int taskid, int stepId)
        {
            SolneZa.TaskScheduler.SDK.Objects.Task Task = new SolneZa.TaskScheduler.SDK.Objects.Task(taskid);
            SolneZa.TaskScheduler.SDK.Objects.TaskStep Step = new SolneZa.TaskScheduler.SDK.Objects.TaskStep();

            bool found = false;
            // A stepId of 0 or less is never looked up, and a positive id that Find cannot match
            // also leaves found false. Both cases fall through to the default-valued response at
            // the end.
            if (stepId > 0)
            {
                Step.TaskId = taskid;
                Step.StepId = stepId;
                found = Step.Find();
            }

            var redirectUrl = string.Empty;
            var redirectScript = string.Empty;

            // Redirect targets are searched only while the task is Executing. Otherwise both stay
            // empty strings in the response.
            if (Task.Status == SolneZa.TaskScheduler.ModuleApi.TaskStatus.Executing)
            {
                SolneZa.SDK.Objects.ObjectList Steps = TaskStep.GetTaskSteps(Task.TaskId);
                // Steps are scanned in list order and the first step with a non-empty value ends
                // the scan. Within one step the URL key is checked before the script key, so a
                // step holding both yields only redirectUrl.
                foreach (TaskStep CurentStep in Steps)
                {
                    if ((!string.IsNullOrEmpty(CurentStep.ReturnValue)))
                    {
                        SolneZa.SDK.Database.XmlField RetVals = new SolneZa.SDK.Database.XmlField(CurentStep.ReturnValue);

                        if (RetVals.GetValue("Task.RedirectUrlMvc") != null &&
                            (string)RetVals.GetValue("Task.RedirectUrlMvc") != string.Empty)
                        {
                            // Url.Content resolves a path starting with "~/" against the
                            // application root and returns other values unchanged.
                            redirectUrl = Url.Content((string)RetVals.GetValue("Task.RedirectUrlMvc"));
                            break;
                        }
                        else if ((RetVals.GetValue("Task.RedirectScriptMvc") != null) &&
                            (string)RetVals.GetValue("Task.RedirectScriptMvc") != string.Empty)
                        {
                            redirectScript = Url.Content((string)RetVals.GetValue("Task.RedirectScriptMvc"));
                            break;
                        }
                    }
                }
            }

            // These stay "System" when an id is not above SystemAdminUserId or the user lookup
            // fails.
            var sUserName = "System";
            var sCreatedBy = "System";

            var sSource = Task.SourceId;
            var sServerName = string.Empty;

            // Only ids strictly greater than SystemAdminUserId are looked up. That id and every
            // lower one keep the "System" label.
            if (Task.CreatedBy > SolneZa.SDK.Security.SecurityManager.SystemAdminUserId)
            {
                // Get the full name of the user who created this Task
                User CreatedByUser = new User();
                CreatedByUser.SkipSecurityCheck = true;
                CreatedByUser.UserId = Task.CreatedBy;

                if (CreatedByUser.Find())
                {
                    sCreatedBy = CreatedByUser.FullName;

                    // A FullName that is empty or only whitespace falls back to the login
                    // UserName.
                    if (sCreatedBy.Trim() == string.Empty)
                    {
                        sCreatedBy = CreatedByUser.UserName;
                    }
                }
            }

            if (Task.UserId > SolneZa.SDK.Security.SecurityManager.SystemAdminUserId)
            {
                // Get the full name of the user that this task applies to
                User TaskUser = new User();
                TaskUser.SkipSecurityCheck = true;
                TaskUser.UserId = Task.UserId;

                if (TaskUser.Find())
                {
                    sUserName = TaskUser.FullName;

                    if (sUserName.Trim() == string.Empty)
                    {
                        sUserName = TaskUser.UserName;
                    }

                    UserServiceInfo[] Services = TaskUser.GetServices();

                    // The key joins Source and SourceId with a pipe, so Source "Game" with
                    // SourceId 7 becomes "Game|7". The first of the user's services whose UniqueId
                    // matches supplies serverName.
                    string uniqueid = string.Format("{0}|{1}", Task.Source, Task.SourceId);
                    UserServiceInfo Service = Services.FirstOrDefault(s => s.UniqueId == uniqueid);
                    if (!string.IsNullOrEmpty(Service.UniqueId))
                    {
                        sServerName = Service.Name;
                    }
                }
            }

            // Both branches send the same task-level fields: status as the enum value plus status2
            // as its name, the redirects, the user labels and runTime. Only the step fields differ
            // between them.
            if (found)
            {
                return Json(new 
                {
                    taskId = Step.TaskId,
                    stepId = Step.StepId,
                    totalSteps = Task.TotalSteps,
                    status = Task.Status,
                    status2 = Task.Status.ToString(),
                    name = Step.Name,
                    stepStatus = Step.Status,
                    stepStatus2 = Step.Status.ToString(),
                    logItem = Step.LastLogItem,
                    debugId = Step.LastDebugLogKey,
                    progress = Step.Progress,
                    redirectScript = redirectScript,
                    redirectUrl = redirectUrl,
                    canDelete = Task.TryCanDelete(),
                    canSave = Task.TryCanSave(),
                    createdBy = Task.CreatedBy,
                    createdBy2 = sCreatedBy,
                    userId = Task.UserId,
                    userId2 = sUserName,
                    source = sSource,
                    serverName = sServerName,
                    runTime = Task.LastRunTime.ToString()
                });
            }
            else
            {
                // When no step was found, this echoes the taskid and stepId exactly as passed. It
                // sends an empty name, the default StepStatus and progress 0, so the client still
                // receives every key.
                return Json(new 
                {
                    taskId = taskid,
                    stepId = stepId,
                    totalSteps = Task.TotalSteps,
                    status = Task.Status,
                    status2 = Task.Status.ToString(),
                    name = string.Empty,
                    stepStatus = default(SolneZa.TaskScheduler.ModuleApi.StepStatus),
                    stepStatus2 = default(SolneZa.TaskScheduler.ModuleApi.StepStatus).ToString(),
                    logItem = string.Empty,
                    debugId = string.Empty,
                    progress = 0,
                    redirectScript = redirectScript,
                    redirectUrl = redirectUrl,
                    canDelete = Task.TryCanDelete(),
                    canSave = Task.TryCanSave(),
                    createdBy = Task.CreatedBy,
                    createdBy2 = sCreatedBy,
                    userId = Task.UserId,
                    userId2 = sUserName,
                    source = sSource,
                    serverName = sServerName,
                    runTime = Task.LastRunTime.ToString()
                });
            }
        }
    }
}
