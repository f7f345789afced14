Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/MailTemplates.aspx (ASP.interface_base_mailtemplates_aspx): the controls its compiled class assigns.
    ''' </summary>
    Public Class MailTemplates
        Inherits SolneZa.SDK.Web.UI.Page

        Protected WithEvents MailTemplates1 As Web.Base.MailTemplates1

    End Class
End Namespace
