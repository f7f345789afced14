Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/FileServerDetails.ascx (ASP.interface_base_usercontrols_fileserverdetails_ascx): shows the file server the
    ''' query string names (a new one without), saves it on Save and deletes it on Delete.
    ''' </summary>
    Public Class FileServerDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected WithEvents TabFileServerInfo As Telerik.Web.UI.RadTab
        Protected WithEvents RadTabStripFileServerDetails As Telerik.Web.UI.RadTabStrip
        Protected WithEvents TabToolBar1 As ASP.interface_base_usercontrols_tabtoolbar_ascx
        Protected WithEvents LabelName As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxName As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorName As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFtpIp As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFtpIp As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents RequiredFieldValidatorFtpIp As SolneZa.SDK.Web.UI.RequiredFieldValidator
        Protected WithEvents LabelFtpPort As SolneZa.SDK.Web.UI.Label
        Protected WithEvents NumericTextBoxFtpPort As SolneZa.SDK.Web.UI.NumericTextBox
        Protected WithEvents LabelFtpUser As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFtpUser As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents LabelFtpPassword As SolneZa.SDK.Web.UI.Label
        Protected WithEvents TextBoxFtpPassword As SolneZa.SDK.Web.UI.TextBox
        Protected WithEvents CheckBoxCaseSensitive As SolneZa.SDK.Web.UI.CheckBox
        Protected WithEvents PlaceHolderUserControls As SolneZa.SDK.Web.UI.PlaceHolder
        Protected WithEvents RecordInformation1 As ASP.interface_base_usercontrols_recordinformation_ascx
        Protected WithEvents PageViewFileServerInformation As Telerik.Web.UI.RadPageView
        Protected WithEvents RadMultiPageFileServerDetails As Telerik.Web.UI.RadMultiPage
        Protected WithEvents PanelContainer As SolneZa.SDK.Web.UI.Panel


        Private _selectedFileServer As FileServer

        ''' <summary>
        ''' The file server the query string names (fileserverid), or a new one when it names none.
        ''' </summary>
        Public Property SelectedFileServer As FileServer
            Get
                If _selectedFileServer Is Nothing Then
                    _selectedFileServer = FileServer.GetSelectedFileServer()
                    If _selectedFileServer Is Nothing Then _selectedFileServer = New FileServer()
                End If
                Return _selectedFileServer
            End Get
            Set(value As FileServer)
                _selectedFileServer = value
            End Set
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then LoadFileServer(SelectedFileServer)
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            Select Case e.Item.Value
                Case "save"
                    Page.Validate()
                    If Page.IsValid Then SaveFileServer()
                Case "delete"
                    DeleteFileServer()
            End Select
        End Sub

        Protected Sub LoadFileServer(fs As FileServer)
            TextBoxName.Text = fs.Name
            TextBoxFtpIp.Text = fs.FtpIpAddress
            NumericTextBoxFtpPort.Value = fs.FtpPort
            TextBoxFtpUser.Text = fs.FtpUser
            CheckBoxCaseSensitive.Checked = fs.CaseSensitive
        End Sub

        ''' <summary>
        ''' Saves the values shown to the selected file server; an empty password keeps the stored one.
        ''' </summary>
        Protected Function SaveFileServer() As Boolean
            Dim fs As FileServer = SelectedFileServer
            Try
                fs.Name = TextBoxName.Text.Trim()
                fs.FtpIpAddress = TextBoxFtpIp.Text.Trim()
                fs.FtpPort = CInt(NumericTextBoxFtpPort.Value.GetValueOrDefault())
                fs.FtpUser = TextBoxFtpUser.Text.Trim()
                If TextBoxFtpPassword.Text <> String.Empty Then fs.FtpPassword = TextBoxFtpPassword.Text
                fs.CaseSensitive = CheckBoxCaseSensitive.Checked
                If fs.FileServerId < 1 Then fs.GenerateKey()
                fs.Save()
                If Not DynamicControlCallback(New SolneZa.SDK.Web.UI.DynamicControlCallbackArgs("Save", fs)) Then Return False
                If TabToolBar1 IsNot Nothing Then TabToolBar1.Message.ShowMessage(SolneZa.SDK.Resources.Objects.FileServer.Message_Saved)
                Return True
            Catch ex As Exception
                If TabToolBar1 IsNot Nothing Then TabToolBar1.Message.ShowErrorMessage(ex)
                Return False
            End Try
        End Function

        Protected Function DeleteFileServer() As Boolean
            Try
                SelectedFileServer.Delete()
                Return True
            Catch ex As Exception
                If TabToolBar1 IsNot Nothing Then TabToolBar1.Message.ShowErrorMessage(ex)
                Return False
            End Try
        End Function

    End Class
End Namespace
