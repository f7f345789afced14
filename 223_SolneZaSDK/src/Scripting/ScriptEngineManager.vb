Imports System.Text
Imports System.IO
Imports System.Runtime.InteropServices
Imports SolneZa.SDK.Security

Namespace Scripting

    Public Class ScriptEngineManager

        Public Const ScriptReturnVariable As String = "ReturnValue"
        Public Const DefaultScriptEngine As String = "ipy"

        ''' <summary>
        ''' Raised for each non-null chunk forwarded from the selected engine. Execute also raises
        ''' it directly when the settings flag stops the run.
        ''' </summary>
        Public Event OutputReceived(ByVal output As String)

        ''' <summary>
        ''' When true, Execute creates a new buffer for the run and OnOutputReceived appends every
        ''' forwarded chunk to it. GetOutput then returns only the output of the latest run.
        ''' </summary>
        Private mSaveOutput As Boolean

        Public Property SaveOutput() As Boolean
            Get
                Return mSaveOutput
            End Get
            Set(value As Boolean)
                mSaveOutput = value
            End Set
        End Property

        Private mBaseWorkingPath As String = String.Empty
        Private mSelectedScriptEngine As String = String.Empty
        Private mSelectedScript As String = String.Empty
        ''' <summary>
        ''' Engines created by SetScript, keyed by short name. SetScript replaces the entry on every
        ''' call for the same name, so an engine's state does not carry over from one script to the
        ''' next.
        ''' </summary>
        Private m_engines As New Dictionary(Of String, Scripting.Engines.IScriptingEngine)
        ''' <summary>
        ''' Catalogue of engine definitions, loaded when the manager is constructed. SetScript and
        ''' GetScriptShortNameById both search it.
        ''' </summary>
        Private m_availableEngines As Objects.ObjectList = Objects.ScriptEngine.GetScriptEngines
        ''' <summary>
        ''' Copied into the engine on each SetScript. A variable added later reaches an engine only
        ''' after the next SetScript.
        ''' </summary>
        Private m_vars As New Dictionary(Of String, Object)

        Private m_runAsCredentials As Credentials = Nothing

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Adds the variable or overwrites it by name. A null or empty name throws
        ''' ArgumentNullException.
        ''' </summary>
        Public Sub AddVariable(ByVal name As String, ByVal value As Object)
            If String.IsNullOrEmpty(name) Then Throw New ArgumentNullException(A.a(392245875))
            m_vars(name) = value 'switched for multiple 'variable' definitions
        End Sub

        ''' <summary>
        ''' Returns the live dictionary, so a caller's changes affect every later SetScript.
        ''' </summary>
        Public ReadOnly Property Variables() As Dictionary(Of String, Object)
            Get
                Return m_vars
            End Get
        End Property

        Private WithEvents m_fsw As FileSystemWatcher
        ''' <summary>
        ''' Full paths of files and directories created during one watched Execute. It is Nothing
        ''' outside such a run, so late watcher events are dropped.
        ''' </summary>
        Private m_fsw_changed As List(Of String)
        ''' <summary>
        ''' Guards m_fsw_changed between watcher callbacks, which can arrive on other threads, and
        ''' the ownership pass in Execute's Finally block.
        ''' </summary>
        Private ReadOnly m_fsw_lock As New Object

        ''' <summary>
        ''' Records each created path once. The Nothing check ignores events that arrive after the
        ''' list is released.
        ''' </summary>
        Private Sub m_fsw_Create(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles m_fsw.Created
            SyncLock m_fsw_lock
                If m_fsw_changed IsNot Nothing AndAlso m_fsw_changed.Contains(e.FullPath) = False Then m_fsw_changed.Add(e.FullPath)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Runs the script prepared by SetScript and throws if no engine is selected. Outside web
        ''' environments, if a specific variable names an existing directory, items created beneath
        ''' it during the run are recorded. Afterwards they are given that directory's owner.
        ''' </summary>
        Public Sub Execute()
            Dim di_watch As String = Nothing
            If Utility.IsWebEnvironment() = False Then
                If m_vars.ContainsKey(A.a(392251829)) Then
                    di_watch = m_vars(A.a(392251829))
                    ' Existence is checked with trailing separators trimmed, but the watcher
                    ' receives the path as given.
                    If Directory.Exists(di_watch.TrimEnd("\"c, "/"c)) = True Then
                        m_fsw_changed = New List(Of String)
                        m_fsw = New FileSystemWatcher(di_watch, A.a(392293943))
                        m_fsw.IncludeSubdirectories = True
                        m_fsw.NotifyFilter = (NotifyFilters.FileName Or NotifyFilters.DirectoryName Or NotifyFilters.CreationTime)
                        ' Events are enabled only on Windows. On other systems the watcher records
                        ' nothing, so the ownership loop later runs over an empty list.
                        If Misc.Server.GetCurrentOperatingSystem = Objects.OperatingSystem.Windows Then m_fsw.EnableRaisingEvents = True
                    End If
                End If
            End If
            Try
                If SaveOutput = True Then m_output = New StringBuilder()
                If String.IsNullOrEmpty(mSelectedScriptEngine) Then Throw New Exception(A.a(392245862))
                ' Removing before adding leaves one subscription per engine across repeated
                ' Execute calls, so output is not forwarded twice.
                RemoveHandler m_engines(Me.mSelectedScriptEngine).OutputReceived, AddressOf OnOutputReceived
                AddHandler m_engines(Me.mSelectedScriptEngine).OutputReceived, AddressOf OnOutputReceived

                ' When the settings file's flag is true, a message is raised and the engine is
                ' never run. The Finally block still runs.
                If IO.File.Exists(A.a(392274294)) Then
                    Dim setting As New Database.XmlField()
                    setting.LoadFromFile(A.a(392274294))
                    If CBool(setting.GetValue(A.a(392245767), False)) = True Then
                        RaiseEvent OutputReceived(A.a(392245808))
                        Exit Sub
                    End If
                End If
                m_engines(Me.mSelectedScriptEngine).Execute(m_runAsCredentials)
            Finally
                ' Runs after success, an exception or the early exit, and resets the working
                ' directory the script may have changed.
                Utility.SetSolneZaWorkingDirectory()
                ' The watcher is disposed before the list is read, so no new paths arrive during
                ' the ownership pass.
                If Not m_fsw Is Nothing Then
                    m_fsw.EnableRaisingEvents = False
                    m_fsw.Dispose()
                    m_fsw = Nothing
                    Dim os_current As Objects.OperatingSystem = Misc.Server.GetCurrentOperatingSystem()
                    Dim str_owner As String = Nothing
                    SyncLock m_fsw_lock
                        ' The watched root's owner is the target owner. On other systems the list
                        ' is cleared, so the loop does nothing.
                        Select Case os_current
                            Case Objects.OperatingSystem.Windows
                                str_owner = Misc.Windows.GetOwner(di_watch).ToString
                            Case Objects.OperatingSystem.Linux
                                str_owner = Misc.Linux.GetOwner(di_watch)
                            Case Else
                                m_fsw_changed.Clear()
                        End Select
                        ' For example, if a script creates out\a.txt under the watched root on
                        ' Windows, the file's owner is changed to the root's owner only if they
                        ' differ. The out directory is re-owned recursively in every case.
                        For Each path_current As String In m_fsw_changed
                            ' Errors for a single path are swallowed, so a path that has vanished
                            ' or cannot be changed does not stop the rest.
                            Try
                                Select Case os_current
                                    Case Objects.OperatingSystem.Windows
                                        If File.Exists(path_current) = True Then
                                            If str_owner = Misc.Windows.GetOwner(path_current).ToString = False Then Misc.Windows.SetFileOwner(path_current, str_owner)
                                        ElseIf Directory.Exists(path_current) = True Then
                                            Misc.Windows.SetDirectoryOwner(path_current, str_owner, True)
                                        End If
                                    Case Objects.OperatingSystem.Linux
                                        If File.Exists(path_current) = True Then
                                            If str_owner = Misc.Linux.GetOwner(path_current) = False Then Misc.Linux.SetFileOwner(path_current, str_owner)
                                        ElseIf Directory.Exists(path_current) = True Then
                                            Misc.Linux.SetDirectoryOwner(path_current, str_owner, True)
                                        End If
                                    Case Else
                                        Throw New NotImplementedException(os_current.ToString)
                                End Select
                            Catch
                            End Try
                        Next
                        ' Releasing the list turns any late watcher callbacks into no-ops.
                        m_fsw_changed.Clear()
                        m_fsw_changed = Nothing
                    End SyncLock
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Manager variables take precedence over engine variables. The engine, which also holds
        ''' values the script set, is queried only once an engine has been selected. Returns Nothing
        ''' when neither has the name.
        ''' </summary>
        Public Function GetVariable(ByVal name As String) As Object
            If String.IsNullOrEmpty(name) Then Throw New ArgumentNullException(A.a(392245750))
            If m_vars.ContainsKey(name) Then
                Return m_vars(name)
            ElseIf String.IsNullOrEmpty(Me.mSelectedScriptEngine) = False Then
                If Me.m_engines(Me.mSelectedScriptEngine).GetVariable(name) Is Nothing = False Then
                    Return Me.m_engines(Me.mSelectedScriptEngine).GetVariable(name)
                End If
            End If
            Return Nothing
        End Function

        Private m_output As StringBuilder

        ''' <summary>
        ''' Returns an empty string when saving is off or no run has created the buffer.
        ''' </summary>
        Public Function GetOutput() As String
            If SaveOutput = True AndAlso Not m_output Is Nothing Then
                Return m_output.ToString
            End If
            Return String.Empty
        End Function

        ''' <summary>
        ''' Builds a new engine instance for the short name, removing any earlier one first. It then
        ''' copies every current variable into the engine and passes it the script. Throws when no
        ''' catalogue entry's ShortName matches exactly (ordinal, case-sensitive). The credentials
        ''' are kept for the next Execute.
        ''' </summary>
        Public Sub SetScript(ByVal engineShortName As String, ByVal script As String, ByVal runAsCredentials As Credentials)
            m_runAsCredentials = runAsCredentials
            If m_engines.ContainsKey(engineShortName) Then m_engines.Remove(engineShortName)
            ' Always true after the removal above, so the catalogue is searched on every call.
            If Not m_engines.ContainsKey(engineShortName) Then
                For Each se As Objects.ScriptEngine In m_availableEngines
                    If se.ShortName.Equals(engineShortName) Then
                        m_engines(engineShortName) = se.CreateInstance
                        Exit For
                    End If
                Next
                If Not m_engines.ContainsKey(engineShortName) Then Throw New Exception(String.Format(A.a(392245741), engineShortName))
            End If
            mSelectedScriptEngine = engineShortName
            mSelectedScript = script
            For Each variable As KeyValuePair(Of String, Object) In m_vars
                m_engines(engineShortName).AddVariable(variable.Key, variable.Value)
            Next
            m_engines(engineShortName).SetScript(mSelectedScript)
        End Sub

        ''' <summary>
        ''' Finds an engine definition by key. When none is found, a fixed fallback engine name is
        ''' returned instead.
        ''' </summary>
        Public Function GetScriptShortNameById(ByVal scriptId As Integer) As String
            Dim SelectedScriptEngine As Objects.ScriptEngine = m_availableEngines.FindByKey(scriptId)
            If SelectedScriptEngine Is Nothing = True Then
                Return A.a(392252847)
            Else
                Return SelectedScriptEngine.ShortName
            End If
        End Function

        ''' <summary>
        ''' Drops Nothing. Otherwise appends the chunk to the buffer when saving and then forwards
        ''' it to OutputReceived subscribers.
        ''' </summary>
        Private Sub OnOutputReceived(ByVal output As String)
            If output Is Nothing = False Then
                If SaveOutput = True Then m_output.Append(output)
                RaiseEvent OutputReceived(output)
            End If
        End Sub

    End Class

End Namespace
