Namespace Security

#Region "Credentials"

    ''' <summary>
    ''' Store other users credentials
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()>
    Public Class Credentials

        Public User As String
        Public Password As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal user As String, ByVal password As String)
            Me.User = user
            Me.Password = password
        End Sub

        ''' <summary>
        ''' Runs a program as this user (Windows: with the user's logon; elsewhere through sudo -u),
        ''' waits for it and returns its exit code.
        ''' </summary>
        Public Function RunScriptAsUser(ByVal fileName As String, ByVal workingDirectory As String, ByVal arguments As String) As Integer
            Dim info As ProcessStartInfo
            If Misc.Server.GetCurrentOperatingSystem() = Objects.OperatingSystem.Windows Then
                info = New ProcessStartInfo(fileName, arguments) With {.UserName = User, .LoadUserProfile = True}
                info.Password = New System.Security.SecureString()
                For Each c As Char In If(Password, String.Empty)
                    info.Password.AppendChar(c)
                Next
            Else
                info = New ProcessStartInfo("sudo", $"-u {User} ""{fileName}"" {arguments}")
            End If
            info.WorkingDirectory = workingDirectory
            info.UseShellExecute = False
            Using scriptProcess As Process = Process.Start(info)
                scriptProcess.WaitForExit()
                Return scriptProcess.ExitCode
            End Using
        End Function

    End Class

#End Region

End Namespace
