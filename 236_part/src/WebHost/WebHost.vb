''' <summary>
''' The web-site launcher that the monitor runs on Mono (WebHostServiceBase.StartWebServerLinux
''' starts the program named by SOLNEZA_MONO_PATH as "&lt;port&gt; &lt;web root&gt; -app-dir=&lt;folder&gt;
''' -lockfile=&lt;file&gt;"): it serves the web root with the embedded SolneZa.WebServer.Server on
''' that port of every address, writes its pid into the lock file (the monitor's stop kills the
''' pid it finds there) and announces the port as the monitor waits for.
''' </summary>
Module WebHost

    Sub Main(args As String())
        Dim port = CInt(args(0))
        Dim webRoot = Path.GetFullPath(args(1))
        For Each arg In args
            If arg.StartsWith("-app-dir=") Then Directory.SetCurrentDirectory(arg.Substring(9))
            If arg.StartsWith("-lockfile=") AndAlso arg.Length > 10 Then File.WriteAllText(arg.Substring(10), CStr(Process.GetCurrentProcess().Id))
        Next

        Dim server As New SolneZa.WebServer.Server("http://*", port, "/", webRoot, SolneZa.WebServer.Server.DefaultDefaultDocuments, SolneZa.WebServer.Server.DefaultRestrictedDirs, False, "SolneZa")
        Dim serverThread As New Thread(AddressOf server.Start)
        serverThread.Start()
        Do
            Thread.Sleep(100)
        Loop While Not (server.Started Or server.Errored)
        If server.Errored Then
            Console.Error.WriteLine(server.StartException)
            Environment.Exit(1)
        End If
        Console.WriteLine("Listening on port: " & port)
        serverThread.Join()
    End Sub

End Module
