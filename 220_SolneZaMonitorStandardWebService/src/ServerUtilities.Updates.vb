''' <summary>
''' Names the update methods of ServerUtilities use: the database settings that record an offered
''' release, the marker of a running update, the download folder and the product asked for.
''' </summary>
Partial Public Class ServerUtilities

    Private Const CheckForUpdateReleaseIdSettingName As String = "CheckForUpdateReleaseId"
    Private Const CheckForUpdateReleaseNotesIdSettingName As String = "CheckForUpdateReleaseNotesId"
    Private Const UpdateReleaseNotesIdSettingName As String = "UpdateReleaseNotesId"
    Private Const AltUpdateFileUrlSettingName As String = "AltUpdateFileUrl"
    Private Const InProgressFile As String = "~/update.inprogress"
    Private Const DefaultTempFolderName As String = "MonitorUpdate"
    Private Const UpdateProduct As String = "Standard"

    ''' <summary>Defaults read back when a setting holds no value.</summary>
    Private NotInheritable Class NullValue
        Public Const [Integer] As String = "0"
    End Class

End Class
