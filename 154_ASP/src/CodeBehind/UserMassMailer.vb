Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserMassMailer.ascx (ASP.interface_base_usercontrols_usermassmailer_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class UserMassMailer
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelUserStatus As SolneZa.SDK.Web.UI.Label
        Protected WithEvents ListBoxUserStatus As SolneZa.SDK.Web.UI.ListBox
        Protected WithEvents LabelUserRole As SolneZa.SDK.Web.UI.Label
        Protected WithEvents ListBoxUserRole As SolneZa.SDK.Web.UI.ListBox

    End Class
End Namespace
