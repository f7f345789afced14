' Subclasses the ASP.NET HiddenField without adding or overriding any members.
Namespace UI
	Public Class HiddenField
		Inherits System.Web.UI.WebControls.HiddenField

	End Class
End Namespace
