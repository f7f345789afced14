using System;
using System.Collections.Generic;
using System.IO;
using System.Management.Automation;
using System.Management.Automation.Runspaces;
using SolneZa.Interfaces.Database;
using SolneZa.Interfaces.Logging;
using SolneZa.SDK.Database;
using SolneZa.SDK.Objects;
using SolneZa.SDK.Security;

namespace SolneZa.SDK.Scripting.Engines
{
    /// <summary>
    /// Defines a PowerShell Scripting Engine
    /// </summary>
    public class PowerShellEngine : IScriptingEngine
    {
        #region Vars
        /// <summary>
        /// Holds the script source
        /// </summary>
        private string powerShellScript;

        /// <summary>
        /// Holds a dictionary of available variables
        /// </summary>
        private readonly Dictionary<string, object> variables;

        /// <summary>
        /// Holds the credentials
        /// </summary>
        private Credentials credentials;
        #endregion Vars

        #region Constructor
        /// <summary>
        /// Initializes a new instance of the PowerShellEngine object
        /// </summary>
        public PowerShellEngine()
        {
            // Defaults
            powerShellScript = string.Empty;
            // Keys are stored with dots already replaced by underscores. Use AddVariable and
            // GetVariable rather than touching the dictionary directly.
            variables = new Dictionary<string, object>();

            // Add Some Defaults
            AddVariable("Console", this);
            // The path names a file, not a directory. Every Execute dot-sources this file and then
            // overwrites it with an empty string. Its content therefore runs in the first Execute
            // after it is written, and later runs dot-source an empty file.
            AddVariable("ScriptShared", Path.GetFullPath(Path.Combine(Path.Combine(Utility.GetSharedPath(), "PowerShellHelpers"), "PowerShellHelpers")));
        }
        #endregion Constructor

        #region Public Methods

        #region Add Variable
        /// <summary>
        /// Adds a variable that can be accessed via the script.
        /// </summary>
        /// <param name="name">The name of the variable</param>
        /// <param name="value">The value of the variable</param>
        public void AddVariable(string name, object value)
        {
            // PowerShell reads "$a.b" as property b of $a, so dotted names become underscores. As
            // a result, "a.b" and "a_b" name the same entry. A null name throws here.
            name = name.Replace('.', '_');
            // Removing before adding makes a repeated name replace the earlier value, because
            // Dictionary.Add throws on a duplicate key.
            if (variables.ContainsKey(name))
            {
                variables.Remove(name);
            }

            variables.Add(name, value);
        }
        #endregion Add Variable

        #region Get Variable
        /// <summary>
        /// Gets a variable defined in the script engine.
        /// </summary>
        /// <param name="name">The name of the variable</param>
        /// <returns>Null or object of value</returns>
        public object GetVariable(string name)
        {
            // Applies the same name mapping as AddVariable so lookups match the stored keys.
            name = name.Replace('.', '_');
            if (variables.ContainsKey(name))
            {
                return variables[name];
            }

            // An unknown name gives null, which looks the same as a variable stored with a null
            // value.
            return null;
        }
        #endregion Get Variable

        #region Set Script
        /// <summary>
        /// Sets the Engine Script
        /// </summary>
        /// <param name="script">The script source</param>
        public void SetScript(string script)
        {
            // Only leading CR/LF characters are removed. Leading spaces, tabs and all trailing
            // text are kept. A null script throws.
            powerShellScript = script.TrimStart('\n', '\r');
        }
        #endregion Set Script

