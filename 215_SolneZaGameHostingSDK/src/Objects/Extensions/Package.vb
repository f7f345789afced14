' Loads the GamePackage row whose PackageId matches an SDK package. The result of Find is ignored,
' so an unmatched package still returns an unfound GamePackage object.
Imports SolneZa.SDK.Database
Imports SolneZa.SDK.Objects
Imports SolneZa.Interfaces.Database

Namespace Objects.Extensions
    Public Module Package

        <System.Runtime.CompilerServices.Extension>
        Public Function GetGamePackage(package As SolneZa.SDK.Objects.Package) As GamePackage
            Dim gamePkg As New GamePackage()
            gamePkg.PackageId = package.PackageId
            gamePkg.Find()
            Return gamePkg
        End Function
    End Module
End Namespace
