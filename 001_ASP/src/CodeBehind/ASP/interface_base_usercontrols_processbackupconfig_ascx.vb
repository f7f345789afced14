Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' Compiled class of ~/Interface/Base/UserControls/ProcessBackupConfig.ascx (absent from the
    ''' source), built from its markup (078): the backup folder and file name, the statistics and purge
    ''' flags and the purge age.
    ''' </summary>
    Public Class interface_base_usercontrols_processbackupconfig_ascx
        Inherits Global.Web.Base.ProcessBackupConfig

        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Interface/Base/UserControls/ProcessBackupConfig.ascx"
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim labelSavePath As New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelSavePath", .EnableViewState = False, .SkinID = "Label", .Text = "Save Path:"}
            TextBoxSavePath = New Global.System.Web.UI.WebControls.TextBox() With {.ID = "TextBoxSavePath", .SkinID = "TextBox", .ToolTip = "Specify the path where the database backup will be saved. Leave blank to save to the SolneZa Temp folder."}
            Dim labelSaveFileName As New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelSaveFileName", .EnableViewState = False, .SkinID = "Label", .Text = "Save Filename:"}
            TextBoxSaveFileName = New Global.System.Web.UI.WebControls.TextBox() With {.ID = "TextBoxSaveFileName", .SkinID = "TextBox", .ToolTip = "Specify the name of the database backup file. Leave blank to autogenerate based on the current date."}
            CheckBoxIncludeStats = New Global.System.Web.UI.WebControls.CheckBox() With {.ID = "CheckBoxIncludeStats", .SkinID = "CheckBox", .Text = "Backup statistical data", .ToolTip = "Specify if you want to backup statistical data. This will increase the time it takes to create the backup."}
            CheckBoxDeleteBackups = New Global.System.Web.UI.WebControls.CheckBox() With {.ID = "CheckBoxDeleteBackups", .SkinID = "CheckBox", .Text = "Delete previous backups"}
            Dim labelDeleteBackups As New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelDeleteBackups", .EnableViewState = False, .SkinID = "Label", .Text = "Older than:"}
            NumericTextBoxDeleteDays = New Global.SolneZa.SDK.Web.UI.NumericTextBox() With {.ID = "NumericTextBoxDeleteDays", .SkinID = "NumericTextBoxUInt", .Value = 30}
            Dim labelDeleteDays As New Global.System.Web.UI.WebControls.Label() With {.ID = "LabelDeleteDays", .SkinID = "Label", .Text = "Days", .EnableViewState = False}
            AddParsed(Me, " <tr> <td class=""FieldName"">", labelSavePath, "</td> <td class=""FieldValue""> ", TextBoxSavePath,
                " </td> </tr> <tr> <td class=""FieldName"">", labelSaveFileName, "</td> <td class=""FieldValue""> ", TextBoxSaveFileName,
                " </td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue"">", CheckBoxIncludeStats,
                "</td> </tr> <tr> <td class=""FieldName""></td> <td class=""FieldValue"">", CheckBoxDeleteBackups, "</td> </tr> <tr> <td class=""FieldName"">",
                labelDeleteBackups, "</td> <td class=""FieldValue NoWrap""> ", NumericTextBoxDeleteDays, "&nbsp; ", labelDeleteDays, " </td> </tr> ")
        End Sub

    End Class
End Namespace
