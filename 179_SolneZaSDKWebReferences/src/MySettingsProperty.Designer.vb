<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
Friend Module MySettingsProperty

    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
    Friend ReadOnly Property Settings() As My.MySettings
        Get
            Return My.MySettings.Default
        End Get
    End Property
End Module
