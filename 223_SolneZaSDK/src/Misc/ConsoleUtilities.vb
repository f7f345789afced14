Namespace Misc
    Public Class ConsoleUtilities

        ''' <summary>
        ''' Blanks the previous console line and leaves the cursor at its start.
        ''' </summary>
        Public Shared Sub ClearLastLine()
            Try
                ' Skipped on Linux or when debug output is on. Exceptions, such as the cursor
                ' already being on the top row, are swallowed.
                If Server.GetCurrentOperatingSystem() = SolneZa.SDK.Objects.OperatingSystem.Linux Or Utility.IsDebugEnabled Then
                    Exit Sub
                End If
                If MonitorConfiguration.MonitorMode = MonitorMode.Console Then
                    Console.CursorTop = Console.CursorTop - 1
                    Console.CursorLeft = 0
                    ' One column short of the width so the blank line does not wrap. WriteLine
                    ' moves the cursor down, hence the second step up.
                    Console.WriteLine(New String(" "c, Console.WindowWidth - 1))
                    Console.CursorTop = Console.CursorTop - 1
                    Console.CursorLeft = 0
                End If
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Namespace
