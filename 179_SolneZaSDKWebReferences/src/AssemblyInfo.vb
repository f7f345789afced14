Imports System.Runtime.CompilerServices

' The test assembly reaches the Friend classes (GenerateAssemblyInfo is off, so an
' <InternalsVisibleTo> item in the project file would not be written).
<Assembly: InternalsVisibleTo("SolneZa.SDK.Web.References.Tests")>
