Imports System.Configuration

Namespace My

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.5.0.0")>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://master.vendor.example:443/Server/LicenseManager.v1.0.0.asmx")>  _
        Public ReadOnly Property SolneZa_Monitor_Standard_WebServices_LicenseManager_LicenseManager_v1_0_0() As String
            Get
                Return CType(Me("SolneZa_Monitor_Standard_WebServices_LicenseManager_LicenseManager_v1_0_0"),String)
            End Get
        End Property
        
        <Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://master.vendor.example:443/Server/UpdateManager.v1.0.0.asmx")>  _
        Public ReadOnly Property SolneZa_Monitor_Standard_WebServices_um_UpdateManager_v1_0_0() As String
            Get
                Return CType(Me("SolneZa_Monitor_Standard_WebServices_um_UpdateManager_v1_0_0"),String)
            End Get
        End Property
    End Class
End Namespace
