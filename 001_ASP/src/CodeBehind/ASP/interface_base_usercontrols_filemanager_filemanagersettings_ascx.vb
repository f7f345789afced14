Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/FileManager/FileManagerSettings.ascx (absent from
    ''' the source), built from its markup (025): the editable extensions and size, default file name,
    ''' downloads, uploads, extract, compression and its size, and the byte order mark.
    ''' </summary>
    Public Class interface_base_usercontrols_filemanager_filemanagersettings_ascx
        Inherits Global.Web.Base.FileManagerSettings

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/FileManager/FileManagerSettings.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            PanelFileManagerSettings = New Global.System.Web.UI.WebControls.Panel() With {.ID = "PanelFileManagerSettings"}
            LabelEditableExtensions = New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelEditableExtensions", .EnableViewState = False, .SkinID = "Label", .Text = "Editable Extensions:"}
            TextBoxEditExtensions = New Global.System.Web.UI.WebControls.TextBox() With {.ID = "TextBoxEditExtensions", .SkinID = "TextBox", .ToolTip = "Enter the extensions that can be edited with the text editor. You can specify more than one extension by separating with ';'. For example *.log;*.txt"}
            LabelMaxEditableSize = New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelMaxEditableSize", .EnableViewState = False, .SkinID = "Label", .Text = "Max Editable Size:"}
            NumericTextBoxMaxEditableSize = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxEditableSize", .SkinID = "NumericTextBoxUInt", .MinValue = 10, .ToolTip = "The maximum file size in <b>KB</b> that can be edited. Set to 0 to disable editing."}
            NumericTextBoxMaxEditableSize.NumberFormat.AllowRounding = True
            LabelDefaultFileName = New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelDefaultFileName", .EnableViewState = False, .SkinID = "Label", .Text = "Default File Name:"}
            TextBoxDefaultFileName = New Global.System.Web.UI.WebControls.TextBox() With {.ID = "TextBoxDefaultFileName", .SkinID = "TextBox", .ToolTip = "The default file name shown when the user clicks on the 'New File' button."}
            CheckBoxEnableDownloads = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableDownloads", .SkinID = "CheckBox", .Text = "Enable downloads"}
            CheckBoxEnableUploads = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableUploads", .SkinID = "CheckBox", .Text = "Enable uploads"}
            CheckBoxEnableDecompression = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableDecompression", .SkinID = "CheckBox", .Text = "Enable extract of compressed files"}
            CheckBoxEnableCompression = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxEnableCompression", .SkinID = "CheckBox", .Text = "Enable zip compression"}
            LabelMaxCompressSize = New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelMaxCompressSize", .EnableViewState = False, .SkinID = "Label", .Text = "Max Compressed Size:"}
            NumericTextBoxMaxCompressSize = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxMaxCompressSize", .EmptyMessage = "0", .MinValue = 0, .MaxValue = 2088960, .ToolTip = "The total allowed size in <b>KB</b> of the files that will be compressed into a single zip file. Set to 0 to have no limit."}
            NumericTextBoxMaxCompressSize.NumberFormat.DecimalDigits = 0
            CheckBoxWriteBom = New Global.SolneZa.SDK.Web.UI.CheckBox() With {.ID = "CheckBoxWriteBom", .SkinID = "CheckBox", .Text = "Write text file's byte order mark (BOM)"}
            Const row As String = " </td> </tr> <tr> <td class=""FieldName""> "
            Const value As String = " </td> <td class=""FieldValue""> "
            AddParsed(PanelFileManagerSettings,
                " <table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""Table""> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> <tr> <td class=""FieldName""> ",
                LabelEditableExtensions, value, TextBoxEditExtensions, row, LabelMaxEditableSize, value, NumericTextBoxMaxEditableSize,
                row, LabelDefaultFileName, value, TextBoxDefaultFileName, row, value, CheckBoxEnableDownloads, row, value, CheckBoxEnableUploads,
                row, value, CheckBoxEnableDecompression, row, value, CheckBoxEnableCompression, row, LabelMaxCompressSize, value,
                NumericTextBoxMaxCompressSize, row, value, CheckBoxWriteBom,
                " </td> </tr> <tr> <td class=""SolneZa_VerticalSpacer"" colspan=""2""> </td> </tr> </table> ")
            AddParsed(Me, PanelFileManagerSettings)
        End Sub

    End Class
End Namespace
