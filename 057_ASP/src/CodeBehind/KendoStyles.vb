''' <summary>
''' Code-behind of ~/Interface/Base/KendoStyles.aspx (ASP.interface_base_kendostyles_aspx): the controls its compiled class assigns.
''' </summary>
Public Class KendoStyles
    Inherits SolneZa.SDK.Web.UI.Page


End Class
