Namespace Web.SolneZaFtp

    ''' <summary>
    ''' Code-behind of ~/Interface/SolneZaFtp/UserControls/UserDetails.ascx (ASP.interface_solnezaftp_usercontrols_userdetails_ascx): the controls its compiled class assigns.
    ''' </summary>
    Public Class UserDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabCustomVirtualDirectories As Telerik.Web.UI.RadTab
        Protected WithEvents TabFtpSettings As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripFileSystemPermissions As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As Web.Base.TabToolBar
        Protected WithEvents VirtualFileSystem1 As Web.Base.VirtualFileSystem
        Protected WithEvents PageViewCustomVirtualDirectories As Telerik.Web.UI.RadPageView
        Protected WithEvents PageViewFtpSettings As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageFileSystemPermissions As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel

    End Class
End Namespace
