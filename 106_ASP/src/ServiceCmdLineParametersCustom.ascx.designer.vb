Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Public Class interface_gamehosting_usercontrols_servicecmdlineparameterscustom_ascx
    Inherits Global.Web.GameHosting.ServiceCmdLineParametersCustom

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceCmdLineParametersCustom.ascx"
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return DirectCast(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"" align=""center"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
        Dim message As New Global.SolneZa.SDK.Web.UI.Message()
        Message1 = message
        message.ApplyStyleSheetSkin(Me.Page)
        message.ID = "Message1"
        message.UseToolTip = True
        Return message
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim label As New Global.SolneZa.SDK.Web.UI.Label()
        LabelDescription = label
        label.SkinID = "Label"
        label.ApplyStyleSheetSkin(Me.Page)
        label.ID = "LabelDescription"
        label.EnableViewState = False
        label.Text = "Description:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDescription() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim textBox As New Global.SolneZa.SDK.Web.UI.TextBox()
        TextBoxDescription = textBox
        textBox.SkinID = "TextBox"
        textBox.ApplyStyleSheetSkin(Me.Page)
        textBox.ID = "TextBoxDescription"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As LiteralControl
        Dim literal As New LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFormViewer1() As interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim viewer As New interface_base_usercontrols_dynamicforms_formviewer_ascx()
        FormViewer1 = CType(viewer, Global.Web.Base.FormViewer)
        viewer.InitializeAsUserControl(Me.Page)
        viewer.ID = "FormViewer1"
        CType(viewer, Global.Web.Base.FormViewer).EnableSelection = True
        Return viewer
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPanelMessageTarget() As HtmlGenericControl
        Dim panel As New HtmlGenericControl("span")
        PanelMessageTarget = panel
        panel.ID = "PanelMessageTarget"
        DirectCast(panel, IAttributeAccessor).SetAttribute("style", "width:0px;")
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonPreview() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonPreview = button
        button.SkinID = "NormalButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonPreview"
        CType(button, Global.System.Web.UI.WebControls.Button).Text = "Preview"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonApply = button
        button.SkinID = "SaveButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonApply"
        CType(button, Global.System.Web.UI.WebControls.Button).Text = "Save"
        CType(button, Global.System.Web.UI.WebControls.Button).CommandName = "Update"
        button.AvailableInDemoMode = False
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonDelete = button
        button.SkinID = "DeleteButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonDelete"
        CType(button, Global.System.Web.UI.WebControls.Button).Text = "Delete"
        CType(button, Global.System.Web.UI.WebControls.Button).CommandName = "Delete"
        button.AvailableInDemoMode = True
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
        Dim button As New Global.SolneZa.SDK.Web.UI.Button()
        ButtonCancel = button
        button.SkinID = "CancelButton"
        button.ApplyStyleSheetSkin(Me.Page)
        button.ID = "ButtonCancel"
        CType(button, Global.System.Web.UI.WebControls.Button).Text = "Cancel"
        CType(button, Global.System.Web.UI.WebControls.Button).CommandName = "Cancel"
        button.AvailableInDemoMode = True
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LiteralControl
        Dim literal As New LiteralControl(vbCrLf & "         </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As interface_gamehosting_usercontrols_servicecmdlineparameterscustom_ascx)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(__BuildControl__control2())
        parser.AddParsedSubObject(__BuildControlMessage1())
        parser.AddParsedSubObject(__BuildControl__control3())
        parser.AddParsedSubObject(__BuildControlLabelDescription())
        parser.AddParsedSubObject(__BuildControl__control4())
        parser.AddParsedSubObject(__BuildControlTextBoxDescription())
        parser.AddParsedSubObject(__BuildControl__control5())
        parser.AddParsedSubObject(__BuildControlFormViewer1())
        parser.AddParsedSubObject(__BuildControl__control6())
        parser.AddParsedSubObject(__BuildControlPanelMessageTarget())
        parser.AddParsedSubObject(__BuildControlButtonPreview())
        parser.AddParsedSubObject(__BuildControl__control7())
        parser.AddParsedSubObject(__BuildControlButtonApply())
        parser.AddParsedSubObject(__BuildControl__control8())
        parser.AddParsedSubObject(__BuildControlButtonDelete())
        parser.AddParsedSubObject(__BuildControl__control9())
        parser.AddParsedSubObject(__BuildControlButtonCancel())
        parser.AddParsedSubObject(__BuildControl__control10())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

End Class
End Namespace
