''' <summary>
''' Code-behind of ~/Interface/GameHosting/UserControls/GameBukGetConfig.ascx (ASP.interface_gamehosting_usercontrols_gamebukgetconfig_ascx): the controls its compiled class assigns.
''' </summary>
Public Class GameBukGetConfig
    Inherits SolneZa.SDK.Web.UI.UserControl

    Protected WithEvents TabToolBar1 As SolneZa.SDK.Web.UI.UserControl
    Protected WithEvents CheckBoxEnable As SolneZa.SDK.Web.UI.CheckBox
    Protected WithEvents LabelPluginsPath As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxPluginsPath As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents LabelServerType As SolneZa.SDK.Web.UI.Label
    Protected WithEvents TextBoxServerType As SolneZa.SDK.Web.UI.TextBox
    Protected WithEvents PanelGeneralContainer As SolneZa.SDK.Web.UI.Panel
    Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


    Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ToolBarCommand.OnButtonClick(TabToolBar1, Sub(command) If command = "save" Then SaveBukGet())
        If Not IsPostBack AndAlso SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame() IsNot Nothing Then
            Dim config As SolneZa.GameHosting.SDK.Objects.GameBukGetConfig = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().BukGet
            CheckBoxEnable.Checked = config.Enabled
            TextBoxPluginsPath.Text = config.PluginsPath
            TextBoxServerType.Text = config.Server
        End If
    End Sub

    ''' <summary>Saves the selected game's plugin (BukGet) settings.</summary>
    Protected Sub SaveBukGet()
        Dim message As SolneZa.SDK.Web.UI.Message = ToolBarCommand.GetMessage(TabToolBar1)
        Try
            Dim config As SolneZa.GameHosting.SDK.Objects.GameBukGetConfig = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame().BukGet
            config.Enabled = CheckBoxEnable.Checked
            config.PluginsPath = TextBoxPluginsPath.Text
            config.Server = TextBoxServerType.Text
            config.Save()
            ToolBarCommand.ShowSdkMessage(message, Function() SolneZa.GameHosting.SDK.Resources.Objects.GameBukGetConfig.Message_Saved)
        Catch ex As Exception
            If message Is Nothing Then Throw
            message.ShowErrorMessage(ex)
        End Try
    End Sub

End Class
