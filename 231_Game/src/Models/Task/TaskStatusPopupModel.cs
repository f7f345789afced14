/*
 * Carries one scheduler task to the popup view, together with flags for whether Start and Cancel
 * are offered.
 */
using System.Threading.Tasks;

using SolneZa.SDK.Objects;
using SolneZa.SDK.Web.MVC.Models;
using SolneZa.TaskScheduler.SDK.Objects;

namespace Models.Task
{
    public class TaskStatusPopupModel
    {
        public SolneZa.TaskScheduler.SDK.Objects.Task Task;

        public bool CanStart;

        public bool CanCancel;
    }
}
