' Declares an empty, non-inheritable Page subclass visible only within this assembly.
Imports System.Web.UI

Namespace UI

    Friend NotInheritable Class PageHolder
        Inherits System.Web.UI.Page

    End Class

End Namespace
