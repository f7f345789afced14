' Compiles and runs a Python source string in its own IronPython engine, then creates one instance
' of a class that the source defines and keeps it for later calls. The engine, scope and instance
' are all built once in the constructor and reused afterwards. Variables are read and written on
' the shared module scope, while method calls go to the stored instance.
Imports System.IO
Imports IronPython.Hosting
Imports Microsoft.Scripting.Hosting

Namespace Scripting.Engines
''' <summary>
''' Represents an instance of an object in a IronPython script.
''' </summary>
Public Class PythonInstance

    Private _engine As ScriptEngine
    Private _scope As ScriptScope
    Private _source As ScriptSource
    Private _compiledCode As CompiledCode
    Private _class As Object

#Region " Constructor "

    Public Sub New(ByVal code As String, Optional ByVal className As String = "PyClass")
        Dim options As New Dictionary(Of String, Object) From {
            {"Frames", True}
        }
        _engine = IronPython.Hosting.Python.CreateEngine(options)

        ' Add search paths
        Dim paths As New List(Of String)
        paths.Add(Path.Combine(Utility.GetSharedPath(), "modules"))
        paths.Add(Path.GetFullPath(Path.Combine(Utility.GetSharedPath(), "lib"))) ' Lib path for IronPython library files
        _engine.SetSearchPaths(paths)

        _scope = _engine.CreateScope()
        _source = _engine.CreateScriptSourceFromString(code, Microsoft.Scripting.SourceCodeKind.Statements)
        _compiledCode = _source.Compile()
        _compiledCode.Execute(_scope)
        ' The class object is called with no arguments to create the instance, so its constructor
        ' must take none, and className must name something the executed code defined in the
        ' scope.
        _class = _engine.Operations.Invoke(_scope.GetVariable(className))
    End Sub

#End Region

#Region " Public Methods "

    Public Sub SetVariable(ByVal variable As String, ByVal value As Object)
        _scope.SetVariable(variable, value)
    End Sub

    Public Function GetVariable(ByVal variable As String) As Object
        Return _scope.GetVariable(variable)
    End Function

    ''' <summary>
    ''' Discards whatever the member returns; use CallFunction when the result is needed.
    ''' </summary>
    Public Sub CallMethod(ByVal method As String, ByVal ParamArray arguments() As Object)
        _engine.Operations.InvokeMember(_class, method, arguments)
    End Sub

    Public Function CallFunction(ByVal method As String, ByVal ParamArray arguments() As Object) As Object
        Return _engine.Operations.InvokeMember(_class, method, arguments)
    End Function

#End Region

End Class
End Namespace
