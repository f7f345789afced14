''' <summary>
''' 221 HttpCfg.AddSslCertificate, with the binding tool (TcaHelper.exe, a Windows helper not in the
''' source) played by a script on PATH that lists two bindings and records each call it gets.
''' </summary>
Public Class HttpCfgTests

    ' The SDK's settings as the component tests install them: the log provider keeps its first folder.
    Private Shared ReadOnly Logs As String = ComponentStartTests.Logs

    <Fact>
    Public Sub OnlyTheStaleBindingOfThisIpServerIsRemoved()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim calls As String = Path.Combine(folder, "calls.txt")
        Dim tool As String = Path.Combine(folder, "TcaHelper.exe")
        File.WriteAllText(tool, "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & calls & "'" & vbLf &
            "[ ""$2"" = list ] && echo '[{""certificateThumbprint"":""aa11"",""ipPort"":""ipserverid 2""},{""certificateThumbprint"":""cc33"",""ipPort"":""ipserverid 1""}]'" & vbLf & "exit 0" & vbLf)
        Process.Start("chmod", "+x " & tool).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            Dim httpCfg As Object = Activator.CreateInstance(GetType(SolneZa.MonitorLib.WebHostServiceBase).Assembly.GetType("SolneZa.MonitorLib.HttpCfg"), True)
            Try
                httpCfg.GetType().GetMethod("AddSslCertificate").Invoke(httpCfg, New Object() {1, "bb22"})
            Catch ex As Reflection.TargetInvocationException When TypeOf ex.InnerException Is ComponentModel.Win32Exception
                ' Mono refuses the add's argument, whose quote is never closed (Windows takes it).
            End Try

            Assert.Equal(New String() {"httpcfg list --json", "httpcfg remove ipserverid 1"}, File.ReadAllLines(calls))
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
