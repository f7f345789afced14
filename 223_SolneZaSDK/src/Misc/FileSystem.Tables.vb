Namespace Misc
    ''' <summary>
    ''' Table and column names of the file-server, file-provider and language tables.
    ''' </summary>
    Partial Public Class FileSystem

        Public NotInheritable Class TDatabase
            Public Const FileProviders As String = "FileProviders"
            Public Const FileServers As String = "FileServers"
            Public Const Languages As String = "Languages"
            Public Const LanguageColumns As String = "LanguageColumns"
            Public Const LanguagePages As String = "LanguagePages"
            Public Const LanguagePageCategories As String = "LanguagePageCategories"
            Public Const LanguageStrings As String = "LanguageStrings"
            Public Const LanguageDefaultStrings As String = "LanguageDefaultStrings"
        End Class

        Public NotInheritable Class TFileProviders
            Public Const ModuleId As String = "ModuleId"
            Public Const ProviderId As String = "ProviderId"
            Public Const Name As String = "Name"
            Public Const ServerClass As String = "ServerClass"
            Public Const ServerAssembly As String = "ServerAssembly"
            Public Const ClientClass As String = "ClientClass"
            Public Const ClientAssembly As String = "ClientAssembly"
        End Class

        Public NotInheritable Class TFileServers
            Public Const FileServerId As String = "FileServerId"
            Public Const Name As String = "Name"
            Public Const IsDCFileServer As String = "IsDCFileServer"
            Public Const DCFileServerUrl As String = "DCFileServerUrl"
            Public Const FtpUser As String = "FtpUser"
            Public Const FtpPort As String = "FtpPort"
            Public Const FtpPassword As String = "FtpPassword"
            Public Const FtpIpAddress As String = "FtpIpAddress"
            Public Const CaseSensitive As String = "CaseSensitive"
        End Class

        Public NotInheritable Class TLanguages
            Public Const LanguageId As String = "LanguageId"
            Public Const Name As String = "Name"
            Public Const IsDefault As String = "IsDefault"
        End Class

        Public NotInheritable Class TLanguageColumns
            Public Const LanguageId As String = "LanguageId"
            Public Const ClassName As String = "ClassName"
            Public Const Field As String = "Field"
            Public Const HeaderText As String = "HeaderText"
        End Class

        Public NotInheritable Class TLanguagePages
            Public Const LanguageId As String = "LanguageId"
            Public Const ModuleId As String = "ModuleId"
            Public Const PageId As String = "PageId"
            Public Const Title As String = "Title"
        End Class

        Public NotInheritable Class TLanguagePageCategories
            Public Const LanguageId As String = "LanguageId"
            Public Const ModuleId As String = "ModuleId"
            Public Const CategoryId As String = "CategoryId"
            Public Const Name As String = "Name"
        End Class

        Public NotInheritable Class TLanguageStrings
            Public Const LanguageId As String = "LanguageId"
            Public Const ModuleId As String = "ModuleId"
            Public Const PageId As String = "PageId"
            Public Const Key As String = "Key"
            Public Const IsDefault As String = "IsDefault"
        End Class

        Public NotInheritable Class TLanguageDefaultStrings
            Public Const LanguageId As String = "LanguageId"
            Public Const ControlType As String = "ControlType"
            Public Const PropertyName As String = "PropertyName"
            Public Const Key As String = "Key"
        End Class

    End Class
End Namespace
