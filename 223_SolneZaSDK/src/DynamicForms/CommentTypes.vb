' Comment styles as bit flags; each style has its own bit, so DoubleSlash Or HashTag is 9, and
' None is zero.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SolneZa.Interfaces.DynamicForms
Imports SolneZa.Interfaces.Security
Imports SolneZa.SDK.Misc
Imports SolneZa.SDK.Objects

Namespace DynamicForms
    <Flags()>
    Public Enum CommentTypes
        None = 0
        DoubleSlash = 1
        Xml = 2
        [Rem] = 4
        HashTag = 8
    End Enum
End Namespace
