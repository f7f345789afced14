Option Strict On
Option Explicit On


Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class interface_gamehosting_usercontrols_gamebukgetconfig_ascx
        Inherits Global.Web.GameHosting.GameBukGetConfig

        Private Shared __initialized As Boolean

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/Interface/GameHosting/UserControls/GameBukGetConfig.ascx"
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
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "        ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTabToolBar1() As Global.ASP.interface_base_usercontrols_tabtoolbar_ascx
            Dim ctrl As New Global.ASP.interface_base_usercontrols_tabtoolbar_ascx()
            TabToolBar1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "TabToolBar1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf & "<div style=""display:block;"">" & vbCrLf & "    ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "        <table cellspacing=""0"" cellpadding=""0"" border=""0"" class=""Table"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">                        " & vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxEnable() As Global.SolneZa.SDK.Web.UI.CheckBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.CheckBox()
            CheckBoxEnable = ctrl
            ctrl.SkinID = "CheckBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "CheckBoxEnable"
            ctrl.Text = "Enable BukGet"
            ctrl.ToolTip = "Enable support for BukGet."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelPluginsPath() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelPluginsPath = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelPluginsPath"
            ctrl.EnableViewState = False
            ctrl.Text = "Plugins Path:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxPluginsPath() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxPluginsPath = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxPluginsPath"
            ctrl.MaxLength = 255
            ctrl.ToolTip = "The relative path to the plugins folder."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""FieldName"">" & vbCrLf & "                    ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabelServerType() As Global.SolneZa.SDK.Web.UI.Label
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Label()
            LabelServerType = ctrl
            ctrl.SkinID = "Label"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "LabelServerType"
            ctrl.EnableViewState = False
            ctrl.Text = "Server Type:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td class=""FieldValue"">" & vbCrLf & "                    ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxServerType() As Global.SolneZa.SDK.Web.UI.TextBox
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.TextBox()
            TextBoxServerType = ctrl
            ctrl.SkinID = "TextBox"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "TextBoxServerType"
            ctrl.MaxLength = 255
            ctrl.ToolTip = "The type of plugins to show."
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""SolneZa_VerticalSpacer"" colspan=""2"">" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    ")
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelGeneralContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelGeneralContainer = ctrl
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelGeneralContainer"
            Dim tableStart As System.Web.UI.LiteralControl = __BuildControl__control4()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(tableStart)
            parser.AddParsedSubObject(__BuildControlCheckBoxEnable())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControlLabelPluginsPath())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControlTextBoxPluginsPath())
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(__BuildControlLabelServerType())
            parser.AddParsedSubObject(__BuildControl__control8())
            parser.AddParsedSubObject(__BuildControlTextBoxServerType())
            parser.AddParsedSubObject(__BuildControl__control9())
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.LiteralControl
            Dim literal As New System.Web.UI.LiteralControl(vbCrLf & "</div>" & vbCrLf)
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanelContainer() As Global.SolneZa.SDK.Web.UI.Panel
            Dim ctrl As New Global.SolneZa.SDK.Web.UI.Panel()
            PanelContainer = ctrl
            ctrl.SkinID = "Panel"
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "PanelContainer"
            ctrl.IsHeaderContainer = True
            Dim divStart As System.Web.UI.LiteralControl = __BuildControl__control2()
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(divStart)
            parser.AddParsedSubObject(__BuildControlTabToolBar1())
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControlPanelGeneralContainer())
            parser.AddParsedSubObject(__BuildControl__control10())
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As interface_gamehosting_usercontrols_gamebukgetconfig_ascx)
            Dim panel As Global.SolneZa.SDK.Web.UI.Panel = __BuildControlPanelContainer()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(panel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
        End Sub
    End Class
End Namespace
