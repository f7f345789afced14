Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports IronPython.Hosting
Imports Microsoft.Scripting.Hosting
Imports SolneZa.Interfaces.Database
Imports SolneZa.Interfaces.Logging
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Security

Namespace Scripting.Engines
''' <summary>
''' Hosts IronPython scripts for the scripting interface. Each Execute call copies the stored
''' variables into a fresh scope, so state only carries over between runs through _variables.
''' </summary>
Public Class IronPythonEngine
    Implements IScriptingEngine

#Region " Private Members "
    Private _script As String = String.Empty
    Private _scope As ScriptScope
    Private _variables As New Dictionary(Of String, Object)
    Private _executingCredentials As Credentials

#End Region

#Region " Constructor "

    Public Sub New()
        Me.AddVariable("SharedPath", Path.GetFullPath(Path.Combine(Path.Combine(Utility.GetSharedPath(), "lib"), "lib")))
        Me.AddVariable("ScriptEngine", Me)
    End Sub

#End Region

#Region " Public Methods "

    Public Sub AddVariable(ByVal name As String, ByVal value As Object) Implements IScriptingEngine.AddVariable
        ' Periods become underscores, so "Server.Name" is stored as "Server_Name", a valid Python
        ' identifier. GetVariable applies the same mapping, so lookups by the dotted name still
        ' match.
        name = name.Replace("."c, "_"c)
        _variables(name) = value
    End Sub

    Public Function GetVariable(ByVal name As String) As Object Implements IScriptingEngine.GetVariable
        ' Replace any periods in the variable to underscores to keep in accordance with other scripting engine variable replacements.
        Try
            name = name.Replace("."c, "_"c)
            If _variables.ContainsKey(name) Then
                Return _variables(name)
            End If
        Catch ex As Exception
            LogManager.WriteDebug(ex.ToString)
        End Try

        Return Nothing
    End Function

    Public Sub SetScript(ByVal script As String) Implements IScriptingEngine.SetScript
        script = script.TrimStart()

        ' Only a script whose first non-blank text starts with "using " gets the encoding line.
        ' Leading line breaks are dropped so the declaration sits on the first line.
        If Regex.IsMatch(script, "^using ") Then
            script = "#encoding: utf-8" & vbNewLine & script.TrimStart(vbNewLine.ToCharArray())
        End If

        _script = script
    End Sub

    Public Function Execute(ByVal credentials As Credentials) As Integer Implements IScriptingEngine.Execute
        ' Backup the current directory
        Dim currentDirectory As String = Directory.GetCurrentDirectory()

        ' Store the credentials
        _executingCredentials = credentials

        ' A new engine and scope are created on every run, so names defined by an earlier script
        ' are not visible to the next one.
        Dim engine As ScriptEngine = Nothing
        Try
            Dim options As New Dictionary(Of String, Object) From {
                {"Frames", True}
            }
            engine = Python.CreateEngine(options)
            _scope = engine.CreateScope()

            ' Add current assembly to engine
            engine.Runtime.LoadAssembly(Assembly.GetExecutingAssembly)

            ' Add search paths
            Dim paths As New List(Of String)
            paths.Add(Path.Combine(Utility.GetSharedPath(), "modules"))
            paths.Add(Path.GetFullPath(Path.Combine(Utility.GetSharedPath(), "lib"))) ' Lib path for IronPython library files
            engine.SetSearchPaths(paths)

            ' Add our script-scope variables
            For Each variable As String In _variables.Keys
                _scope.SetVariable(variable, _variables(variable))
            Next

            ' Run the script
            engine.Execute(_script, _scope)

            ' Retrieve the OutputVariable (if any)
            Dim OutputVariable As Object = Nothing
            ' Only OutputVariable is copied back. Every other name the script sets is lost once
            ' _scope is cleared in Finally.
            If _scope.TryGetVariable("OutputVariable", OutputVariable) Then
                _variables("OutputVariable") = OutputVariable
            End If

            Return 0
        Catch ex As PythonScriptEngineExitException
            Return -1
        Finally
            ' Shutdown engine
            If engine IsNot Nothing Then
                engine.Runtime.Shutdown()
            End If

            ' Remove the script scope of the IronPython Engine
            _scope = Nothing

            ' Reset the current directory
            Directory.SetCurrentDirectory(currentDirectory)
        End Try
    End Function

    ''' <summary>
    ''' Runs another stored script from inside a running one. It reads _scope, so it only works
    ''' while the outer Execute is in progress, because Finally clears _scope.
    ''' </summary>
    Public Function Execute(ByVal gameId As Integer, ByVal scriptId As Integer) As Integer
        Dim nameParts As New List(Of String)
        nameParts.Add(Path.Combine(Utility.GetSharedPath(), "modules"))
        nameParts.Add(Path.GetFullPath(Path.Combine(Utility.GetSharedPath(), "lib"))) ' Lib path for IronPython library files

        ' Retrieve the script from our database
        Dim provider As IDatabaseProvider = Database.DatabaseManager.CreateDatabaseManager()
        Dim dr As DataTable
        ' A positive gameId looks in the game-specific table. Zero or a negative value uses the
        ' shared script table.
        If gameId > 0 Then
            dr = provider.Execute(String.Format("SELECT * FROM tc_GameScripts WHERE ScriptId = {0} AND GameId = {1}", scriptId, gameId))
        Else
            dr = provider.Execute(String.Format("SELECT * FROM tc_Scripts WHERE ScriptId = {0}", scriptId))
        End If

        If dr.Rows.Count = 0 Then
            Throw New Exception("Script not found in database.")
        End If

        Dim content As String = CType(dr.Rows(0)("ScriptContent"), String)
        Dim scriptEngine As New Objects.ScriptEngine(CType(dr.Rows(0)("ScriptEngineId"), Integer))
        Dim engine As IScriptingEngine = scriptEngine.CreateInstance()
        engine.SetScript(content)

        ' Add the variables we have to the scripting engine we just created
        For Each variable As String In _variables.Keys
            ' Engine-wide settings are skipped so the called engine keeps its own values for them.
            If variable = "ScriptEngine" OrElse variable = "SharedPath" OrElse variable = "save_delimiter" OrElse variable = "save_variable_count" OrElse variable = "max_save_length" OrElse variable = "show_guide" Then
                Continue For
            End If

            engine.AddVariable(variable, _variables(variable))
        Next

        ' Add the variables set in this script, since we are only executing the other script, in which variables may be defined.
        For Each variable As String In _scope.GetVariableNames
            If variable = "ScriptEngine" OrElse variable = "SharedPath" OrElse variable = "save_delimiter" OrElse variable = "save_variable_count" OrElse variable = "max_save_length" OrElse variable = "show_guide" Then
                Continue For
            End If

            engine.AddVariable(variable, _scope.GetVariable(variable))
        Next

        ' Add variables to be used within called scripts
        engine.AddVariable("ScriptEngine", Me)
        ' Output from the called script is logged and re-raised by this engine's OutputReceived
        ' event.
        AddHandler engine.OutputReceived, AddressOf OnOutputReceived

        ' The inner run uses the credentials of the outer Execute call.
        engine.Execute(_executingCredentials)

        ' Set variables in this variable-list to be the values assigned in the script
        _variables("OutputVariable") = engine.GetVariable("OutputVariable")

        Return 0
    End Function

    Public Sub CheckSyntax(ByVal script As String) Implements IScriptingEngine.CheckSyntax
        ' Compile throws on most syntax errors. The Nothing check covers a compile that returns no
        ' code object.
        Dim result As Microsoft.Scripting.Hosting.CompiledCode = Python.CreateEngine.CreateScriptSourceFromString(script).Compile()

        ' If we don't get a code object back then there is a syntax error
        If result Is Nothing Then
            Throw New Exception("There appears to be a syntax error in your script.")
        End If
    End Sub

    Public Sub WriteToConsole(ByVal output As String) Implements IScriptingEngine.WriteToConsole
        LogManager.Write(output, LogType.Information)
        RaiseEvent OutputReceived(output)
    End Sub

    Public Sub [Exit]()
        ' Only Execute(Credentials) catches this. It unwinds the Python call stack to stop the
        ' script.
        Throw New PythonScriptEngineExitException()
    End Sub

#End Region

#Region " Public Events "

    Public Event OutputReceived As IScriptingEngine.OutputReceivedEventHandler Implements IScriptingEngine.OutputReceived

    Private Sub onOutputReceived(value As String)
        WriteToConsole(value)
    End Sub

#End Region

    Private NotInheritable Class PythonScriptEngineExitException
        Inherits Exception
    End Class
End Class
End Namespace
