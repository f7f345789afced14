Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class interface_gamehosting_usercontrols_servicecmdlineparameters_ascx
    Inherits Global.Web.GameHosting.ServiceCmdLineParameters

    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/ServiceCmdLineParameters.ascx"
        If Not __initialized Then
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As Global.ASP.global_asax
        Get
            Return DirectCast(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<table class=""GridEditItem"" cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"" align=""center"">" & vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMessage1() As Global.SolneZa.SDK.Web.UI.Message
        Dim control As New Global.SolneZa.SDK.Web.UI.Message()
        Me.Message1 = control
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "Message1"
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFormViewer1() As Global.ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim control As New Global.ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx()
        Me.FormViewer1 = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "FormViewer1"
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td colspan=""2"" class=""Centered"">" & vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonApply() As Global.SolneZa.SDK.Web.UI.Button
        Dim control As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonApply = control
        control.SkinID = "OKButton"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "ButtonApply"
        control.Text = "Apply"
        control.CommandName = "Update"
        control.AvailableInDemoMode = False
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButtonCancel() As Global.SolneZa.SDK.Web.UI.Button
        Dim control As New Global.SolneZa.SDK.Web.UI.Button()
        Me.ButtonCancel = control
        control.SkinID = "CancelButton"
        control.ApplyStyleSheetSkin(Me.Page)
        control.ID = "ButtonCancel"
        control.Text = "Cancel"
        control.CommandName = "Cancel"
        control.AvailableInDemoMode = True
        Return control
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
        Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "         </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>")
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_servicecmdlineparameters_ascx)
        Dim literal2 As System.Web.UI.LiteralControl = Me.__BuildControl__control2()
        Dim message As Global.SolneZa.SDK.Web.UI.Message
        Dim literal3 As System.Web.UI.LiteralControl
        Dim formViewer As Global.ASP.interface_base_usercontrols_dynamicforms_formviewer_ascx
        Dim literal4 As System.Web.UI.LiteralControl
        Dim applyButton As Global.SolneZa.SDK.Web.UI.Button
        Dim literal5 As System.Web.UI.LiteralControl
        Dim cancelButton As Global.SolneZa.SDK.Web.UI.Button
        Dim literal6 As System.Web.UI.LiteralControl
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal2)
        message = Me.__BuildControlMessage1()
        parser.AddParsedSubObject(message)
        literal3 = Me.__BuildControl__control3()
        parser.AddParsedSubObject(literal3)
        formViewer = Me.__BuildControlFormViewer1()
        parser.AddParsedSubObject(formViewer)
        literal4 = Me.__BuildControl__control4()
        parser.AddParsedSubObject(literal4)
        applyButton = Me.__BuildControlButtonApply()
        parser.AddParsedSubObject(applyButton)
        literal5 = Me.__BuildControl__control5()
        parser.AddParsedSubObject(literal5)
        cancelButton = Me.__BuildControlButtonCancel()
        parser.AddParsedSubObject(cancelButton)
        literal6 = Me.__BuildControl__control6()
        parser.AddParsedSubObject(literal6)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub

End Class
End Namespace
