using System;
using System.Collections.Specialized;
using System.Diagnostics;
using System.IO;
using System.Security.Principal;
using System.Web;
using System.Web.Mvc;
using SolneZa.Web.MVC.Settings.Controllers;
using SolneZa.Web.MVC.Settings.Models.CompanyInfo;
using Xunit;

namespace SolneZa.Tests
{
    /// <summary>
    /// The settings module's company-info form, saved through its controller into the panel's
    /// database (Emulator.sql on deploy/db.sh's MariaDB), as the signed-in administrator.
    /// </summary>
    public class CompanyInfoControllerTests
    {
        const string DatabaseName = "solneza_mvc_tests";

        static string RepoRoot()
        {
            var dir = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            while (dir != null && !File.Exists(Path.Combine(dir.FullName, "deploy", "db.sh"))) dir = dir.Parent;
            if (dir == null) throw new InvalidOperationException("deploy/db.sh not found above the test folder.");
            return dir.FullName;
        }

        /// <summary>Starts deploy/db.sh's MariaDB, loads the schema into a fresh database and points the SDK at it.</summary>
        static void UseApplicationDatabase()
        {
            var root = RepoRoot();
            var info = new ProcessStartInfo("bash", "\"" + Path.Combine(root, "deploy", "db.sh") + "\"") { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true };
            info.EnvironmentVariables["SOLNEZA_DB_NAME"] = DatabaseName;
            using (var p = Process.Start(info))
            {
                var output = p.StandardOutput.ReadToEnd() + p.StandardError.ReadToEnd();
                p.WaitForExit();
                if (p.ExitCode != 0) throw new InvalidOperationException("deploy/db.sh could not start MariaDB: " + output);
            }
            var port = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("SOLNEZA_DB_DIR") ?? Path.Combine(root, ".run", "mysql"), "port")).Trim();
            var settings = new NameValueCollection {
                { "DatabaseClass", "SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql" },
                { "ConnectionString", "Server=127.0.0.1;Port=" + port + ";Database=" + DatabaseName + ";User ID=solneza;Password=solneza" },
                { "IsEncrypted", "false" }, { "DatabasePath", Path.Combine(root, "deploy", "Database") },
                { "IsDebugEnabled", "false" }, { "IsDebugSqlEnabledFromWebConfig", "false" }, { "Cache.Enabled", "false" } };
            foreach (var folder in new[] { "SharedPath", "LogPath", "CachePath", "TempPath", "BackupPath" })
                settings[folder] = Path.Combine(Path.GetTempPath(), "solneza-tests", folder);
            SolneZa.SDK.Utility.AppSettings = settings;
            var db = SolneZa.SDK.Database.DatabaseManager.CreateDatabaseManager(false);
            try
            {
                db.ExecuteNonQuery("DROP DATABASE " + DatabaseName);
                db.ExecuteNonQuery("CREATE DATABASE " + DatabaseName);
                db.ExecuteNonQuery("USE " + DatabaseName);
                db.ImportDatabaseIfEmpty();
            }
            finally { db.Disconnect(); }
        }

        [MariaDbFact]
        public void SavingCompanyInfoStoresItForTheAdministrator()
        {
            UseApplicationDatabase();
            // Made outside a request: the view engines read the web configuration when a request
            // is current, and there is no hosted site here.
            var controller = new CompanyInfoController();
            HttpContext.Current = new HttpContext(new HttpRequest(string.Empty, "http://localhost/Interface/Base/Settings/CompanyInfo/_CompanyInfo", string.Empty), new HttpResponse(new StringWriter()));
            HttpContext.Current.User = new GenericPrincipal(new GenericIdentity("1"), new string[0]);
            // The signed-in administrator as the session's page variables hold it (the user
            // table's own SQL is hidden, so it is not loaded from the database here).
            System.Web.SessionState.SessionStateUtility.AddHttpSessionStateToContext(HttpContext.Current, new System.Web.SessionState.HttpSessionStateContainer("test", new System.Web.SessionState.SessionStateItemCollection(), new HttpStaticObjectsCollection(), 20, true, HttpCookieMode.UseCookies, System.Web.SessionState.SessionStateMode.InProc, false));
            SolneZa.SDK.Utility.PageLoadVariables["CurrentUser"] = new SolneZa.SDK.Objects.User { UserId = 1 };
            try
            {
                var model = new CompanyInfoModel { CompanyName = "Test Hosting", CompanyEmail = "info@test.invalid", SignatureText = "Regards" };

                var result = (JsonResult)controller._CompanyInfo(model);

                Assert.Equal(true, result.Data.GetType().GetProperty("success").GetValue(result.Data));
                var stored = new SolneZa.SDK.Mail.CompanyInfo(1);
                Assert.Equal("Test Hosting", stored.CompanyName);
                Assert.Equal("info@test.invalid", stored.CompanyEmail);
                Assert.Equal("Regards", stored.SignatureText);
            }
            finally { HttpContext.Current = null; }
        }
    }

    /// <summary>A fact that is skipped, saying why, where the MariaDB server is not installed.</summary>
    public class MariaDbFactAttribute : FactAttribute
    {
        public MariaDbFactAttribute()
        {
            if (!File.Exists("/usr/sbin/mariadbd") && !File.Exists("/usr/sbin/mysqld"))
                Skip = "MariaDB is not installed (apt-get install mariadb-server); deploy/db.sh cannot start it.";
        }
    }
}
