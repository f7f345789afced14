''' <summary>
''' Creates the GameServers.
''' </summary>
Public NotInheritable Class ProcessLauncher
  Implements IDisposable

  ''' <summary>
  ''' The gameserver process
  ''' </summary>
  Private _ProcessWrapper As Process

  ''' <summary>
  ''' To detect redundant calls
  ''' </summary>
  Private disposedValue As Boolean

  ''' <summary>
  ''' Creates a new GameserverInstance
  ''' </summary>
  ''' <param name="LongPath">The path to the server folder</param>
  ''' <param name="GameServer">The gameserver type</param>
  ''' <param name="NumInstance">The instance number</param>
  ''' <param name="CPUAuto">Set the process affinity automaticcly to the next free core</param>
  ''' <param name="HighPrio">Set the process priority to high</param>
  ''' <param name="ExtraArgs">Optionaly more arguments</param>
  Public Sub New(LongPath As String, GameServer As String, NumInstance As String, CPUAuto As Boolean, HighPrio As Boolean, ExtraArgs As String)
    ' The executable path is checked before anything is created, so a missing file fails here
    ' rather than at Start.
    If Not IO.File.Exists(Strings.GameServerExe) Then Throw New IO.FileNotFoundException(Strings.GameServerExe)

    _ProcessWrapper = New Process()
    _ProcessWrapper.StartInfo.WorkingDirectory = IO.Directory.GetCurrentDirectory()
    _ProcessWrapper.StartInfo.FileName = Strings.GameServerExe
    ' IIf evaluates both branches, so both option strings are always read; only the chosen one
    ' reaches the arguments.
    _ProcessWrapper.StartInfo.Arguments = String.Format(Strings.GameServerCmd, LongPath, GameServer, NumInstance, IIf(CPUAuto, Strings.GameServerCmdCPU, String.Empty), IIf(HighPrio, Strings.GameServerCmdPriority, String.Empty), ExtraArgs)
    ' The server is started directly, not through the shell, in the working directory set above.
    _ProcessWrapper.StartInfo.UseShellExecute = False
    _ProcessWrapper.Start()
  End Sub

  ''' <summary>
  ''' Check if the Gameserver runs
  ''' </summary>
  ''' <returns>True or False</returns>
  Public Function IsRunning() As Boolean
    ' After Dispose the wrapper is Nothing, so this returns False instead of throwing.
    If _ProcessWrapper Is Nothing Then Return False

    Return Not _ProcessWrapper.HasExited
  End Function

#Region "IDisposable Support"
  Protected Sub ReleaseProcess(disposing As Boolean)
    If Not Me.disposedValue Then
      If disposing Then
        If _ProcessWrapper IsNot Nothing Then
          ' Disposing the Process object releases its handle only; the server process keeps
          ' running.
          _ProcessWrapper.Dispose()
          _ProcessWrapper = Nothing
        End If
      End If
    End If
    Me.disposedValue = True
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    ReleaseProcess(True)
    GC.SuppressFinalize(Me)
  End Sub
#End Region

End Class
