Imports SolneZa.SDK.Database

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ProcessBackupConfig.ascx (markup in 078): a database
    ''' backup step's settings, handed to and from the task editor as the step's arguments.
    ''' </summary>
    Public Class ProcessBackupConfig
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected TextBoxSavePath As System.Web.UI.WebControls.TextBox
        Protected TextBoxSaveFileName As System.Web.UI.WebControls.TextBox
        Protected CheckBoxIncludeStats As System.Web.UI.WebControls.CheckBox
        Protected CheckBoxDeleteBackups As System.Web.UI.WebControls.CheckBox
        Protected NumericTextBoxDeleteDays As SolneZa.SDK.Web.UI.NumericTextBox

        ''' <summary>
        ''' The step's arguments, read by the task scheduler's PerformDatabaseBackup process (229).
        ''' </summary>
        Public Function GetArguments() As String
            Dim args As New XmlField()
            args.SetValue("BackupFolder", TextBoxSavePath.Text.Trim())
            args.SetValue("BackupFileName", TextBoxSaveFileName.Text.Trim())
            args.SetValue("IncludeStats", CheckBoxIncludeStats.Checked)
            args.SetValue("PurgeOldBackups", CheckBoxDeleteBackups.Checked)
            args.SetValue("PurgeFilesOlderThan", CInt(NumericTextBoxDeleteDays.Value.GetValueOrDefault()))
            Return args.ToString()
        End Function

        Public Sub SetArguments(arguments As String)
            Dim args As New XmlField(arguments)
            TextBoxSavePath.Text = CStr(args.GetValue("BackupFolder", String.Empty))
            TextBoxSaveFileName.Text = CStr(args.GetValue("BackupFileName", String.Empty))
            CheckBoxIncludeStats.Checked = CBool(args.GetValue("IncludeStats", False))
            CheckBoxDeleteBackups.Checked = CBool(args.GetValue("PurgeOldBackups", False))
            NumericTextBoxDeleteDays.Value = CInt(args.GetValue("PurgeFilesOlderThan", 30))
        End Sub

    End Class
End Namespace
