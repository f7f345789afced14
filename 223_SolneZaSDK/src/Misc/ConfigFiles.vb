Imports System.Configuration

Namespace Misc
    Public Class ConfigFiles
        ''' <summary>
        ''' Opens a config file from a specific location
        ''' </summary>
        Public Shared Function OpenConfigFile([file] As String) As Configuration
            Return ConfigurationManager.OpenMappedExeConfiguration(New ExeConfigurationFileMap() With {
                .ExeConfigFilename = [file]
            }, ConfigurationUserLevel.None)
        End Function
    End Class
End Namespace
