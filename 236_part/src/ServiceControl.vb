Imports System.IO
Imports System.Reflection

''' <summary>
''' Installs the monitor as a system service on Unix (ServiceLauncher's install and uninstall
''' switches): a systemd unit that runs this program with mono from its own folder.
''' </summary>
Friend Class ServiceControl

    Private ReadOnly _unitFile As String

    Friend Sub New(unitFile As String)
        _unitFile = unitFile
    End Sub

    Friend Function IsInstalled() As Boolean
        Return File.Exists(_unitFile)
    End Function

    Friend Sub Install()
        Dim exePath = Assembly.GetEntryAssembly().Location
        Dim mono = If(File.Exists("/usr/bin/mono"), "/usr/bin/mono", "mono")
        File.WriteAllText(_unitFile, String.Join(vbLf,
            "[Unit]",
            "Description=" & Path.GetFileNameWithoutExtension(exePath),
            "After=network.target",
            "",
            "[Service]",
            "WorkingDirectory=" & Path.GetDirectoryName(exePath),
            "Environment=MONO_IOMAP=all",
            "ExecStart=" & mono & " """ & exePath & """",
            "Restart=on-failure",
            "",
            "[Install]",
            "WantedBy=multi-user.target",
            ""))
        Process.Start("systemctl", "daemon-reload").WaitForExit()
        Process.Start("systemctl", "enable " & Path.GetFileName(_unitFile)).WaitForExit()
    End Sub

    Friend Sub Uninstall()
        If Not IsInstalled() Then Return
        Process.Start("systemctl", "disable " & Path.GetFileName(_unitFile)).WaitForExit()
        File.Delete(_unitFile)
        Process.Start("systemctl", "daemon-reload").WaitForExit()
    End Sub

End Class

Friend NotInheritable Class ServiceControlFactory

    Friend Shared Function GetServiceControl() As ServiceControl
        Dim name = Path.GetFileNameWithoutExtension(Assembly.GetEntryAssembly().Location)
        Return New ServiceControl(Path.Combine("/etc/systemd/system", name & ".service"))
    End Function

End Class
