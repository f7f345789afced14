Imports SolneZa.SDK.Security

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/RemoteDbConnection.ascx (markup in 087): the
    ''' default remote database connection that the monitor hands to remote servers (221 Monitor:
    ''' the DbRemoteEnabled setting and the server, user, encrypted password, database and extra
    ''' parameters it reads under hidden names, kept here under the stand-in's texts).
    ''' </summary>
    Public Class RemoteDbConnection1
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents CheckBoxEnable As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents TextBoxServer As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxUser As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxDatabase As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TextBoxAdditionalParameters As SolneZa.SDK.Web.UI.TextBox

        ' The settings 221 Monitor reads: LocalStrings.GetString(n) of its stand-in gives "n".
        Public Const EnabledSetting As String = "DbRemoteEnabled"
        Public Const ServerSetting As String = "159429582"
        Public Const UserSetting As String = "159429612"
        Public Const PasswordSetting As String = "159429504"
        Public Const DatabaseSetting As String = "159429541"
        Public Const ParametersSetting As String = "159429262"

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
            TabToolBar1.ButtonDelete.Visible = False
            If Not IsPostBack Then LoadSettings()
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            If e.Item.Value <> "save" Then Return
            Page.Validate("DBConnection")
            If Not Page.IsValid Then Return
            Try
                SaveSettings()
                TabToolBar1.Message.ShowMessage(GetLocalResourceMessage("Message_Saved"))
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Protected Sub LoadSettings()
            CheckBoxEnable.Checked = CBool(SolneZa.SDK.Utility.GetDatabaseValue(EnabledSetting, CStr(False)))
            TextBoxServer.Text = SolneZa.SDK.Utility.GetDatabaseValue(ServerSetting, String.Empty)
            TextBoxUser.Text = SolneZa.SDK.Utility.GetDatabaseValue(UserSetting, String.Empty)
            TextBoxDatabase.Text = SolneZa.SDK.Utility.GetDatabaseValue(DatabaseSetting, String.Empty)
            TextBoxAdditionalParameters.Text = SolneZa.SDK.Utility.GetDatabaseValue(ParametersSetting, String.Empty)
        End Sub

        ''' <summary>
        ''' Stores the values shown; an empty password box keeps the stored password.
        ''' </summary>
        Protected Sub SaveSettings()
            SolneZa.SDK.Utility.SetDatabaseValue(EnabledSetting, CStr(CheckBoxEnable.Checked))
            SolneZa.SDK.Utility.SetDatabaseValue(ServerSetting, TextBoxServer.Text.Trim())
            SolneZa.SDK.Utility.SetDatabaseValue(UserSetting, TextBoxUser.Text.Trim())
            If TextBoxPassword.Text <> String.Empty Then SolneZa.SDK.Utility.SetDatabaseValue(PasswordSetting, Encryption.EncryptString128Bit(TextBoxPassword.Text))
            SolneZa.SDK.Utility.SetDatabaseValue(DatabaseSetting, TextBoxDatabase.Text.Trim())
            SolneZa.SDK.Utility.SetDatabaseValue(ParametersSetting, TextBoxAdditionalParameters.Text.Trim())
        End Sub

    End Class
End Namespace
