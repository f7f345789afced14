Imports System.Runtime.CompilerServices

<Assembly: InternalsVisibleTo("SolneZa.Helper.Tests")>
