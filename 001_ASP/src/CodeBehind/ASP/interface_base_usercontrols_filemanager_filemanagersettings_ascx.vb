Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/FileManager/FileManagerSettings.ascx (absent from the source; no markup): the control with its
    ''' virtual path, so that pages can create it and the precompiled site can map the path.
    ''' </summary>
    Public Class interface_base_usercontrols_filemanager_filemanagersettings_ascx
        Inherits Global.Web.Base.FileManagerSettings

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/FileManager/FileManagerSettings.ascx"
        End Sub

    End Class
End Namespace
