''' <summary>
''' The monitor's console: colours, output, and the command loop that reads typed commands and
''' hands each to the registered command handler.
''' </summary>
Public NotInheritable Class CommandManager

    Private Shared ReadOnly _consoleLock As New Object
    Private Shared _prompt As String = "> "

    ''' <summary>
    ''' Raised for each command given to ProcessCommand.
    ''' </summary>
    Public Shared Event CommandReceived(command As String)

    Public Shared Sub SetConsoleForegroundColor(color As ConsoleColor)
        If Not Environment.UserInteractive Then Return
        SyncLock _consoleLock
            Console.ForegroundColor = color
        End SyncLock
    End Sub

    Public Shared Sub ResetConsoleColor()
        If Not Environment.UserInteractive Then Return
        SyncLock _consoleLock
            Console.ResetColor()
        End SyncLock
    End Sub

    Public Shared Sub WriteLine(text As String)
        SyncLock _consoleLock
            Console.WriteLine(text)
        End SyncLock
    End Sub

    Public Shared Sub WriteText(text As String)
        SyncLock _consoleLock
            Console.Write(text)
        End SyncLock
    End Sub

    Public Shared Sub WritePrompt()
        WriteText(_prompt)
    End Sub

    ''' <summary>
    ''' Reads commands from the console until its input ends and processes each.
    ''' </summary>
    Public Shared Sub AcceptConsoleCommands()
        Do
            WritePrompt()
            Dim line As String = Console.ReadLine()
            If line Is Nothing Then Exit Do
            line = line.Trim()
            If line.Length > 0 Then ProcessCommand(line)
        Loop
    End Sub

    ''' <summary>
    ''' SelfKill ends this process at once; every other command goes to the CommandReceived handlers.
    ''' </summary>
    Public Shared Sub ProcessCommand(command As String)
        If String.Equals(command, "SelfKill", StringComparison.OrdinalIgnoreCase) Then
            LogManager.Write("Process ended by the SelfKill command.", Interfaces.Logging.LogType.Warning)
            Environment.Exit(1)
        End If
        RaiseEvent CommandReceived(command)
    End Sub

End Class
