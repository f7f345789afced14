using System;
using System.Collections.Specialized;
using System.Diagnostics;
using System.IO;
using Xunit;

namespace SolneZa.Tests
{
    /// <summary>
    /// Quick-login tokens (222) in the panel's database (Emulator.sql on deploy/db.sh's MariaDB).
    /// Making a token (UserExtensions.ApiCreateLoginToken) and finding one that exists both load the
    /// token's User, whose SQL is hidden, so only the lookup of an unknown token runs here.
    /// </summary>
    public class QuickLoginTests
    {
        /// <summary>Starts deploy/db.sh's MariaDB with the schema loaded, as run.sh does, and points the SDK at it.</summary>
        static void UseApplicationDatabase()
        {
            var root = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
            while (!File.Exists(Path.Combine(root.FullName, "deploy", "db.sh"))) root = root.Parent;
            var info = new ProcessStartInfo("bash", "\"" + Path.Combine(root.FullName, "deploy", "db.sh") + "\" import") { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true };
            info.EnvironmentVariables["SOLNEZA_DB_NAME"] = "solneza_quicklogin_tests";
            using (var p = Process.Start(info))
            {
                var output = p.StandardOutput.ReadToEnd() + p.StandardError.ReadToEnd();
                p.WaitForExit();
                if (p.ExitCode != 0) throw new InvalidOperationException("deploy/db.sh could not start MariaDB: " + output);
            }
            var port = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("SOLNEZA_DB_DIR") ?? Path.Combine(root.FullName, ".run", "mysql"), "port")).Trim();
            SolneZa.SDK.Utility.AppSettings = new NameValueCollection {
                { "DatabaseClass", "SolneZa.DatabaseProviders.MySql.MySqlConnectorManager, SolneZa.DatabaseProviders.MySql" },
                { "ConnectionString", "Server=127.0.0.1;Port=" + port + ";Database=solneza_quicklogin_tests;User ID=solneza;Password=solneza" },
                { "IsEncrypted", "false" }, { "IsDebugEnabled", "false" }, { "IsDebugSqlEnabledFromWebConfig", "false" }, { "Cache.Enabled", "false" } };
        }

        [Fact]
        public void UnknownTokenIsNotFound()
        {
            UseApplicationDatabase();
            Assert.Null(SolneZa.QuickLogin.Objects.QuickLogin.GetByToken(Guid.NewGuid().ToString()));
        }
    }
}
