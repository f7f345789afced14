Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ChangePassword.ascx (markup in 006): the signed-in
    ''' user changes the password (the current one checked, the new one under the SDK's password rules)
    ''' and turns two-step verification on (confirmed with a token of the shown key) or off.
    ''' </summary>
    Public Class ChangePassword1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents RadTabStripChangePasswordDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabChangePasswordInfo As Telerik.Web.UI.RadTab
        Protected WithEvents TabTwoStep As Telerik.Web.UI.RadTab
        Protected WithEvents RadMultiPageChangePasswordDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PageViewChangePasswordInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents PanelChangePassword As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents TextBoxCurrentPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorCurrentPassword As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TextBoxNewPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorNewPassword As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents TextBoxVerifyPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorVerifyPassword As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents CompareValidatorVerifyPassword As SolneZa.SDK.Web.UI.CompareValidator
        Protected WithEvents PageViewChangeTwoStepVerification As Telerik.Web.UI.RadPageView
        Protected WithEvents TabToolBar2 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents PanelTwoStep As SolneZa.SDK.Web.UI.Panel
        Protected WithEvents CheckBoxEnableTwoStep As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PlaceHolderAuthenticationKey As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents CheckBoxEnableTwoStepFtp As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxTwoStepFtpSkipIfKnown As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelKeyDisplay As SolneZa.SDK.Web.UI.Label
        Protected WithEvents ImageBarcode As SolneZa.SDK.Web.UI.Image
        Protected WithEvents TextBoxVerifyToken As SolneZa.SDK.Web.UI.TextBox

        Private Const Base32Alphabet As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ234567"

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf PasswordToolBarButtonClick
            AddHandler TabToolBar2.ToolBar.ButtonClick, AddressOf TwoStepToolBarButtonClick
            For Each toolBar As TabToolBar In {TabToolBar1, TabToolBar2}
                If toolBar.ButtonDelete IsNot Nothing Then toolBar.ButtonDelete.Visible = False
            Next
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim current As User = User.GetCurrentUser()
            If current Is Nothing Then
                PanelContainer.Enabled = False
                Return
            End If
            CheckBoxEnableTwoStep.Checked = current.RequiresTwoStepVerification
            CheckBoxEnableTwoStepFtp.Checked = current.FtpRequiresTwoStepVerification
            CheckBoxTwoStepFtpSkipIfKnown.Checked = current.FtpSkipTwoStepVerificationIfKnownIp
            ShowKey(current, current.TwoStepVerificationSecret)
        End Sub

        Private Sub CheckBoxEnableTwoStep_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxEnableTwoStep.CheckedChanged
            ShowKey(User.GetCurrentUser(), LabelKeyDisplay.Text)
        End Sub

        ''' <summary>
        ''' Shows the key (a new random one where the user has none) and its QR code while two-step is checked.
        ''' </summary>
        Private Sub ShowKey(current As User, secret As String)
            PlaceHolderAuthenticationKey.Visible = CheckBoxEnableTwoStep.Checked
            If Not CheckBoxEnableTwoStep.Checked Then Return
            If String.IsNullOrEmpty(secret) Then secret = NewSecret()
            LabelKeyDisplay.Text = secret
            Dim uri As String = "otpauth://totp/" & System.Uri.EscapeDataString(current.UserName) & "?secret=" & secret
            Dim svg As String = Global.Net.Codecrete.QrCodeGenerator.QrCode.EncodeText(uri, Global.Net.Codecrete.QrCodeGenerator.QrCode.Ecc.Medium).ToSvgString(4)
            ImageBarcode.ImageUrl = "data:image/svg+xml;base64," & Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(svg))
        End Sub

        ''' <summary>A random base 32 key of 16 characters, as authenticator programs take it.</summary>
        Private Shared Function NewSecret() As String
            Dim bytes(15) As Byte
            Using random As New System.Security.Cryptography.RNGCryptoServiceProvider()
                random.GetBytes(bytes)
            End Using
            Return New String(bytes.Select(Function(b) Base32Alphabet(b Mod 32)).ToArray())
        End Function

        Private Sub PasswordToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Page.Validate("ChangePassword")
            If Page.IsValid Then ChangePassword(TextBoxCurrentPassword.Text, TextBoxNewPassword.Text)
        End Sub

        ''' <summary>
        ''' Sets the new password where the current one is right; the SDK refuses one its rules refuse.
        ''' </summary>
        Protected Function ChangePassword(currentPassword As String, newPassword As String) As Boolean
            Try
                Dim current As User = User.GetCurrentUser()
                If current Is Nothing OrElse Not current.ComparePassword(currentPassword) Then
                    TabToolBar1.Message.ShowWarningMessage(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                    Return False
                End If
                If Not current.SetPassword(newPassword) Then
                    TabToolBar1.Message.ShowWarningMessage(SolneZa.SDK.Resources.Objects.User.Message_SaveError)
                    Return False
                End If
                TabToolBar1.Message.ShowMessage(SolneZa.SDK.Resources.Objects.User.Message_SavedSelf)
                Return True
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex.Message, ex)
                Return False
            End Try
        End Function

        Private Sub TwoStepToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Try
                Dim current As User = User.GetCurrentUser()
                If CheckBoxEnableTwoStep.Checked Then
                    ' The key is taken only once a token of it shows the user's program has it.
                    If Not SolneZa.Helper.TwoFactor.TimeBasedOneTimePassword.IsValid(LabelKeyDisplay.Text, TextBoxVerifyToken.Text.Trim(), 1) Then
                        TabToolBar2.Message.ShowWarningMessage(SolneZa.SDK.Resources.GlobalMessages.Message_AccessDenied)
                        Return
                    End If
                    current.TwoStepVerificationSecret = LabelKeyDisplay.Text
                    current.FtpRequiresTwoStepVerification = CheckBoxEnableTwoStepFtp.Checked
                    current.FtpSkipTwoStepVerificationIfKnownIp = CheckBoxTwoStepFtpSkipIfKnown.Checked
                End If
                current.RequiresTwoStepVerification = CheckBoxEnableTwoStep.Checked
                current.Save()
                TabToolBar2.Message.ShowMessage(If(CheckBoxEnableTwoStep.Checked, SolneZa.SDK.Resources.Objects.User.Message_SavedSelf, SolneZa.SDK.Resources.Objects.User.Message_TwoStepDisabled))
            Catch ex As Exception
                TabToolBar2.Message.ShowErrorMessage(ex.Message, ex)
            End Try
        End Sub

    End Class
End Namespace
