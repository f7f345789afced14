Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ViewNotificationPopUp.ascx (ASP.interface_base_usercontrols_viewnotificationpopup_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class ViewNotificationPopUp1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents PlaceHolderMessage As SolneZa.SDK.Web.UI.PlaceHolder

    End Class
End Namespace
