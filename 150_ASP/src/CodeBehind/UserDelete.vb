Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/UserDelete.ascx (ASP.interface_base_usercontrols_userdelete_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class UserDelete
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabUserInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripDeleteUser As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents LabelUserId As SolneZa.SDK.Web.UI.Label
        Protected WithEvents LabelUserIdDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderSummary As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents LabelServices As SolneZa.SDK.Web.UI.Label
        Protected WithEvents PlaceHolderServicesHeader As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents RepeaterServices As System.Web.UI.WebControls.Repeater
        Protected WithEvents PageViewDeleteUserSummary As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageDeleteUser As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
