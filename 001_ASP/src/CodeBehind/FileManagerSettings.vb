Imports SolneZa.SDK.Database

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/FileManager/FileManagerSettings.ascx (markup in 025):
    ''' the file manager's settings of a game (its File Manager tab), kept in the game's module settings
    ''' under <see cref="ConfigurationKey"/>, where the file manager (FileManager) reads them for the
    ''' game's services. A setting never saved leaves its action allowed.
    ''' </summary>
    Public Class FileManagerSettings
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents PanelFileManagerSettings As System.Web.UI.WebControls.Panel
        Protected WithEvents LabelEditableExtensions As System.Web.UI.WebControls.Label
        Protected WithEvents TextBoxEditExtensions As System.Web.UI.WebControls.TextBox
        Protected WithEvents LabelMaxEditableSize As System.Web.UI.WebControls.Label
        Protected WithEvents NumericTextBoxMaxEditableSize As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelDefaultFileName As System.Web.UI.WebControls.Label
        Protected WithEvents TextBoxDefaultFileName As System.Web.UI.WebControls.TextBox
        Protected WithEvents CheckBoxEnableDownloads As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxEnableUploads As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxEnableDecompression As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents CheckBoxEnableCompression As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents LabelMaxCompressSize As System.Web.UI.WebControls.Label
        Protected WithEvents NumericTextBoxMaxCompressSize As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents CheckBoxWriteBom As SolneZa.SDK.Web.UI.CheckBox

        ''' <summary>
        ''' The key of the game's file manager settings (the game's "FileManager" template, Game.FileManagerTemplate).
        ''' </summary>
        Public Const ConfigurationKey As String = "FileManager"

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim game As SolneZa.GameHosting.SDK.Objects.Game = SolneZa.GameHosting.SDK.Objects.Game.GetSelectedGame()
            If game IsNot Nothing Then LoadSettings(game.GetModuleSettings(ConfigurationKey))
        End Sub

        Protected Sub LoadSettings(settings As XmlField)
            TextBoxEditExtensions.Text = CStr(settings.GetValue("EditExtensions", String.Empty))
            NumericTextBoxMaxEditableSize.Value = CType(settings.GetValue("MaxEditableSize"), Double?)
            TextBoxDefaultFileName.Text = CStr(settings.GetValue("DefaultFileName", String.Empty))
            CheckBoxEnableDownloads.Checked = CBool(settings.GetValue("EnableDownloads", True))
            CheckBoxEnableUploads.Checked = CBool(settings.GetValue("EnableUploads", True))
            CheckBoxEnableDecompression.Checked = CBool(settings.GetValue("EnableDecompression", True))
            CheckBoxEnableCompression.Checked = CBool(settings.GetValue("EnableCompression", True))
            NumericTextBoxMaxCompressSize.Value = CDbl(settings.GetValue("MaxCompressSize", 0))
            CheckBoxWriteBom.Checked = CBool(settings.GetValue("WriteBom", False))
        End Sub

        ''' <summary>
        ''' Saves the settings with the game; the game details' Save hands on to this.
        ''' </summary>
        Public Sub SaveSettings(game As SolneZa.GameHosting.SDK.Objects.Game)
            Dim settings As XmlField = game.GetModuleSettings(ConfigurationKey)
            settings.SetValue("EditExtensions", TextBoxEditExtensions.Text.Trim())
            settings.SetValue("MaxEditableSize", NumericTextBoxMaxEditableSize.Value)
            settings.SetValue("DefaultFileName", TextBoxDefaultFileName.Text.Trim())
            settings.SetValue("EnableDownloads", CheckBoxEnableDownloads.Checked)
            settings.SetValue("EnableUploads", CheckBoxEnableUploads.Checked)
            settings.SetValue("EnableDecompression", CheckBoxEnableDecompression.Checked)
            settings.SetValue("EnableCompression", CheckBoxEnableCompression.Checked)
            settings.SetValue("MaxCompressSize", NumericTextBoxMaxCompressSize.IntegerValue)
            settings.SetValue("WriteBom", CheckBoxWriteBom.Checked)
            game.SaveModuleSettings(ConfigurationKey, settings)
        End Sub

    End Class
End Namespace
