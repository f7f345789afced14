Namespace Web.Support

    ''' <summary>
    ''' Code-behind of ~/Interface/Support/UserControls/SubUserDetails.ascx (ASP.interface_support_usercontrols_subuserdetails_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class SubUserDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents CheckBoxViewSupportTickets As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxCreateSupportTickets As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
