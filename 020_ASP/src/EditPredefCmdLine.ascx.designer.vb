Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_editpredefcmdline_ascx
    Inherits Global.Web.GameHosting.EditPredefCmdLine

    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/EditPredefCmdLine.ascx"
        If Not __initialized Then
            __initialized = True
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

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<table class=""Table GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelDescription() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelDescription = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelDescription"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Description:"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextDescription() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextDescription = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextDescription"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""FieldName"">")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabelCmdLine() As Global.SolneZa.SDK.Web.UI.Label
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Label()
        Me.LabelCmdLine = __ctrl
        __ctrl.SkinID = "Label"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "LabelCmdLine"
        __ctrl.EnableViewState = False
        __ctrl.Text = "Commandline:"
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td class=""FieldValue"">")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCmdLine() As Global.SolneZa.SDK.Web.UI.TextBox
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
        Me.TextBoxCmdLine = __ctrl
        __ctrl.SkinID = "TextBox"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "TextBoxCmdLine"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "window.SelectedCommandLineField=this.id;")
        __ctrl.ToolTip = "Enter a predefined command line. You may use default and custom variables."
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonApply = __ctrl
        __ctrl.SkinID = "OKButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonApply"
        __ctrl.Text = "Apply"
        __ctrl.CommandName = "Update"
        __ctrl.AvailableInDemoMode = True
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonDelete() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonDelete = __ctrl
        __ctrl.SkinID = "DeleteButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonDelete"
        __ctrl.Text = "Delete"
        __ctrl.CommandName = "Delete"
        __ctrl.AvailableInDemoMode = True
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
        Dim __ctrl As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonCancel = __ctrl
        __ctrl.SkinID = "CancelButton"
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ButtonCancel"
        __ctrl.Text = "Cancel"
        __ctrl.CommandName = "Cancel"
        __ctrl.AvailableInDemoMode = True
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
        Dim __ctrl As New System.Web.UI.LiteralControl(vbCrLf & "         </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf)
        Return __ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_editpredefcmdline_ascx)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(Me.__BuildControl__control2())
        __parser.AddParsedSubObject(Me.__BuildControlLabelDescription())
        __parser.AddParsedSubObject(Me.__BuildControl__control3())
        __parser.AddParsedSubObject(Me.__BuildControlTextDescription())
        __parser.AddParsedSubObject(Me.__BuildControl__control4())
        __parser.AddParsedSubObject(Me.__BuildControlLabelCmdLine())
        __parser.AddParsedSubObject(Me.__BuildControl__control5())
        __parser.AddParsedSubObject(Me.__BuildControlTextBoxCmdLine())
        __parser.AddParsedSubObject(Me.__BuildControl__control6())
        __parser.AddParsedSubObject(Me.__BuildControlButtonApply())
        __parser.AddParsedSubObject(Me.__BuildControl__control7())
        __parser.AddParsedSubObject(Me.__BuildControlButtonDelete())
        __parser.AddParsedSubObject(Me.__BuildControl__control8())
        __parser.AddParsedSubObject(Me.__BuildControlButtonCancel())
        __parser.AddParsedSubObject(Me.__BuildControl__control9())
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
