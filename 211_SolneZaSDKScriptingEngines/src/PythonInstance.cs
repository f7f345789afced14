using IronPython.Hosting;
using Microsoft.Scripting;
using Microsoft.Scripting.Hosting;
using System.Collections.Generic;
using System.IO;

namespace SolneZa.SDK.Scripting.Engines
{
    /// <summary>
    /// Hosts an instance of a Python class
    /// </summary>
    public class PythonInstance
    {
        /// <summary>
        /// Holds the IronPython Engine
        /// </summary>
        private ScriptEngine engine;

        /// <summary>
        /// Holds the Python Script Scope.
        /// </summary>
        private ScriptScope scope;

        /// <summary>
        /// Holds the Script Source.
        /// </summary>
        private ScriptSource script;

        /// <summary>
        /// Holds the Compiled Code
        /// </summary>
        private CompiledCode compiledCode;

        /// <summary>
        /// Holds the Python Class Instances
        /// </summary>
        private object pythonClass;

        /// <summary>
        /// Initializes a new instance of the PythonInstance class.
        /// </summary>
        /// <param name="code">The Python Code</param>
        /// <param name="className">The Name of The Python Class</param>
        public PythonInstance(string code, string className = "PyClass")
        {
            // Create Engine
            engine = Python.CreateEngine(new Dictionary<string, object>
            {
                ["Frames"] = true
            });

            // These directories let import statements in the hosted code find the shared helper
            // modules.
            List<string> paths = new List<string>
            {
                Path.Combine(Utility.GetSharedPath(), "PythonHelpers"),
                Path.GetFullPath(Path.Combine(Utility.GetSharedPath(), "PowerShellHelpers"))
            };

            // Must be set before the code executes, because its top-level imports run during
            // construction.
            engine.SetSearchPaths(paths);

            // Create Scope
            scope = engine.CreateScope();

            // Create Source
            script = engine.CreateScriptSourceFromString(code, SourceCodeKind.Statements);

            // Compile
            compiledCode = script.Compile();

            // Execute
            compiledCode.Execute(scope);

            // Get Class Instance
            dynamic cls = scope.GetVariable(className);
            // Calling the class object runs its constructor with no arguments. A class whose
            // __init__ needs arguments fails here. A className not defined by the code fails at
            // GetVariable above.
            pythonClass = engine.Operations.Invoke(cls);
        }

        /// <summary>
        /// Sets the value of a variable.
        /// </summary>
        /// <param name="variable"></param>
        /// <param name="value"></param>
        public void SetVariable(string variable, object value)
        {
            // The module's top level has already run. A value set here is seen only by code that
            // reads the global when it is called.
            scope.SetVariable(variable, value);
        }

        /// <summary>
        /// Attempts to get the variable by name.
        /// </summary>
        /// <param name="variable">The variable name</param>
        /// <returns>Null or value of object</returns>
        public object GetVariable(string variable)
        {
            // ScriptScope.GetVariable throws for a name the scope does not define.
            return scope.GetVariable(variable);
        }

        /// <summary>
        /// Calls a method with the specified name, passing in selected arguments.
        /// </summary>
        /// <param name="method"></param>
        /// <param name="arguments"></param>
        public void CallMethod(string method, params object[] arguments)
        {
            // Arguments are passed positionally to the method on the class instance, and the
            // return value is discarded.
            engine.Operations.InvokeMember(pythonClass, method, arguments);
        }

        /// <summary>
        /// Executes a function with the specified name, passing in selected arguments. Returns the result of the function.
        /// </summary>
        /// <param name="method"></param>
        /// <param name="arguments"></param>
        public object CallFunction(string method, params object[] arguments)
        {
            return engine.Operations.InvokeMember(pythonClass, method, arguments);
        }
    }
}
