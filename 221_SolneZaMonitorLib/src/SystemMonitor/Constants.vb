Namespace SystemMonitor

    ''' <summary>
    ''' Names the system monitor component uses: its module (settings key, mail templates, the
    ''' direct-file-transfer component), its name in the log, and the direct-file-transfer check.
    ''' </summary>
    Public NotInheritable Class Constants

        ''' <summary>The monitor's own module, whose components the monitor starts in-process.</summary>
        Public Const MODULE_ID As String = "{E8EE0EB0-429C-4095-BA19-C583A92B35DC}"

        Public Const SERVICE_NAME As String = "System Monitor"

        ''' <summary>App setting: also probe the direct-file-transfer page over plain HTTP.</summary>
        Public Const DFT_USE_HTTP_PERMANENT As String = "DFT_USE_HTTP_PERMANENT"

        Public Const DFT_USER_AGENT As String = "SolneZa System Monitor"

    End Class

End Namespace
