Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/FileManager/FileManagerSettings.ascx (markup in 025):
    ''' the controls of its markup.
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

    End Class
End Namespace
