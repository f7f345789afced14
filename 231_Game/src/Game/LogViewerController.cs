/*
 * Serves the log viewer for the selected game service. Two grid read actions list the service's
 * game log files and its monitor activity logs. The download and tail actions turn a chosen entry
 * back into a remote file path. Listed entries carry their path encrypted with the machine key, or
 * the plain marker "StreamConsole" for the console log. DownloadLog and RemoteTail decrypt that
 * value, reject paths containing "..", and then pick either the activity-log branch, recognised by
 * IsActivityPathForService, or the service's own directory. Every action first checks the
 * LogViewer feature permission, and console and activity logs need extra permissions.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Web;
using System.Web.Mvc;
using SolneZa.GameHosting.SDK.Objects;
using SolneZa.SDK.Web.MVC.Controllers;
using SolneZa.SDK.Web.MVC;
using Kendo.Mvc.UI;
using Kendo.Mvc.Extensions;
using SolneZa.SDK;
using SolneZa.SDK.Misc;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Security;
using SolneZa.SDK.VirtualFileSystem;
using SolneZa.SDK.Web.FileManager;
using OperatingSystem = SolneZa.SDK.Objects.OperatingSystem;
using Server = SolneZa.SDK.Objects.Server;
using Service = SolneZa.GameHosting.SDK.Objects.Service;
using FileInfo = SolneZa.SDK.Web.References.FileSystem.FileInfo;
using Utility = SolneZa.SDK.Web.MVC.Utility;

namespace Game
{
    using Game = SolneZa.GameHosting.SDK.Objects.Game;

    public class LogViewerController : BaseServiceController
    {
        /// <summary>
        /// Renders the log viewer page, passing the view whether the current user holds the
        /// service's LogViewerServiceActivity permission so it can tell whether the activity log
        /// list applies.
        /// </summary>
        public ActionResult Index(int id)
        {
            EnforceFeaturePermission("LogViewer");

            var service = Service.GetSelectedService();

            var model = new Models.Game.ServiceLogsModel
            {
                ServiceId = id,
                ServiceActivity = service.GetPermission("LogViewerServiceActivity").CurrentUserHasPermission()
            };

            return View("LogViewer", model);
        }

        [ParentAction("Index")]
        public ActionResult GetGameLogsRead(int id, [DataSourceRequest] DataSourceRequest request)
        {
            EnforceFeaturePermission("LogViewer");

            // Entries come back sorted newest first, with the encrypted FullName values that
            // DownloadLog and RemoteTail expect; Kendo then applies the grid's paging, sorting and
            // filtering to that sequence.
            var games = GetGameLogs();

            return Json(games.ToDataSourceResult(request));
        }

        [ParentAction("Index")]
        public ActionResult GetServiceLogsRead(int id, [DataSourceRequest] DataSourceRequest request)
        {
            EnforceFeaturePermission("LogViewer");
            // Activity logs need both the general LogViewer permission and the activity
            // permission, the same pair DownloadLog and RemoteTail require before serving an
            // activity path.
            EnforceFeaturePermission("LogViewerServiceActivity");

            var games = GetServiceLogs();

            return Json(games.ToDataSourceResult(request));
        }

        [ParentAction("Index")]
        public ActionResult DownloadLog(int id, string fullName)
        {
            EnforceFeaturePermission("LogViewer");

            var service = Service.GetSelectedService();
            var server = SolneZa.SDK.Objects.Server.GetSelectedServer();

            VirtualDirectorySecurity directorySecurity;
            RemoteDownload remoteDownload;

            // The user's directory security is captured before any branch. The virtual directory
            // built from it resolves ordinary paths. The console and activity branches then
            // replace the variable with a fresh VirtualDirectorySecurity that is used for the
            // download itself.
            directorySecurity = Service.GetSelectedService().GetDirectorySecurityForCurrentUser();
            var virtualDirectory = new VirtualDirectory(server.OperatingSystem, directorySecurity);

            // StreamConsole is the unencrypted marker GetGameLogs adds for the console entry; the
            // real file name comes from the service manager for this id.
            if (fullName == "StreamConsole")
            {
                EnforceFeaturePermission("LogViewerTextConsole");

                directorySecurity = new VirtualDirectorySecurity();
                remoteDownload = new RemoteDownload(server)
                {
                    DirectorySecurity = directorySecurity,
                    FileName = server.ServiceManagerService.GetConsoleLogFile(id)
                };
            }
            else
            {
                // Other names were encrypted by GetGameLogs or GetServiceLogs, so they are
                // decrypted first and the ".." test and the activity-path test both run on the
                // plain text.
                fullName = Utility.DecryptWithMachineKey(fullName);

                if (fullName.Contains(".."))
                {
                    throw new SecurityException("Error in path.");
                }


                // Activity paths look like Monitor\Services\42\x-activity.log on Windows.
                // Substring(8) drops the seven letters of "Monitor" plus one separator, leaving
                // Services\42\x-activity.log.
                if (IsActivityPathForService(service, server.OperatingSystem, fullName))
                {
                    EnforceFeaturePermission("LogViewerServiceActivity");

                    fullName = fullName.Substring(8);
                    directorySecurity = new VirtualDirectorySecurity();
                }
                else
                {
                    // Any other path is taken as relative to the service and mapped to its real
                    // location through the user's virtual directory, and the download keeps the
                    // user's directory security.
                    fullName = virtualDirectory.CombineWithRealPhysicalPath(fullName);
                }

                remoteDownload = new RemoteDownload(server)
                {
                    DirectorySecurity = directorySecurity,
                    FileName = fullName
                };
            }
            var url = remoteDownload.GetDownloadUrl();

            // On a secure request, or when the SDK reports flexible SSL, the file name is appended
            // unless the URL is already https and the server supports direct file transfer. For
            // example, a URL ending in /abc for server.log becomes /abc/server.log.
            if ((HttpContext.Request.IsSecureConnection || SolneZa.SDK.Utility.IsCloudFlareFlexibleSsl()) && !(url.StartsWith("https://") && server.SupportsDirectFileTransfer))
            {
                url = url + '/' + FileSystem.GetFileName(fullName, server.OperatingSystem);
            }

            return Redirect(url);
        }

        [ParentAction("Index")]
        public ActionResult RemoteTail(int id, string fullName)
        {
            EnforceFeaturePermission("LogViewer");

            RemoteTail remoteTail;
            Service service = Service.GetSelectedService();
            SolneZa.GameHosting.SDK.Objects.Game game = Game.GetSelectedGame();
            var server = SolneZa.SDK.Objects.Server.GetSelectedServer();

            var directorySecurity = Service.GetSelectedService().GetDirectorySecurityForCurrentUser();
            var virtualDirectory = new VirtualDirectory(server.OperatingSystem, directorySecurity);

            // Same branching as DownloadLog, but the result is a tail URL returned as JSON instead
            // of a redirect.
            if (fullName == "StreamConsole")
            {
                EnforceFeaturePermission("LogViewerTextConsole");

                string logFile = server.ServiceManagerService.GetConsoleLogFile(id);
                directorySecurity = new VirtualDirectorySecurity();
                // For the console, the name and full path are taken with System.IO.Path on the log
                // file string. The other branch uses the SDK's operating-system-aware
                // FileSystem.GetFileName.
                remoteTail = new RemoteTail(server, directorySecurity, logFile, Path.GetFileName(logFile), "", Path.GetFullPath(logFile), service.ServiceId);
            }
            else
            {
                fullName = Utility.DecryptWithMachineKey(fullName);

                if (fullName.Contains(".."))
                {
                    throw new SecurityException("Error in path.");
                }

                if (IsActivityPathForService(service, server.OperatingSystem, fullName))
                {
                    EnforceFeaturePermission("LogViewerServiceActivity");

                    fullName = fullName.Substring(8);
                    directorySecurity = new VirtualDirectorySecurity();
                }
                else
                {
                    fullName = virtualDirectory.CombineWithRealPhysicalPath(fullName);
                }
                remoteTail = new RemoteTail(server, directorySecurity, fullName, FileSystem.GetFileName(fullName, server.OperatingSystem), "", fullName, service.ServiceId);
            }
            // Both branches apply the game's web console output filters to the tail output.
            remoteTail.OutputFilters = game.WebConsole.OutputFilters;
        

            // AllowGet is needed because MVC refuses JSON results to GET requests by default.
            return Json(new
            {
                Url = remoteTail.GetUrl()
            }, JsonRequestBehavior.AllowGet);

        }

        #region Privates
        private static IEnumerable<FileInfo> GetGameLogs()
        {
            var service = Service.GetSelectedService();
            var game = Game.GetSelectedGame();
            var server = SolneZa.SDK.Objects.Server.GetSelectedServer();

            var files = server.FileSystemService;

            var directorySecurity = service.GetDirectorySecurityForCurrentUser();
            // Searches the service root for the game's configured log extensions, passing the
            // user's directory security serialized as XML. The result is turned into a list so the
            // console entry can be appended.
            var log = files.FindFiles(service.RootDirectory, service.GeneralConfig.LogExtensions, true, ObjectXml.ObjectToXml(directorySecurity)).ToList();
            foreach (var file in log)
            {
                // The root directory is removed case-insensitively from both fields so the client
                // sees root-relative paths. For example, C:\srv\7\logs\a.log with root C:\srv\7
                // becomes \logs\a.log, which is then encrypted.
                file.Directory = Strings.ReplaceCaseInsensitive(file.Directory, service.RootDirectory, string.Empty);
                file.FullName = Strings.ReplaceCaseInsensitive(file.FullName, service.RootDirectory, string.Empty);
                file.FullName = Utility.EncryptWithMachineKey(file.FullName);
            }
            // The console entry is added only when the game manages text console output, the user
            // has LogViewerTextConsole permission and the service manager reports a console log
            // file. Both timestamps are set to now, which places it ahead of files written
            // earlier.
            if (game.TextConsole.ManagedOutput && service.GetPermission("LogViewerTextConsole").CurrentUserHasPermission() && !string.IsNullOrEmpty(server.ServiceManagerService.GetConsoleLogFile(service.ServiceId)))
                log.Add(new FileInfo { Name = "Console", FullName = "StreamConsole", Length = 0, CreationTimeUtc = DateTime.UtcNow, LastWriteTimeUtc = DateTime.UtcNow });

            return log.OrderByDescending(x => x.LastWriteTimeUtc);
        }

        private static IEnumerable<FileInfo> GetServiceLogs()
        {

            var service = Service.GetSelectedService();
            var server = SolneZa.SDK.Objects.Server.GetSelectedServer();

            var files = server.FileSystemService;

            // Activity logs are looked up in Services\{serviceId} under the server's monitor
            // directory, and only files matching *-activity.log there are listed.
            var monitorPath = FileSystem.CombinePath(server.OperatingSystem, server.ServerUtilitiesService.GetMonitorDirectory(), "Services", service.ServiceId.ToString());
            var log = files.FindFiles(monitorPath, "*-activity.log", false);

            var separator = (server.OperatingSystem == OperatingSystem.Windows) ? @"\" : "/";

            foreach (var file in log)
            {
                file.Directory = string.Empty;
                // FullName is rewritten to the relative Monitor/Services/{id}/{name} form using
                // the server's separator. That is the shape IsActivityPathForService accepts and
                // that the download and tail actions trim with Substring(8).
                file.FullName = $@"Monitor{separator}Services{separator}{service.ServiceId}{separator}{file.Name}";

                //encrypt actual remote file name
                file.FullName = Utility.EncryptWithMachineKey(file.FullName);
            }

            return log.OrderByDescending(x => x.LastWriteTimeUtc);
        }

        private static bool IsActivityPathForService(Service service, OperatingSystem operatingSystem, string path)
        {
            // Splits on the server's separator and checks only the last four segments. For
            // example, Monitor/Services/42/a-activity.log on Linux yields folder 42, then
            // Services, then Monitor, which is true for service 42. Fewer than four segments, a
            // non-numeric id or another service's id returns false.
            var paths = path.Split(operatingSystem == OperatingSystem.Windows ? '\\' : '/');

            if (paths.Length < 4)
            {
                return false;
            }

            var folder = paths[paths.Length - 2]; // {serviceid}
            var level2Folder = paths[paths.Length - 3]; // Services
            var level3Folder = paths[paths.Length - 4]; // Monitor

            var idResult = int.TryParse(folder, out var serviceId);

            return idResult && serviceId == service.ServiceId && level2Folder == "Services" && level3Folder == "Monitor";
        } 
        #endregion
    }
}