        #region Execute
        /// <summary>
        /// Executes the script
        /// </summary>
        /// <param name="credentials">The credentials to run under</param>
        /// <returns>The status of the execution. 0 = success, 1 == failure</returns>
        public int Execute(Credentials credentials)
        {
            // Set Credentials
            this.credentials = credentials;

            // Setup PowerShell
            using (Runspace runspace = RunspaceFactory.CreateRunspace())
            {
                // Open Runspace
                runspace.Open();

                // Set Variables
                foreach (KeyValuePair<string, object> variable in variables)
                {
                    // Variables are set on the runspace before anything is invoked. The dot-source
                    // step then depends on $ScriptShared, and the user script sees every added
                    // variable.
                    runspace.SessionStateProxy.SetVariable(variable.Key, variable.Value);
                }

                // Create Powershell
                PowerShell powerShell = PowerShell.Create();
                // The PowerShell instance is disposed on every path, including when a handler or
                // the invocation throws.
                try
                {
                    // Set Runspace
                    powerShell.Runspace = runspace;

                    // Script Shared
                    powerShell.AddScript($". $ScriptShared").Invoke();
                    powerShell.Commands.Clear();

                    // Script Cleanup
                    powerShell.AddScript($"\"\" > $ScriptShared").Invoke();
                    powerShell.Commands.Clear();

                    // Set Script
                    powerShell.AddScript(powerShellScript);

                    // Add Output
                    powerShell.Streams.Error.DataAdded += (sender, e) =>
                    {
                        // ReadAll returns and clears the buffered records. Each record is written
                        // once even if several arrive before this handler runs. Stream records are
                        // written while the script runs, ahead of the pipeline results.
                        foreach (ErrorRecord error in powerShell.Streams.Error.ReadAll())
                        {
                            WriteToConsole(error.ToString());
                        }
                    };

                    powerShell.Streams.Warning.DataAdded += (sender, e) =>
                    {
                        foreach (WarningRecord warning in powerShell.Streams.Warning.ReadAll())
                        {
                            WriteToConsole(warning.ToString());
                        }
                    };

                    powerShell.Streams.Debug.DataAdded += (sender, e) =>
                    {
                        foreach (DebugRecord debug in powerShell.Streams.Debug.ReadAll())
                        {
                            WriteToConsole(debug.ToString());
                        }
                    };

                    // In PowerShell 5 and later, Write-Host and Write-Information output arrives
                    // on this stream.
                    powerShell.Streams.Information.DataAdded += (sender, e) =>
                    {
                        foreach (InformationRecord information in powerShell.Streams.Information.ReadAll())
                        {
                            WriteToConsole(information.ToString());
                        }
                    };

                    powerShell.Streams.Verbose.DataAdded += (sender, e) =>
                    {
                        foreach (VerboseRecord verbose in powerShell.Streams.Verbose.ReadAll())
                        {
                            WriteToConsole(verbose.ToString());
                        }
                    };

                    // Get Current Dir
                    string currentDir = Directory.GetCurrentDirectory();

                    // Set Dir
                    try
                    {
                        // Execute Async
                        var asyncResult = powerShell.BeginInvoke();

                        // Wait For Results
                        var results = powerShell.EndInvoke(asyncResult);

                        // Handle Results
                        foreach (var result in results)
                        {
                            // Pipeline output is written only after the whole script has finished,
                            // so it follows all stream records.
                            WriteToConsole(result.ToString());
                        }
                    }
                    finally
                    {
                        // The current directory is process-wide. It is restored whether or not the
                        // invocation throws, so other code in the process keeps its directory.
                        Directory.SetCurrentDirectory(currentDir);
                    }
                }
                finally
                {
                    powerShell?.Dispose();
                }
            }

            // Reached only when no exception escaped. Errors the script writes to its error stream
            // do not change this value.
            return 0;
        }
        #endregion Execute

        #region Execute By IDs
        /// <summary>
        /// Executes a script using the corresponding game id and id
        /// </summary>
        /// <param name="gameId">Game ID of script to execute. NULL = Global</param>
        /// <param name="scriptId">The ID of the script to execute.</param>
        /// <returns></returns>
        public int Execute(int gameId, int scriptId)
        {
            // Create Database Connection
            IDatabaseProvider database = DatabaseManager.CreateDatabaseManager();

            // Query Database
            var dataTable = database.Execute(gameId > 0 ?
                $"SELECT * FROM ScriptInfo WHERE ScriptInfo_ID = {scriptId} AND (ScriptInfo_GameId = -1 OR ScriptInfo_GameId = {gameId})" :
                $"SELECT * FROM ScriptInfo WHERE ScriptInfo_ID = {scriptId} AND ScriptInfo_GameId = -1");
            // No row means the id is not found within the scope chosen above. With a positive
            // gameId, that scope is the given game and the scripts stored with game id -1.
            // Otherwise it is only scripts stored with game id -1.
            if (dataTable.Rows.Count == 0)
            {
                throw new Exception("Unable to find script with ID");
            }

            // Get PowerShell
            string powerShellContent = dataTable.Rows[0]["ScriptInfo_Content"].ToString();
            // The stored script type picks the engine, so a stored script may run in a different
            // engine from this one. A non-numeric type makes int.Parse throw.
            IScriptingEngine powerShell = new ScriptEngine(int.Parse(dataTable.Rows[0]["ScriptInfo_ScriptType"].ToString())).CreateInstance();
            powerShell.SetScript(powerShellContent);

            // Set Variables
            foreach(string key in variables.Keys)
            {
                // The child engine receives this engine's variables, overwriting its own defaults.
                // Its "Console" therefore points back at this engine.
                powerShell.AddVariable(key, variables[key]);
            }

            // Set Game Service Variable
            powerShell.AddVariable("GameServiceManager", this);

            // Handle Output
            powerShell.OutputReceived += output => {
                // Relays the child's output through this engine's WriteToConsole, so listeners on
                // this engine receive it.
                WriteToConsole(output);
            };

            // Execute
            powerShell.Execute(credentials);
            return 0;
        }
        #endregion Execute By IDs

        #region Check Syntax
        /// <summary>
        /// Checks the syntax of the script
        /// </summary>
        /// <param name="script">The script source</param>
        /// <remarks>Not Supported for this engine</remarks>
        public void CheckSyntax(string script)
        {
            // Always throws. Callers must not depend on syntax checking for this engine.
            throw new NotImplementedException("Syntax checking is not supported by this engine.");
        }
        #endregion Check Syntax

        #region Write To Console
        /// <summary>
        /// Writes output to the console and user interface
        /// </summary>
        /// <param name="output">The output</param>
        public void WriteToConsole(string output)
        {
            // Write To Log
            LogManager.Write(output, LogType.Console);

            // Handle Output
            OutputReceived?.Invoke(output);
        }
        #endregion Write To Console

        /// <summary>
        /// Occurs when somethings written to the console.
        /// </summary>
        public event IScriptingEngine.OutputReceivedEventHandler OutputReceived;
        #endregion Public Methods
    }
}
