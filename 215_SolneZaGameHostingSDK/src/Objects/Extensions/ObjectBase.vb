' Binds the SDK's per-module settings load and save on any ObjectBase to this module's
' ModuleInfo.ModuleId, so the accessor extensions here share one settings block per object.
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects

Namespace Objects.Extensions
    Public Module ObjectBase

        <System.Runtime.CompilerServices.Extension>
        Public Function GetGameHostingModuleSettings(base As SolneZa.SDK.Objects.ObjectBase) As XmlField
            Return base.GetModuleSettings(ModuleInfo.ModuleId)
        End Function

        <System.Runtime.CompilerServices.Extension>
        Public Function SaveGameHostingModuleSettings(base As SolneZa.SDK.Objects.ObjectBase, settings As XmlField) As Boolean
            Return base.SaveModuleSettings(ModuleInfo.ModuleId, settings)
        End Function

    End Module
End Namespace
