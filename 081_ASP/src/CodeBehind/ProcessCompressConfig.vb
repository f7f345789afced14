Imports SolneZa.SDK.Database

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/ProcessCompressConfig.ascx (ASP.interface_base_usercontrols_processcompressconfig_ascx): a compress step's settings,
    ''' handed to and from the task editor as the step's arguments.
    ''' </summary>
    Public Class ProcessCompressConfig
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents LabelUserControls As SolneZa.SDK.Web.UI.Label
        Protected WithEvents DropDownListSource As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelCustomFiles As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCustomFiles As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents TRSpecificFiles As System.Web.UI.HtmlControls.HtmlTableRow
        Protected WithEvents LabelSavePath As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxSavePath As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelCompressedFileName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxCompressedFileName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents DropDownListCompressionType As SolneZa.SDK.Web.UI.DropDownList
        Protected WithEvents LabelPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxDeleteOriginalFiles As SolneZa.SDK.Web.UI.CheckBox


        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                FillCompressionTypes()
                TRSpecificFiles.Visible = DropDownListSource.SelectedValue = "1"
            End If
        End Sub

        Private Sub DropDownListSource_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListSource.SelectedIndexChanged
            TRSpecificFiles.Visible = DropDownListSource.SelectedValue = "1"
        End Sub

        ''' <summary>
        ''' The archive types the SDK's CompressionTools writes.
        ''' </summary>
        Protected Sub FillCompressionTypes()
            If DropDownListCompressionType.Items.Count > 0 Then Return
            For Each extension As String In {".zip", ".gz", ".7z", ".tar"}
                DropDownListCompressionType.Items.Add(New ListItem(extension, extension))
            Next
        End Sub

        ''' <summary>
        ''' The step's arguments, read by the task scheduler's CompressFiles process (229).
        ''' </summary>
        Public Function GetArguments() As String
            Dim args As New XmlField()
            args.SetValue("CompressType", CInt(DropDownListSource.SelectedValue))
            args.SetValue("SourcePath", TextBoxCustomFiles.Text.Trim())
            args.SetValue("DestinationFolder", TextBoxSavePath.Text.Trim())
            args.SetValue("ArchiveName", TextBoxCompressedFileName.Text.Trim())
            args.SetValue("ArchivePassword", TextBoxPassword.Text)
            args.SetValue("ArchiveExtension", DropDownListCompressionType.SelectedValue)
            args.SetValue("DeleteSourceFiles", CheckBoxDeleteOriginalFiles.Checked)
            Return args.ToString()
        End Function

        Public Sub SetArguments(arguments As String)
            Dim args As New XmlField(arguments)
            FillCompressionTypes()
            DropDownListSource.SelectedValue = CStr(args.GetValue("CompressType", 0))
            TextBoxCustomFiles.Text = CStr(args.GetValue("SourcePath", String.Empty))
            TextBoxSavePath.Text = CStr(args.GetValue("DestinationFolder", String.Empty))
            TextBoxCompressedFileName.Text = CStr(args.GetValue("ArchiveName", String.Empty))
            TextBoxPassword.Text = CStr(args.GetValue("ArchivePassword", String.Empty))
            DropDownListCompressionType.SelectedValue = CStr(args.GetValue("ArchiveExtension", ".zip"))
            CheckBoxDeleteOriginalFiles.Checked = CBool(args.GetValue("DeleteSourceFiles", False))
            TRSpecificFiles.Visible = DropDownListSource.SelectedValue = "1"
        End Sub

    End Class
End Namespace
