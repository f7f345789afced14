Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_fileserverdetails_ascx
    Inherits Global.Web.GameHosting.FileServerDetails

    Private Shared _initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/FileServerDetails.ascx"
        If Not _initialized Then
            _initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTableStartLiteral() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">" & vbCrLf & "        </td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlCheckBoxEnableGameDownload() As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim checkBox As New Global.SolneZa.SDK.Web.UI.CheckBox()
        Me.CheckBoxEnableGameDownload = checkBox
        checkBox.SkinID = "CheckBox"
        checkBox.ApplyStyleSheetSkin(Me.Page)
        checkBox.ID = "CheckBoxEnableGameDownload"
        checkBox.ToolTip = "Enable game downloads on this server. Compress the files for better performance."
        checkBox.Text = "Enable game downloads"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildPathLabelCellStartLiteral() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlLabelPathToGameFiles() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelPathToGameFiles = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelPathToGameFiles"
        label.EnableViewState = False
        label.Text = "Path to Game Files:"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildPathTextBoxCellStartLiteral() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">" & vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlTextBoxPathToGameFiles() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxPathToGameFiles = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxPathToGameFiles"
        textBox.Text = "/Games"
        textBox.ToolTip = "Specify the path where the game files are located."
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildTableEndLiteral() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function BuildControlPanelGameDownloadDetails() As Global.SolneZa.SDK.Web.UI.Panel
        Dim panel As New Global.SolneZa.SDK.Web.UI.Panel()
        Me.PanelGameDownloadDetails = panel
        panel.SkinID = "Panel"
        panel.ApplyStyleSheetSkin(Me.Page)
        panel.ID = "PanelGameDownloadDetails"
        Dim tableStart As System.Web.UI.LiteralControl = BuildTableStartLiteral()
        Dim checkBox As Global.SolneZa.SDK.Web.UI.CheckBox
        Dim labelCellStart As System.Web.UI.LiteralControl
        Dim label As Global.SolneZa.SDK.Web.UI.Label
        Dim textBoxCellStart As System.Web.UI.LiteralControl
        Dim textBox As Global.SolneZa.SDK.Web.UI.TextBox
        Dim tableEnd As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(tableStart)
        checkBox = BuildControlCheckBoxEnableGameDownload()
        parser.AddParsedSubObject(checkBox)
        labelCellStart = BuildPathLabelCellStartLiteral()
        parser.AddParsedSubObject(labelCellStart)
        label = BuildControlLabelPathToGameFiles()
        parser.AddParsedSubObject(label)
        textBoxCellStart = BuildPathTextBoxCellStartLiteral()
        parser.AddParsedSubObject(textBoxCellStart)
        textBox = BuildControlTextBoxPathToGameFiles()
        parser.AddParsedSubObject(textBox)
        tableEnd = BuildTableEndLiteral()
        parser.AddParsedSubObject(tableEnd)
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub BuildControlTree(ByVal control As interface_gamehosting_usercontrols_fileserverdetails_ascx)
        Dim panel As Global.SolneZa.SDK.Web.UI.Panel = BuildControlPanelGameDownloadDetails()
        Dim parser As System.Web.UI.IParserAccessor = control
        parser.AddParsedSubObject(panel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
    End Sub
End Class
End Namespace
