Imports SolneZa.SDK.Objects

Namespace Web.Base

    ''' <summary>
    ''' Code-behind of ~/Interface/Base/UserControls/DatacenterDetails.ascx (markup in 012): shows the
    ''' datacenter the query string names (a new one without), saves it on the tool bar's Save and
    ''' deletes it on Delete.
    ''' </summary>
    Public Class DatacenterDetails
        Inherits SolneZa.SDK.Web.UI.UserControl

        Protected TabToolBar1 As Web.Base.TabToolBar
        Protected TextBoxName As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxLocation As SolneZa.SDK.Web.UI.TextBox
        Protected CheckBoxLoadFoldersFromMaster As SolneZa.SDK.Web.UI.CheckBox
        Protected TextBoxMySqlPluginServer As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxMySqlPluginRoot As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxMySqlPluginPassword As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxPluginPhpMyAdmin As SolneZa.SDK.Web.UI.TextBox
        Protected CheckBoxRemoteDbEnable As SolneZa.SDK.Web.UI.CheckBox
        Protected RadioButtonCluster As SolneZa.SDK.Web.UI.RadioButton
        Protected RadioButtonReplication As SolneZa.SDK.Web.UI.RadioButton
        Protected TextBoxRemoteDbServer As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxRemoteDbUser As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxRemoteDbPassword As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxRemoteDbDatabase As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxRemoteDbAdditionalParameters As SolneZa.SDK.Web.UI.TextBox
        Protected TextBoxCustomField1, TextBoxCustomField2, TextBoxCustomField3, TextBoxCustomField4, TextBoxCustomField5,
                  TextBoxCustomField6, TextBoxCustomField7, TextBoxCustomField8, TextBoxCustomField9, TextBoxCustomField10,
                  TextBoxCustomField11, TextBoxCustomField12, TextBoxCustomField13, TextBoxCustomField14, TextBoxCustomField15 As SolneZa.SDK.Web.UI.TextBox

        Private _selectedDatacenter As Datacenter

        ''' <summary>
        ''' The datacenter the query string names (datacenterId), or a new one when it names none.
        ''' </summary>
        Public Property SelectedDatacenter As Datacenter
            Get
                If _selectedDatacenter Is Nothing Then
                    _selectedDatacenter = Datacenter.GetSelectedDatacenter()
                    If _selectedDatacenter Is Nothing Then _selectedDatacenter = New Datacenter()
                End If
                Return _selectedDatacenter
            End Get
            Set(value As Datacenter)
                _selectedDatacenter = value
            End Set
        End Property

        Protected Overrides Sub OnInit(e As EventArgs)
            MyBase.OnInit(e)
            AddHandler TabToolBar1.ToolBar.ButtonClick, AddressOf ToolBarButtonClick
        End Sub

        Private Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
            If Not IsPostBack Then LoadDatacenter(SelectedDatacenter)
        End Sub

        Private Sub ToolBarButtonClick(sender As Object, e As Telerik.Web.UI.RadToolBarEventArgs)
            Try
                Select Case e.Item.Value
                    Case "save"
                        Page.Validate("Datacenter")
                        If Not Page.IsValid Then Return
                        ApplyDatacenter(SelectedDatacenter)
                        If SelectedDatacenter.DatacenterId < 1 Then SelectedDatacenter.GenerateKey()
                        SelectedDatacenter.Save()
                    Case "delete"
                        SelectedDatacenter.Delete()
                End Select
            Catch ex As Exception
                TabToolBar1.Message.ShowErrorMessage(ex)
            End Try
        End Sub

        Protected Sub LoadDatacenter(dc As Datacenter)
            TextBoxName.Text = dc.Name
            TextBoxLocation.Text = dc.Location
            CheckBoxLoadFoldersFromMaster.Checked = dc.LoafFtpFoldersFromMaster
            TextBoxMySqlPluginServer.Text = dc.MySqlPluginIp
            TextBoxMySqlPluginRoot.Text = dc.MySqlPluginRoot
            TextBoxPluginPhpMyAdmin.Text = dc.MySqlPluginPhpMyAdmin
            CheckBoxRemoteDbEnable.Checked = dc.EnableRemoteDb
            RadioButtonReplication.Checked = dc.RemoteDbAsReplication
            RadioButtonCluster.Checked = Not dc.RemoteDbAsReplication
            TextBoxRemoteDbServer.Text = dc.RemoteDbServer
            TextBoxRemoteDbUser.Text = dc.RemoteDbUser
            TextBoxRemoteDbDatabase.Text = dc.RemoteDb
            TextBoxRemoteDbAdditionalParameters.Text = dc.RemoteDbParameters
            For i As Integer = 1 To 15
                CustomFieldBox(i).Text = CStr(CallByName(dc, "CustomField" & i, CallType.Get))
            Next
        End Sub

        ''' <summary>
        ''' Copies the values shown into the datacenter; empty password boxes keep the stored passwords.
        ''' </summary>
        Protected Sub ApplyDatacenter(dc As Datacenter)
            dc.Name = TextBoxName.Text.Trim()
            dc.Location = TextBoxLocation.Text.Trim()
            dc.LoafFtpFoldersFromMaster = CheckBoxLoadFoldersFromMaster.Checked
            dc.MySqlPluginIp = TextBoxMySqlPluginServer.Text.Trim()
            dc.MySqlPluginRoot = TextBoxMySqlPluginRoot.Text.Trim()
            If TextBoxMySqlPluginPassword.Text <> String.Empty Then dc.MySqlPluginPassword = TextBoxMySqlPluginPassword.Text
            dc.MySqlPluginPhpMyAdmin = TextBoxPluginPhpMyAdmin.Text.Trim()
            dc.EnableRemoteDb = CheckBoxRemoteDbEnable.Checked
            dc.RemoteDbAsReplication = RadioButtonReplication.Checked
            dc.RemoteDbServer = TextBoxRemoteDbServer.Text.Trim()
            dc.RemoteDbUser = TextBoxRemoteDbUser.Text.Trim()
            If TextBoxRemoteDbPassword.Text <> String.Empty Then dc.RemoteDbPassword = TextBoxRemoteDbPassword.Text
            dc.RemoteDb = TextBoxRemoteDbDatabase.Text.Trim()
            dc.RemoteDbParameters = TextBoxRemoteDbAdditionalParameters.Text.Trim()
            For i As Integer = 1 To 15
                CallByName(dc, "CustomField" & i, CallType.Let, CustomFieldBox(i).Text)
            Next
        End Sub

        Private Function CustomFieldBox(index As Integer) As SolneZa.SDK.Web.UI.TextBox
            Return {TextBoxCustomField1, TextBoxCustomField2, TextBoxCustomField3, TextBoxCustomField4, TextBoxCustomField5,
                    TextBoxCustomField6, TextBoxCustomField7, TextBoxCustomField8, TextBoxCustomField9, TextBoxCustomField10,
                    TextBoxCustomField11, TextBoxCustomField12, TextBoxCustomField13, TextBoxCustomField14, TextBoxCustomField15}(index - 1)
        End Function

    End Class
End Namespace
